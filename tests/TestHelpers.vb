''' <summary>
''' The sample drawing as the example host reads it, and a writer for the XML round trip.
''' </summary>
Public Module TestDrawing

    Public Function Load() As ExtCADDrawing
        Return DrariViaExample.Program.LoadDrawing(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "drawing.xml"))
    End Function

    ''' <summary>
    ''' Writes the drawing with XmlSerializer and reads it back as the example host does.
    ''' </summary>
    Public Function RoundTrip(ByVal drawing As ExtCADDrawing) As ExtCADDrawing
        Dim path As String = IO.Path.GetTempFileName()
        Try
            Using writer As New IO.StreamWriter(path)
                Dim serializer As New Xml.Serialization.XmlSerializer(GetType(ExtCADDrawing), DrariViaExample.Program.CharacteristicTypes)
                serializer.Serialize(writer, drawing)
            End Using
            Return DrariViaExample.Program.LoadDrawing(path)
        Finally
            IO.File.Delete(path)
        End Try
    End Function

    Public Function Annotation(ByVal drawing As ExtCADDrawing, ByVal name As String) As ExtCADAnnotation
        For Each characteristic As ExtDrariViaCharacteristic In DrariViaExample.Program.Characteristics(drawing)
            If characteristic.Parent.Name = name Then Return CType(characteristic.Parent, ExtCADAnnotation)
        Next
        Return Nothing
    End Function

End Module

''' <summary>
''' While in use, closes each modal dialog that opens on this thread (message boxes), by
''' clicking the button named by answer, or else by closing it, and keeps the dialogs' texts.
''' </summary>
Public Class DialogCloser
    Implements IDisposable

    Private ReadOnly mTimer As New Timer With {.Interval = 50}
    Private ReadOnly mAnswer As String
    Public ReadOnly Property Closed As New List(Of String)

    Public Sub New(Optional ByVal answer As String = Nothing)
        mAnswer = answer
        AddHandler mTimer.Tick, AddressOf CloseDialogs
        mTimer.Start()
    End Sub

    Private Sub CloseDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each form As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If Not form.Modal Then Continue For
            Dim text As New Text.StringBuilder(form.Text)
            Dim button As Button = Nothing
            For Each control As Control In Descendants(form)
                text.Append("|" & control.Text)
                If TypeOf control Is Button AndAlso control.Text.Replace("&", "") = mAnswer Then button = CType(control, Button)
            Next
            Closed.Add(text.ToString())
            If button IsNot Nothing Then button.PerformClick() Else form.Close()
        Next
    End Sub

    Private Shared Function Descendants(ByVal parent As Control) As List(Of Control)
        Dim result As New List(Of Control)
        For Each child As Control In parent.Controls
            result.Add(child)
            result.AddRange(Descendants(child))
        Next
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Dispose()
    End Sub
End Class
