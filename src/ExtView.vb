' Represents a view within a sheet, holding its CAD annotations as children plus an index and two
' doubles, R and Theta. The index is shown and edited in a virtual tree column named by
' Index_Field after the base class handles the cell. R and Theta are plain stored values that
' those tree handlers do not touch.
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization
Imports DevExpress.XtraTreeList

#Region " ExtView Class "
<ComVisible(False)> _
Public Class ExtView
    Inherits ExtCADObject
    Public Const Index_Field As String = "ViewIndex"
    Private mIndex As Integer = 0
    Private mR As Double = 0
    Private mTheta As Double = 0

    Private Sub New()

    End Sub

    Public Sub New(ByVal parent As ExtCADObject, ByVal viewName As String, ByVal viewID As String, ByVal viewIndex As Integer)
        MyBase.New(parent, viewName, viewID)
        Me.mIndex = viewIndex
    End Sub

    ''' <summary>
    ''' Children serialize as ExtCADAnnotation elements. This is the same list as Children, so
    ''' setting it replaces the base object's children.
    ''' </summary>
    <XmlElement(ElementName:="ExtCADAnnotation", Type:=GetType(ExtCADAnnotation))> _
    Public Property CADAnnotations() As ArrayList
        Get
            Return Me.Children()
        End Get
        Set(ByVal Value As ArrayList)
            Me.Children = Value
        End Set
    End Property

    Public Property ViewIndex() As Integer
        Get
            Return Me.mIndex
        End Get
        Set(ByVal Value As Integer)
            mIndex = Value
        End Set
    End Property

    Public Property R() As Double
        Get
            Return mR
        End Get
        Set(ByVal Value As Double)
            mR = Value
        End Set
    End Property

    Public Property Theta() As Double
        Get
            Return mTheta
        End Get
        Set(ByVal Value As Double)
            mTheta = Value
        End Set
    End Property

    Public Overloads Overrides Sub VirtualTreeGetCellValue(ByVal info As VirtualTreeGetCellValueInfo)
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
