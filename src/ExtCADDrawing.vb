''' <summary>
''' Drawing document whose sheets are its children: Sheets is a non-serialized alias of Children, so
''' sheets are written once through the ExtCADDocument mapping.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ExtCADDrawing
    Inherits ExtCADDocument

    Private Sub New()
    End Sub

    ' constructor
    Sub New(ByVal parent As ExtCADObject, ByVal name As String, ByVal guid As String, Optional path As String = "")
        MyBase.New(parent, name, guid, path)
    End Sub

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Sheets() As ArrayList
        Get
            Return Me.Children
        End Get
        Set(ByVal value As ArrayList)
            Me.Children = value
        End Set
    End Property
End Class
