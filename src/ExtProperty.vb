' Holds one named string value together with its type, source and configuration strings and a
' propertySource_e tag. ExtPropertyCollection looks entries up by Name, configuration and
' PropertySource together.
Imports System
Imports System.Runtime.InteropServices

#Region " ExtProperty class "
<ComVisible(False)> _
Public Class ExtProperty
    Private mName As String
    Private mValue As String
    Public prop_type As String
    Public source As String
    Public configuration As String
    ''' <summary>
    ''' Part of the lookup key used by ExtPropertyCollection.Find and FindIndex.
    ''' </summary>
    Private mPropertySource As propertySource_e


    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property Value() As String
        Get
            Return mValue
        End Get
        Set(ByVal Value As String)
            mValue = Value
        End Set
    End Property

    Public Property PropertySource() As propertySource_e
        Get
            Return mPropertySource
        End Get
        Set(ByVal Value As propertySource_e)
            mPropertySource = Value
        End Set
    End Property

End Class
#End Region
