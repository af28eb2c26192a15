' Represents a drawing sheet in the CAD object tree, storing a sheet index alongside the base
' object's name and ID. Its children are exposed as Views for XML serialization. Its index is
' shown and edited in a virtual tree column named by Index_Field.
Imports DevExpress.XtraTreeList
Imports System
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes


#Region " ExtSheet Class "
<ComVisible(False)> _
Public Class ExtSheet
    Inherits ExtCADObject
    Public Const Index_Field As String = "SheetIndex"
    Private mIndex As Integer = 0

    Private Sub New()
    End Sub

    Public Sub New(ByVal parent As ExtCADObject, ByVal sheetName As String, ByVal sheetID As String, ByVal sheetIndex As Integer)
        MyBase.New(parent, sheetName, sheetID)
        Me.mIndex = sheetIndex
    End Sub

    ''' <summary>
    ''' ExtCADAnnotation children are written under the element name ExtCADCharacteristic and
    ''' ExtView children under ExtView, so deserialization picks the type from the element name.
    ''' </summary>
    <XmlElement(ElementName:="ExtCADCharacteristic", Type:=GetType(ExtCADAnnotation)), _
        XmlElement(ElementName:="ExtView", Type:=GetType(ExtView))> _
    Public Property Views() As ArrayList
        Get
            Return Me.Children
        End Get
        Set(ByVal Value As ArrayList)
            Me.Children = Value
        End Set
    End Property

    Public Property SheetIndex() As Integer
        Get
            Return Me.mIndex
        End Get
        Set(ByVal Value As Integer)
            mIndex = Value
        End Set
    End Property

    Public Overloads Overrides Sub VirtualTreeGetCellValue(ByVal info As VirtualTreeGetCellValueInfo)
        ' The base class fills the cell first, and only the SheetIndex column is then answered
        ' here.
        MyBase.VirtualTreeGetCellValue(info)
        Select Case info.Column.Name
            Case Index_Field
                info.CellData = Me.mIndex
        End Select
    End Sub

    Public Overloads Overrides Sub VirtualTreeSetCellValue(ByVal info As VirtualTreeSetCellValueInfo)
        MyBase.VirtualTreeSetCellValue(info)
        Select Case info.Column.Name
            Case Index_Field
                ' CInt converts the edited cell. A value it can't convert throws before mIndex
                ' changes.
                Me.mIndex = CInt(info.NewCellData)
        End Select
    End Sub

End Class
#End Region
