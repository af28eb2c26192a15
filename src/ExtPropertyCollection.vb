' Keeps a typed list of ExtProperty items and finds them by the combination of name, configuration
' and property source. Both lookups scan in list order and stop at the first entry whose Name and
' configuration equal the arguments exactly, case included, and whose PropertySource matches. The
' collection also round-trips through XML text with XmlSerializer, and it reports any failure in a
' message box instead of raising it.
Imports System
Imports System.Data
Imports System.Collections
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.Xml.Serialization

<ComVisible(False)> _
Public Class ExtPropertyCollection
    Inherits CollectionBase
    Public Default Property Item(ByVal index As Integer) As ExtProperty
        Get
            Return CType(MyBase.List.Item(index), ExtProperty)
        End Get
        Set(ByVal Value As ExtProperty)
            MyBase.List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal Item As ExtProperty) As Integer
        Return MyBase.List.Add(Item)
    End Function

    ''' <summary>
    ''' Returns the first matching entry, or Nothing when no entry matches or the list is empty.
    ''' </summary>
    Public Function Find(ByVal propName As String, ByVal configName As String, ByVal propSource As propertySource_e) As ExtProperty
        Find = Nothing
        If Not MyBase.List Is Nothing AndAlso MyBase.List.Count > 0 Then
            For Each prop As ExtProperty In MyBase.List
                If prop.Name.Equals(propName) AndAlso _
                    prop.configuration.Equals(configName) AndAlso _
                    prop.PropertySource = propSource Then
                    Return prop
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns the zero-based position of the first match, which can be passed to Item, or -1 when
    ''' no entry matches.
    ''' </summary>
    Public Function FindIndex(ByVal propName As String, ByVal configName As String, ByVal propSource As propertySource_e) As Integer
        FindIndex = -1
        If Not MyBase.List Is Nothing AndAlso MyBase.List.Count > 0 Then
            Dim i As Integer
            For i = 0 To MyBase.List.Count - 1
                Dim prop As ExtProperty
                prop = CType(MyBase.List.Item(i), ExtProperty)
                If prop.Name.Equals(propName) AndAlso _
                    prop.configuration.Equals(configName) AndAlso _
                    prop.PropertySource = propSource Then
                    Return i
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Serializes the collection passed in, not this instance. On failure it shows the message box,
    ''' returns False and leaves strPropertyCollection as it was.
    ''' </summary>
    Public Function SerializeObject(ByRef strPropertyCollection As String, ByVal PropertyCollection As ExtPropertyCollection) As Boolean
        Try
            Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(ExtPropertyCollection))
            Dim myWriter As New StringWriter()
            xs.Serialize(myWriter, PropertyCollection)
            strPropertyCollection = ""
            strPropertyCollection = myWriter.ToString()

            myWriter.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Works like the other overload but serializes this instance.
    ''' </summary>
    Public Function SerializeObject(ByRef strPropertyCollection As String) As Boolean
        Try
            Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(ExtPropertyCollection))
            Dim myWriter As New StringWriter()
            xs.Serialize(myWriter, Me)
            strPropertyCollection = ""
            strPropertyCollection = myWriter.ToString()

            myWriter.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing after showing the error when the text can't be read as a serialized
    ''' ExtPropertyCollection.
    ''' </summary>
    Public Shared Function DeserializeObject(ByVal strAttributesCollection As String) As ExtPropertyCollection
        Dim DesirializedPropertyCollection As ExtPropertyCollection = Nothing
        Try
            Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(ExtPropertyCollection))
            Dim myReader As New StringReader(strAttributesCollection)
            DesirializedPropertyCollection = xs.Deserialize(myReader)
            myReader.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return DesirializedPropertyCollection
    End Function
End Class
