''' <summary>
''' The example host: it does what a CAD add-in does to show a drawing in a RalriLor, and prints a
''' line for each event the control raises. The drawing comes from an XML file.
''' </summary>
Public Module Program

    ''' <summary>
    ''' The characteristic kinds, as extra types for the XmlSerializer of an ExtCADDrawing.
    ''' </summary>
    Public ReadOnly CharacteristicTypes As Type() = {GetType(ExtDimension), GetType(ExtNote), GetType(ExtGTOL), GetType(ExtHoleCallout), GetType(ExtWeld), GetType(ExtSurfaceFinish)}

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for the UI thread, and this attribute sets
    ''' it so the form, its controls and drag-and-drop run correctly.
    ''' </summary>
    <STAThread()>
    Public Function Main(ByVal args As String()) As Integer
        ' The exit code is 2 for wrong usage, 1 when the drawing can't be read, and 0 once the
        ' form has been closed.
        If args.Length <> 1 Then
            Console.Error.WriteLine("usage: DrariViaExample.exe <drawing.xml>")
            Return 2
        End If
        Dim drawing As ExtCADDrawing
        ' Only I/O, access and InvalidOperationException errors are turned into exit code 1.
        ' XmlSerializer reports malformed XML as InvalidOperationException, so a bad file lands
        ' here too, while any other exception escapes Main.
        Try
            drawing = LoadDrawing(args(0))
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is UnauthorizedAccessException
            Console.Error.WriteLine("Cannot read the drawing " & args(0) & ": " & ex.Message)
            Return 1
        End Try

        Application.EnableVisualStyles()
        Dim control As New RalriLor With {.Dock = DockStyle.Fill}
        ' Handlers are attached before ShowDrawing, so events raised while the data is being
        ' loaded and numbered are printed as well.
        PrintEvents(control)
        ShowDrawing(control, drawing)
        Dim form As New Form With {.Text = "DrariVia example - " & drawing.Name, .ClientSize = New Size(420, 760)}
        form.Controls.Add(control)
        ' Blocks until the form is closed, and only then does Main return 0.
        Application.Run(form)
        Return 0
    End Function

    ''' <summary>
    ''' Reads a drawing written by XmlSerializer, links every object to its parent again and
    ''' files each characteristic back into its annotation's groups.
    ''' </summary>
    Public Function LoadDrawing(ByVal path As String) As ExtCADDrawing
        Dim drawing As ExtCADDrawing
        Using reader As New IO.StreamReader(path)
            ' The extra types let the serializer read the derived characteristic elements that
            ' appear in place of the base type.
            drawing = CType(New Xml.Serialization.XmlSerializer(GetType(ExtCADDrawing), CharacteristicTypes).Deserialize(reader), ExtCADDrawing)
        End Using
        ' Parent links are rebuilt before the loop below, so each characteristic already has its
        ' parent set when resuscitate runs.
        ExtCADObject.LinkChildrenToParent(drawing, drawing.Children)
        For Each characteristic As ExtDrariViaCharacteristic In Characteristics(drawing)
            characteristic.resuscitate()
        Next
        Return drawing
    End Function

    ''' <summary>
    ''' Collects characteristics depth-first in child order and does not descend below a
    ''' characteristic. For example, drawing &gt; sheet &gt; annotation with children [dim1, dim2]
    ''' gives [dim1, dim2]. An object with no children adds nothing.
    ''' </summary>
    Public Function Characteristics(ByVal parent As ExtCADObject) As List(Of ExtDrariViaCharacteristic)
        Dim result As New List(Of ExtDrariViaCharacteristic)
        For Each child As ExtCADObject In parent.Children
            If TypeOf child Is ExtDrariViaCharacteristic Then
                result.Add(CType(child, ExtDrariViaCharacteristic))
            Else
                result.AddRange(Characteristics(child))
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' The host's part: the tree's columns, the lists, the numbering settings and the data.
    ''' </summary>
    Public Sub ShowDrawing(ByVal control As RalriLor, ByVal drawing As ExtCADDrawing)
        ' Columns are bound by field name and show in the order they are added: name,
        ' characteristic number, then value.
        control.TreeList.Columns.Add().Name = ExtCADObject.Name_Field
        With control.TreeList.Columns.Add()
            .Name = ExtDrariViaCharacteristic.CharNo_Field
            .Width = 30
        End With
        control.TreeList.Columns.Add().Name = ExtDrariViaCharacteristic.ValueString_Field
        ' The lists and numbering settings are set before DataSource, so the renumbering in
        ' UpdateDataControls already uses StartNumber 1, the empty Prefix and the key prefix "K".
        control.Methods = New String() {"Caliper", "CMM", "Visual"}
        control.Processes = New String() {"Milling", "Turning"}
        control.AQLs = New String() {"0.65", "1.0", "2.5"}
        control.StartNumber = 1
        control.Prefix = ""
        control.KeyPrefix = "K"
        control.NoteSplitCriteria = ""
        ' DataSource has to be set first, because UpdateDataControls only renumbers when the
        ' tree's data source is a document.
        control.DataSource = drawing
        control.UpdateDataControls()
        control.ExpandAll()
        control.EnableToolBarItems(True)
    End Sub

    ''' <summary>
    ''' Builds a label such as ExtDimension "D1" #3. The number part is added only for
    ''' characteristics, and Nothing gives "(none)".
    ''' </summary>
    Private Function Describe(ByVal item As ExtCADObject) As String
        If item Is Nothing Then Return "(none)"
        Dim text As String = item.GetType().Name & " """ & item.Name & """"
        If TypeOf item Is ExtDrariViaCharacteristic Then text &= " #" & CType(item, ExtDrariViaCharacteristic).AttributeNumber
        Return text
    End Function

    Private Sub Print(ByVal line As String)
        Console.WriteLine(line)
    End Sub

    Public Sub PrintEvents(ByVal control As RalriLor)
        ' Each lambda's ByRef and ByVal parameters match the control's delegate signatures.
        ' ShowHelp takes no arguments because its delegate declares none.
        AddHandler control.StartNewProject, Sub(ByRef sender As RalriLor) Print("StartNewProject")
        AddHandler control.Extract, Sub(ByRef sender As RalriLor) Print("Extract")
        AddHandler control.BalloonDocument, Sub(ByRef sender As RalriLor, bypassPMPage As Boolean) Print("BalloonDocument bypassPMPage=" & bypassPMPage)
        AddHandler control.ShowHelp, Sub() Print("ShowHelp")
        AddHandler control.ExportToExcel, Sub(ByRef sender As RalriLor) Print("ExportToExcel")
        AddHandler control.ExportToNetInspect, Sub(ByRef sender As RalriLor) Print("ExportToNetInspect")
        AddHandler control.ExpandAllEvent, Sub(ByRef sender As RalriLor) Print("ExpandAllEvent")
        AddHandler control.CollapseAllEvent, Sub(ByRef sender As RalriLor) Print("CollapseAllEvent")
        AddHandler control.ItemSelected, Sub(ByRef sender As RalriLor, ByRef item As ExtCADObject, nodeID As Integer) Print("ItemSelected " & Describe(item) & " node=" & nodeID)
        AddHandler control.ItemDeleted, Sub(ByRef sender As RalriLor, ByRef item As ExtCADObject) Print("ItemDeleted " & Describe(item))
        AddHandler control.ItemAdded, Sub(ByRef sender As RalriLor, ByRef item As ExtCADObject) Print("ItemAdded " & Describe(item))
        AddHandler control.ItemMoved, Sub(ByRef sender As RalriLor, dragNodeID As Integer, targetNodeId As Integer) Print("ItemMoved node=" & dragNodeID & " target=" & targetNodeId)
        ' These two handlers read the updated lists back from sender, so the printed line shows
        ' the values after the change.
        AddHandler control.InspectionMethodsChanged, Sub(ByRef sender As RalriLor) Print("InspectionMethodsChanged " & String.Join(", ", sender.Methods))
        AddHandler control.ProcessesChanged, Sub(ByRef sender As RalriLor) Print("ProcessesChanged " & String.Join(", ", sender.Processes))
        AddHandler control.DataChanged, Sub(ByRef sender As RalriLor, ByRef item As ExtCADObject, field As String) Print("DataChanged " & Describe(item) & " field=" & field)
        AddHandler control.TreeNodesChanged, Sub(ByRef sender As RalriLor, activeNodeId As Integer) Print("TreeNodesChanged node=" & activeNodeId)
    End Sub

End Module
