''' <summary>
''' Part document whose CADAnnotations is a non-serialized alias of the base Children, so
''' annotations are written only through the ExtCADDocument Children mapping.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ExtCADPart
    Inherits ExtCADDocument

    ' constructor
    Private Sub New()

    End Sub

    ' constructor
    Sub New(ByVal parent As ExtCADObject, ByVal name As String, ByVal guid As String, Optional path As String = "")
        MyBase.New(parent, name, guid, path)
    End Sub


    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CADAnnotations() As ArrayList
        Get
            Return MyBase.Children
        End Get
        Set(ByVal value As ArrayList)
            MyBase.Children = value
        End Set
    End Property
End Class
