' Marks a characteristic as a weld symbol. Both constructors set AttributeType to WeldSymbol, and
' the parameterless one passes no parent with an empty name and guid.
Imports System.Runtime.InteropServices

#Region " Class Weld "
<ComVisible(False)> _
Public Class ExtWeld
    Inherits ExtDrariViaCharacteristic

    Public Sub New()
        MyBase.New(Nothing, "", "")
        MyBase.AttributeType = ExtAttributeType_e.WeldSymbol
    End Sub

    Public Sub New(ByVal parent As ExtCADAnnotation, ByVal name As String, ByVal guid As String)
        MyBase.New(parent, name, guid)
        Me.Name = name
        MyBase.AttributeType = ExtAttributeType_e.WeldSymbol
    End Sub

End Class
#End Region
