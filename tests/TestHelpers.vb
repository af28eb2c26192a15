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

    ''' <summary>
    ''' Each characteristic as "number:value".
    ''' </summary>
    Public Function Texts(ByVal characteristics As IEnumerable) As String()
        Return characteristics.Cast(Of ExtDrariViaCharacteristic)().Select(Function(c) c.AttributeNumber & ":" & c.ValueString).ToArray()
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

''' <summary>
''' A RalriLor on a shown form, set up by the example host with the sample drawing; the host's
''' event lines are kept in Events.
''' </summary>
Public Class HostedControl
    Implements IDisposable

    Public ReadOnly Form As New Form With {.ClientSize = New Size(420, 760)}
    Public ReadOnly Control As New RalriLor With {.Dock = DockStyle.Fill}
    Public ReadOnly Drawing As ExtCADDrawing = TestDrawing.Load()
    Private ReadOnly mLog As New IO.StringWriter
    Private ReadOnly mConsole As IO.TextWriter = Console.Out

    Public Sub New()
        Console.SetOut(mLog)
        DrariViaExample.Program.PrintEvents(Control)
        DrariViaExample.Program.ShowDrawing(Control, Drawing)
        Form.Controls.Add(Control)
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The event lines printed since the last call.
    ''' </summary>
    Public Function Events() As String()
        Dim lines As String() = mLog.ToString().Split(New String() {mLog.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        mLog.GetStringBuilder().Clear()
        Return lines
    End Function

    Public ReadOnly Property Tree As ExtTreeList
        Get
            Return Control.TreeList
        End Get
    End Property

    Public Function NodeOf(ByVal record As Object) As DevExpress.XtraTreeList.Nodes.TreeListNode
        For id As Integer = 0 To 100
            Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = Tree.FindNodeByID(id)
            If node IsNot Nothing AndAlso Tree.GetDataRecordByNode(node) Is record Then Return node
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(mConsole)
        Form.Dispose()
    End Sub
End Class

''' <summary>
''' Drives controls the way Windows Forms does on input: through their protected On... methods.
''' </summary>
Public Module Input

    Public Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Type() {args.GetType()}, Nothing).Invoke(control, New Object() {args})
    End Sub

    ''' <summary>
    ''' A point inside the node's row, x pixels from the tree's left edge.
    ''' </summary>
    Public Function RowPoint(ByVal tree As DevExpress.XtraTreeList.TreeList, ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode, Optional ByVal x As Integer = 150) As Point
        For y As Integer = 1 To tree.ClientSize.Height Step 2
            If tree.CalcHitInfo(New Point(x, y)).Node Is node Then Return New Point(x, y + 2)
        Next
        Throw New InvalidOperationException("row not shown")
    End Function

    Public Sub Click(ByVal tree As DevExpress.XtraTreeList.TreeList, ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode, ByVal button As MouseButtons, Optional ByVal x As Integer = 150)
        Dim pt As Point = RowPoint(tree, node, x)
        Dim args As New MouseEventArgs(button, 1, pt.X, pt.Y, 0)
        Raise(tree, "OnMouseDown", args)
        Raise(tree, "OnMouseUp", args)
        Raise(tree, "OnMouseClick", args)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Paints the whole tree, every row shown, into a bitmap as tall as the rows need.
    ''' </summary>
    Public Function Paint(ByVal tree As DevExpress.XtraTreeList.TreeList) As Bitmap
        Dim image As New Bitmap(tree.ClientSize.Width, 1000)
        Using g As Graphics = Graphics.FromImage(image)
            Raise(tree, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, image.Width, image.Height)))
        End Using
        Return image
    End Function

End Module

''' <summary>
''' Runs an action on the first form of type T that opens on this thread, such as a modal dialog
''' while ShowDialog waits; Check rethrows what the action threw.
''' </summary>
Public Class DialogDriver(Of T As Form)
    Private ReadOnly mTimer As New Timer With {.Interval = 50}
    Private mFailure As Exception

    Public Sub New(ByVal action As Action(Of T))
        AddHandler mTimer.Tick, Sub()
                                    Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                    If dialog Is Nothing Then Return
                                    mTimer.Dispose()
                                    Try
                                        action(dialog)
                                    Catch ex As Exception
                                        mFailure = ex
                                        dialog.Close()
                                    End Try
                                End Sub
        mTimer.Start()
    End Sub

    Public Sub Check()
        If mFailure IsNot Nothing Then Throw New Exception("in the dialog: " & mFailure.Message, mFailure)
    End Sub
End Class
