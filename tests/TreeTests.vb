Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' The control's jobs that run through the characteristic tree.
''' </summary>
Public Class TreeTests

    ''' <summary>
    ''' What a paint of the tree shows: each row's cell texts, and what the control's handlers set.
    ''' </summary>
    Private Class Shown
        ''' <summary>
        ''' One entry per node in paint order, holding the node's non-empty cell texts joined by
        ''' "|". A characteristic with a number reads "1.1|25.40", and one with no number reads just
        ''' "40.00".
        ''' </summary>
        Public ReadOnly Rows As New List(Of String)
        ''' <summary>
        ''' Keyed by Key, so a characteristic's row is found by its ValueString and any other row by
        ''' its Name; a later node with the same key overwrites the earlier entry.
        ''' </summary>
        Public ReadOnly Images As New Dictionary(Of String, Integer)
        ''' <summary>
        ''' Keyed as "key/columnName" and holding the appearance object the NodeCellStyle event
        ''' handed out, so a test can read the back colour or font the control set for that one
        ''' cell.
        ''' </summary>
        Public ReadOnly Styles As New Dictionary(Of String, DevExpress.Utils.AppearanceObject)

        ''' <summary>
        ''' Hooks three tree events, paints the tree once into a bitmap through Input.Paint, then
        ''' unhooks them. The collected data therefore covers exactly one paint, and later paints in
        ''' the same test add nothing here.
        ''' </summary>
        Public Sub New(ByVal tree As ExtTreeList)
            ' A new row starts whenever CustomDrawNodeCell reports a different node than the last
            ' one. This relies on all of a node's cells being drawn one after another.
            Dim lastNode As TreeListNode = Nothing
            Dim cellHandler As CustomDrawNodeCellEventHandler = Sub(sender, e)
                                                                    If e.Node IsNot lastNode Then Rows.Add("")
                                                                    lastNode = e.Node
                                                                    ' Appends with a separator and then trims the
                                                                    ' leading "|". An empty first cell followed by
                                                                    ' "40.00" gives "40.00", not "|40.00".
                                                                    If e.CellText <> "" Then Rows(Rows.Count - 1) = (Rows(Rows.Count - 1) & "|" & e.CellText).TrimStart("|"c)
                                                                End Sub
            Dim imageHandler As GetSelectImageEventHandler = Sub(sender, e) Images(Key(tree, e.Node)) = e.NodeImageIndex
            Dim styleHandler As GetCustomNodeCellStyleEventHandler = Sub(sender, e) Styles(Key(tree, e.Node) & "/" & e.Column.Name) = e.Appearance
            AddHandler tree.CustomDrawNodeCell, cellHandler
            AddHandler tree.GetSelectImage, imageHandler
            AddHandler tree.NodeCellStyle, styleHandler
            Paint(tree)
            RemoveHandler tree.CustomDrawNodeCell, cellHandler
            RemoveHandler tree.GetSelectImage, imageHandler
            RemoveHandler tree.NodeCellStyle, styleHandler
        End Sub

        ''' <summary>
        ''' Two characteristics with the same value share a key; both of D1's read "25.40". A record
        ''' that is neither a characteristic nor an ExtCADObject makes the CType throw.
        ''' </summary>
        Private Shared Function Key(ByVal tree As ExtTreeList, ByVal node As TreeListNode) As String
            Dim record As Object = tree.GetDataRecordByNode(node)
            If TypeOf record Is ExtDrariViaCharacteristic Then Return CType(record, ExtDrariViaCharacteristic).ValueString
            Return CType(record, ExtCADObject).Name
        End Function
    End Class

    <Fact>
    Public Sub TreeShowsTheDrawingNumberedWithImagesColoursAndFonts()
        Using host As New HostedControl()
            Dim shown As New Shown(host.Tree)
            ' Seventeen rows, in tree order. D1's two characteristics are numbered 1.1 and 1.2,
            ' while D3's characteristic shows only its value and no number.
            Assert.Equal(New String() {"Bracket.SLDDRW", "Sheet1", "Drawing View1", "D1@Drawing View1", "1.1|25.40", "1.2|25.40", "D2@Drawing View1", "2|2X R3.00", "GTOL1", "3|n–0.05—A", "Drawing View2", "Note1", "4|1. DEBURR ALL EDGES" & vbLf & "2. BREAK SHARP CORNERS 0.5 MAX" & vbLf & "3. FINISH: ANODIZE BLACK", "D3@Drawing View2", "40.00", "D4@Drawing View2", "5|15.00"}, shown.Rows.ToArray())

            ' Image indexes are reported for annotation rows and differ by annotation kind. No
            ' characteristic row gets one, as the "25.40" check below shows.
            Assert.Equal(0, shown.Images("D1@Drawing View1"))
            Assert.Equal(1, shown.Images("GTOL1"))
            Assert.Equal(2, shown.Images("Note1"))
            Assert.False(shown.Images.ContainsKey("25.40"))

            ' The value cell of D3's characteristic is styled LightGreen and the number cell of
            ' D4's is Pink. The GD&T and plain value cells get the two fonts the control names.
            Assert.Equal(Color.LightGreen, shown.Styles("40.00/ValueString").BackColor)
            Assert.Equal(Color.Pink, shown.Styles("15.00/#").BackColor)
            Assert.Equal(RalriLor.GDT_FRAMES_FONT, shown.Styles("n–0.05—A/ValueString").Font.OriginalFontName)
            Assert.Equal(RalriLor.GDT_NOFRAMES_FONT, shown.Styles("25.40/ValueString").Font.OriginalFontName)
            ' D4's first characteristic, the row whose Pink colour is checked in real pixels
            ' below.
            Dim missing As Object = TestDrawing.Annotation(host.Drawing, "D4@Drawing View2").Children(0)
            ' Collapsing the first view removes the rows above D4's characteristic, so that row
            ' falls within the tree's client height, which RowPoint searches.
            host.NodeOf(CType(host.Drawing.Sheets(0), ExtSheet).Views(0)).Expanded = False
            ' x = 200 probes inside the row at a point further right than the default. The pixel
            ' there in a fresh paint must be Pink, which shows the style is actually drawn and not
            ' only reported.
            Dim missingRow As Point = RowPoint(host.Tree, host.NodeOf(missing), 200)
            Assert.Equal(Color.Pink.ToArgb(), Paint(host.Tree).GetPixel(missingRow.X, missingRow.Y).ToArgb())

            ' Clears the event log so that only the collapse and expand events are compared.
            host.Events()
            host.Control.btnCollapse.PerformClick()
            ' After collapsing all, only the drawing row is painted.
            Assert.Equal(New String() {"Bracket.SLDDRW"}, New Shown(host.Tree).Rows.ToArray())
            host.Control.btnExpand.PerformClick()
            ' Expanding all brings back all seventeen rows listed above.
            Assert.Equal(17, New Shown(host.Tree).Rows.Count)
            Assert.Equal(New String() {"CollapseAllEvent", "ExpandAllEvent"}, host.Events())
        End Using
    End Sub

    <Fact>
    Public Sub ClickOrSelectItemShowsTheCharacteristicInTheGrid()
        Using host As New HostedControl()
            Dim lone As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "D2@Drawing View1")
            host.Events()
            ' D2 has a single characteristic, so a left click on the annotation row puts that
            ' characteristic into the property grid. The logged line names the annotation, its
            ' number #2 and the clicked node's id.
            Click(host.Tree, host.NodeOf(lone), MouseButtons.Left)
            Assert.Same(lone.Children(0), host.Control.PropertyGrid.SelectedObject)
            Assert.True(host.Control.PropertyGrid.Visible)
            Assert.Equal(New String() {"ItemSelected ExtDimension ""D2@Drawing View1"" #2 node=" & host.NodeOf(lone).Id}, host.Events())

            ' an annotation with several characteristics comes back itself, and the grid stays hidden
            Dim several As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "D1@Drawing View1")
            ' With several characteristics the annotation itself is returned and the grid is
            ' hidden.
            Assert.Same(several, host.Control.SelectItem(host.NodeOf(several).Id))
            Assert.False(host.Control.PropertyGrid.Visible)
            Dim gtol As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "GTOL1")
            ' Selecting by node returns GTOL1's only characteristic, shows it in the grid and also
            ' focuses the node.
            Assert.Same(gtol.Children(0), host.Control.SelectItemByNode(host.NodeOf(gtol)))
            Assert.Same(gtol.Children(0), host.Control.PropertyGrid.SelectedObject)
            Assert.Same(host.NodeOf(gtol), host.Tree.FocusedNode)
            ' Id -1 matches no node: Nothing comes back and the focus is cleared.
            Assert.Null(host.Control.SelectItem(-1))
            Assert.Null(host.Tree.FocusedNode)
            ' Unlike a mouse click, none of these selection calls logs an ItemSelected event.
            Assert.Empty(host.Events())
        End Using
    End Sub

    ''' <summary>
    ''' Finds the context-menu combo whose label text matches; First throws if no item has that
    ''' label.
    ''' </summary>
    Private Shared Function MenuCombo(ByVal host As HostedControl, ByVal label As String) As ComboBox
        Return host.Control.TreeListMenuStrip.Items.OfType(Of ToolStripItemLabelComboBox)().First(Function(item) item.Label.Text = label).ComboBox
    End Function

    <Fact>
    Public Sub ContextMenuAppliesToTheItemOrEveryCharacteristicBelow()
        Using host As New HostedControl()
            ' A right click on the sheet shows the Key item, unchecked, and hides quantity split,
            ' which the sheet does not offer.
            Click(host.Tree, host.NodeOf(host.Drawing.Sheets(0)), MouseButtons.Right)
            Assert.True(host.Control.contextMenuItemKey.Available)
            Assert.False(host.Control.contextMenuItemKey.Checked)
            Assert.False(host.Control.contextMenuItemQtySplit.Available)
            host.Events()
            ' Key applied at the sheet reaches every characteristic in the drawing, each also
            ' taking the "K" prefix. It is logged as one DataChanged for the sheet.
            host.Control.contextMenuItemKey.PerformClick()
            ' Closes the menu that the right click opened.
            host.Control.TreeListMenuStrip.Close()
            For Each characteristic As ExtDrariViaCharacteristic In DrariViaExample.Program.Characteristics(host.Drawing)
                Assert.True(characteristic.Key)
                Assert.Equal("K", characteristic.AttributePrefix)
            Next
            Assert.Contains("DataChanged ExtSheet ""Sheet1"" field=Key", host.Events())

            ' GTOL1's characteristic, already made key by the sheet-wide change above, so its Key
            ' item shows checked.
            Dim gtol As ExtDrariViaCharacteristic = TestDrawing.Annotation(host.Drawing, "GTOL1").Children(0)
            Click(host.Tree, host.NodeOf(gtol), MouseButtons.Right)
            Assert.True(host.Control.contextMenuItemKey.Checked)
            For Each item As ToolStripItemLabelComboBox In host.Control.TreeListMenuStrip.Items.OfType(Of ToolStripItemLabelComboBox)()
                ' Each combo must sit right of its label, start above the label's bottom, and end
                ' inside its panel's client width.
                Assert.True(item.ComboBox.Left >= item.Label.Right AndAlso item.ComboBox.Top < item.Label.Bottom, item.Label.Text & " beside its label")
                Assert.True(item.ComboBox.Right <= item.Control.ClientSize.Width, item.Label.Text & " inside its panel")
            Next
            ' The combos open on the values of the right-clicked characteristic.
            Assert.Equal(ExtAttributeClassification_e.Critical, MenuCombo(host, "Classification").SelectedItem)
            host.Events()
            ' Setting a combo's SelectedItem writes straight into the characteristic. Each field
            ' logs its own DataChanged, in the order set.
            MenuCombo(host, "Classification").SelectedItem = ExtAttributeClassification_e.Minor
            MenuCombo(host, "Method").SelectedItem = "CMM"
            Assert.Equal(ExtAttributeClassification_e.Minor, gtol.Classification)
            Assert.Equal("CMM", gtol.InspectionMethod)
            Assert.Equal(New String() {"DataChanged ExtGTOL ""GTOL1"" #3 field=Classification", "DataChanged ExtGTOL ""GTOL1"" #3 field=InspectionMethod"}, host.Events())

            ' a value that fails shows its error, and the tree leaves update mode and paints again
            Using closer As New DialogCloser()
                ' "Major" as a string fails for this field; the error shows in one modal dialog.
                ' DialogCloser has no answer to click, so it closes that dialog.
                host.Control.UpdateSelectedItemField("Classification", "Major")
                Assert.Single(closer.Closed)
            End Using
            ' Shown still collects rows, so the tree paints again after the failed update.
            Assert.NotEmpty(New Shown(host.Tree).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub AcceptChangeSelectsTheNewItemAndAcceptAllRemovesTheMissing()
        Using host As New HostedControl()
            ' D3's characteristic, which has no number yet and is accepted below.
            Dim detected As ExtDrariViaCharacteristic = TestDrawing.Annotation(host.Drawing, "D3@Drawing View2").Children(0)
            Dim missingAnnotation As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "D4@Drawing View2")
            Dim missing As Object = missingAnnotation.Children(0)
            Dim view As TreeListNode = host.NodeOf(CType(host.Drawing.Sheets(0), ExtSheet).Views(0))
            ' Collapsed so that the rows of the second view are within RowPoint's reach.
            view.Expanded = False

            ' For a characteristic waiting to be accepted, the menu offers Accept and hides Key.
            Click(host.Tree, host.NodeOf(detected), MouseButtons.Right)
            Assert.True(host.Control.contextMenuItemAccept.Available)
            Assert.False(host.Control.contextMenuItemKey.Available)
            host.Events()
            host.Control.contextMenuItemAccept.PerformClick()
            ' Accepting numbers it by its place in the tree. D3 comes before D4, so it takes 5 and
            ' D4's characteristic moves on to 6, as the ItemDeleted line below shows.
            Assert.True(detected.Selected)
            Assert.Equal(ExtCADObjectState.Selected, detected.State)
            Assert.Equal("5", detected.AttributeNumber)
            Assert.Contains("DataChanged ExtDimension ""D3@Drawing View2"" #5 field=STATE", host.Events())

            ' Collapsed again, so the expanded state checked after Accept All comes from that
            ' call.
            view.Expanded = False
            Click(host.Tree, host.NodeOf(missing), MouseButtons.Right)
            ' Accept All removes the missing characteristic from its annotation and from the tree,
            ' and it reopens the first view.
            host.Control.contextMenuItemAcceptAll.PerformClick()
            Assert.True(host.NodeOf(CType(host.Drawing.Sheets(0), ExtSheet).Views(0)).Expanded)
            Assert.NotNull(host.Tree.FocusedNode)
            Assert.Empty(missingAnnotation.Children)
            Assert.Null(host.NodeOf(missing))
            Dim events As String() = host.Events()
            Assert.Contains("ItemDeleted ExtDimension ""D4@Drawing View2"" #6", events)
            Assert.Contains("DataChanged ExtCADDrawing ""Bracket.SLDDRW"" field=STATE", events)

            ' with no focused item the state update fails, and the tree still paints afterwards
            host.Tree.FocusedNode = Nothing
            Using closer As New DialogCloser()
                ' With no focused node, the state update fails with one dialog, closed as above.
                host.Control.UpdateSelectedItemState(ExtCADObjectState.Unknown)
                Assert.Single(closer.Closed)
            End Using
            Assert.NotEmpty(New Shown(host.Tree).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub QuantitySplitMakesACharacteristicForEachInstance()
        Using host As New HostedControl()
            Dim annotation As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "D2@Drawing View1")
            Dim characteristic As Object = annotation.Children(0)
            ' D2's characteristic stands for two instances, so the split item is offered.
            Click(host.Tree, host.NodeOf(characteristic), MouseButtons.Right)
            Assert.True(host.Control.contextMenuItemQtySplit.Available)
            host.Events()
            host.Control.contextMenuItemQtySplit.PerformClick()

            ' The split leaves two characteristics numbered 2.1 and 2.2, each with its own node
            ' under the annotation.
            Assert.Equal(New String() {"2.1", "2.2"}, annotation.Children.Cast(Of ExtDrariViaCharacteristic)().Select(Function(c) c.AttributeNumber).ToArray())
            Assert.Equal(2, host.NodeOf(annotation).Nodes.Count)
            ' One TreeNodesChanged is logged. Its node id is the one the original characteristic
            ' object still has after the split.
            Assert.Equal(New String() {"TreeNodesChanged node=" & host.NodeOf(characteristic).Id}, host.Events())
        End Using
    End Sub

    <Fact>
    Public Sub QuantityMergeJoinsTheCharacteristicsOfOneGroup()
        Using host As New HostedControl()
            Dim annotation As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "D1@Drawing View1")
            ' D1 holds the group 1.1 and 1.2, so merge is offered at the annotation row.
            Click(host.Tree, host.NodeOf(annotation), MouseButtons.Right)
            Assert.True(host.Control.contextMenuItemQtyMerge.Available)
            host.Events()
            host.Control.contextMenuItemQtyMerge.PerformClick()

            ' The merge leaves one characteristic counting 2 occurrences, under the plain number
            ' "1".
            Dim merged As ExtDrariViaCharacteristic = annotation.Children(0)
            Assert.Equal(1, annotation.Children.Count)
            Assert.Equal(2, merged.AttributeOccurrences)
            Assert.Equal("1", merged.AttributeNumber)
            Assert.Equal(1, host.NodeOf(annotation).Nodes.Count)
            Assert.Equal(New String() {"TreeNodesChanged node=" & host.NodeOf(annotation).Id}, host.Events())

            ' a note is exploded, not merged; several groups are not merged either
            Click(host.Tree, host.NodeOf(TestDrawing.Annotation(host.Drawing, "Note1")), MouseButtons.Right)
            ' A note row offers note split instead of merge.
            Assert.False(host.Control.contextMenuItemQtyMerge.Available)
            Assert.True(host.Control.contextMenuItemNoteSplit.Available)
        End Using
    End Sub

    <Fact>
    Public Sub MoveItemAndDragDropReorderTheDataAndRenumber()
        Using host As New HostedControl()
            Dim view As ExtView = CType(host.Drawing.Sheets(0), ExtSheet).Views(0)
            Dim d1 As Object = view.Children(0), d2 As Object = view.Children(1), gtol As Object = view.Children(2)

            ' MoveItem places the moved item before the target, giving gtol, d1, d2. The items are
            ' then renumbered to 1, 2.1/2.2 and 3, and the focus ends on the target d1.
            host.Control.MoveItem(host.NodeOf(gtol).Id, host.NodeOf(d1).Id)
            Assert.Equal(New Object() {gtol, d1, d2}, view.Children.ToArray())
            Assert.Equal("1", CType(gtol, ExtCADAnnotation).Children(0).AttributeNumber)
            Assert.Equal("2.2", CType(d1, ExtCADAnnotation).Children(1).AttributeNumber)
            Assert.Same(d1, host.Tree.GetDataRecordByNode(host.Tree.FocusedNode))

            host.Events()
            ' DragEventArgs carries screen coordinates, so the row point is converted from tree
            ' client coordinates.
            Dim target As Point = host.Tree.PointToScreen(RowPoint(host.Tree, host.NodeOf(gtol)))
            ' The dragged node is passed as the drop data.
            Dim data As New DataObject(host.NodeOf(d2))
            Raise(host.Tree, "OnDragDrop", New DragEventArgs(data, 0, target.X, target.Y, DragDropEffects.Move, DragDropEffects.Move))
            ' Dropping d2 onto gtol's row puts d2 before it, and d2 becomes number 1.
            Assert.Equal(New Object() {d2, gtol, d1}, view.Children.ToArray())
            Assert.Equal("1", CType(d2, ExtCADAnnotation).Children(0).AttributeNumber)
            Assert.Contains("ItemMoved node=" & host.NodeOf(d2).Id & " target=" & host.NodeOf(gtol).Id, host.Events())
        End Using
    End Sub

    ''' <summary>
    ''' Starts a drag of the node with the mouse, tells whether the control lets it go on, and
    ''' stops it there.
    ''' </summary>
    Private Shared Function DragAllowed(ByVal host As HostedControl, ByVal node As TreeListNode) As Boolean
        ' Set from the handler, which only runs if the tree actually begins a drag; if it never
        ' runs, the result stays False.
        Dim allowed As Boolean
        Dim handler As BeforeDragNodeEventHandler = Sub(sender, e)
                                                        allowed = e.CanDrag
                                                        ' Cancelling stops the tree from starting a real
                                                        ' drag operation during the test.
                                                        e.CanDrag = False
                                                    End Sub
        AddHandler host.Tree.BeforeDragNode, handler
        Dim pt As Point = RowPoint(host.Tree, node)
        Raise(host.Tree, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, pt.X, pt.Y, 0))
        ' Moves 20 pixels to the right with the left button down, which is enough for the tree to
        ' treat it as a drag.
        Raise(host.Tree, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, pt.X + 20, pt.Y, 0))
        RemoveHandler host.Tree.BeforeDragNode, handler
        Return allowed
    End Function

    <Fact>
    Public Sub AMoveElsewhereKeepsAnAnnotationsGroupOfThree()
        Using host As New HostedControl()
            Dim view As ExtView = CType(host.Drawing.Sheets(0), ExtSheet).Views(0)
            Dim d2 As ExtCADAnnotation = view.Children(1)
            Dim characteristic As ExtDrariViaCharacteristic = d2.Children(0)
            ' With three occurrences, CopySubItem adds copies until D2 holds a group of three
            ' characteristics.
            characteristic.AttributeOccurrences = 3
            host.Control.CopySubItem(characteristic)
            host.Control.UpdateDataControls()
            Dim members As Object() = d2.Children.ToArray()

            ' Moves gtol before d1, so D2 becomes the third top item. Its group must stay whole
            ' and in order, renumbered 3.1 to 3.3.
            host.Control.MoveItem(host.NodeOf(view.Children(2)).Id, host.NodeOf(view.Children(0)).Id)
            Assert.Equal(members, d2.Children.ToArray())
            Assert.Equal(1, d2.GetGroupedChildren().Count)
            Assert.Equal(New String() {"3.1", "3.2", "3.3"}, members.Cast(Of ExtDrariViaCharacteristic)().Select(Function(c) c.AttributeNumber).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SubNotesOfAnExplodedNoteTakeTheTreesOrder()
        Using host As New HostedControl()
            Dim note As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "Note1")
            ' Splits Note1's text into three sub-notes, each its own group, numbered 4.1 to 4.3 in
            ' text order.
            host.Control.CreateSubItems(note, ExtNoteProcessor.SplitNote(CType(note.Children(0), ExtNote), ""))
            host.Control.UpdateDataControls()
            host.Control.ExpandAll()
            Dim first As Object = note.Children(0), second As Object = note.Children(1), third As Object = note.Children(2)

            ' Moving the third line first renumbers by the new order, so "3. FINISH" becomes 4.1.
            host.Control.MoveItem(host.NodeOf(third).Id, host.NodeOf(first).Id)
            Assert.Equal(New String() {"4.1:3. FINISH: ANODIZE BLACK", "4.2:1. DEBURR ALL EDGES", "4.3:2. BREAK SHARP CORNERS 0.5 MAX"}, Texts(note.Children))
            Assert.Equal(New Integer() {1, 1, 1}, note.GetGroupedChildren().Select(Function(group) group.Count).ToArray())
            ' Collapsed so that the note's rows fit within the tree's client height.
            host.NodeOf(CType(host.Drawing.Sheets(0), ExtSheet).Views(0)).Expanded = False
            ' A sub-note row may be dragged.
            Assert.True(DragAllowed(host, host.NodeOf(second)))

            Dim target As Point = host.Tree.PointToScreen(RowPoint(host.Tree, host.NodeOf(third)))
            ' Dropping the second sub-note on the third puts it before the third. The numbers stay
            ' 4.1 to 4.3 by position, while the texts move.
            Raise(host.Tree, "OnDragDrop", New DragEventArgs(New DataObject(host.NodeOf(second)), 0, target.X, target.Y, DragDropEffects.Move, DragDropEffects.Move))
            Assert.Equal(New Object() {second, third, first}, note.Children.ToArray())
            Assert.Equal(New String() {"4.1", "4.2", "4.3"}, Texts(note.Children).Select(Function(text) text.Split(":"c)(0)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CellEditWritesThroughTheRecord()
        Using host As New HostedControl()
            Dim characteristic As ExtDrariViaCharacteristic = TestDrawing.Annotation(host.Drawing, "D2@Drawing View1").Children(0)
            ' 40 pixels from the right edge lands in the value column.
            Dim valueX As Integer = host.Tree.ClientSize.Width - 40
            ' The click focuses the value cell before the double click opens its editor.
            Click(host.Tree, host.NodeOf(characteristic), MouseButtons.Left, valueX)
            Dim pt As Point = RowPoint(host.Tree, host.NodeOf(characteristic), valueX)
            Raise(host.Tree, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, pt.X, pt.Y, 0))
            ' The editor is a TextBox hosted in the tree, and only one may be open.
            Dim editor As TextBox = host.Tree.Controls.OfType(Of TextBox)().Single()
            Assert.Equal("2X R3.00", editor.Text)
            editor.Text = "2X R3.50"
            ' Enter writes the text into the characteristic, removes the editor and returns the
            ' focus to the tree.
            Raise(editor, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("2X R3.50", characteristic.ValueString)
            Assert.Empty(host.Tree.Controls.OfType(Of TextBox)())
            Assert.True(host.Tree.Focused)

            ' F2 edits the focused cell again; Escape drops the edit
            Raise(host.Tree, "OnKeyDown", New KeyEventArgs(Keys.F2))
            editor = host.Tree.Controls.OfType(Of TextBox)().Single()
            editor.Text = "dropped"
            ' Escape closes the editor without writing, so the committed value stays.
            Raise(editor, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.Equal("2X R3.50", characteristic.ValueString)
            Assert.Empty(host.Tree.Controls.OfType(Of TextBox)())
        End Using
    End Sub

End Class
