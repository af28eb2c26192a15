''' <summary>
''' Explode Note, from the context menu through ExtNoteExplosionForm back into the tree.
''' </summary>
Public Class NoteExplosionTests

    Private Shared Function OpenExplode(ByVal host As HostedControl, ByVal action As Action(Of ExtNoteExplosionForm)) As DialogDriver(Of ExtNoteExplosionForm)
        ' A right-click on Note1's node makes the Note Split item available.
        Click(host.Tree, host.NodeOf(TestDrawing.Annotation(host.Drawing, "Note1")), MouseButtons.Right)
        Assert.True(host.Control.contextMenuItemNoteSplit.Available)
        host.Events()
        ' The driver is built with the dialog script before the click, so the script is ready when
        ' the dialog opens. Each test calls Check on the returned driver afterwards.
        Dim driver As New DialogDriver(Of ExtNoteExplosionForm)(action)
        host.Control.contextMenuItemNoteSplit.PerformClick()
        Return driver
    End Function

    <Fact>
    Public Sub ExplodeNotePutsTheEditedSubNotesIntoTheTree()
        Using host As New HostedControl()
            Dim annotation As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "Note1")
            OpenExplode(host, Sub(dialog)
                                  ' Note1 holds three lines, so the dialog opens with three rows,
                                  ' and the first row is shown for editing.
                                  Assert.Equal(3, dialog.DataGridView1.RowCount)
                                  Assert.Equal("Add", dialog.btnAddNote.Text)
                                  Assert.Equal("1. DEBURR ALL EDGES", dialog.txtCurrentNote.Text)
                                  dialog.txtCurrentNote.Text = "1. DEBURR"
                                  ' Update writes the edited text into the current row. Add then
                                  ' appends a "New Note" row, which is edited and updated in the
                                  ' same way.
                                  dialog.btnUpdate.PerformClick()
                                  dialog.btnAddNote.PerformClick()
                                  Assert.Equal("New Note", dialog.txtCurrentNote.Text)
                                  dialog.txtCurrentNote.Text = "4. MARK PART NUMBER"
                                  dialog.btnUpdate.PerformClick()
                                  dialog.btnOK.PerformClick()
                              End Sub).Check()

            ' OK gives four sub-notes numbered 4.1 to 4.4 from the base 4, one group each, and
            ' four child nodes in the tree. A single TreeNodesChanged event names the annotation's
            ' node.
            Assert.Equal(New String() {"4.1:1. DEBURR", "4.2:2. BREAK SHARP CORNERS 0.5 MAX", "4.3:3. FINISH: ANODIZE BLACK", "4.4:4. MARK PART NUMBER"}, Texts(annotation.Children))
            Assert.Equal(4, annotation.GetGroupedChildren().Count)
            Assert.Equal(4, host.NodeOf(annotation).Nodes.Count)
            Assert.Equal(New String() {"TreeNodesChanged node=" & host.NodeOf(annotation).Id}, host.Events())
        End Using
    End Sub

    <Fact>
    Public Sub CancelLeavesTheNoteAsItWas()
        Using host As New HostedControl()
            Dim annotation As ExtCADAnnotation = TestDrawing.Annotation(host.Drawing, "Note1")
            Dim note As Object = annotation.Children(0)
            OpenExplode(host, Sub(dialog)
                                  dialog.txtCurrentNote.Text = "changed"
                                  dialog.btnDeleteNote.PerformClick()
                                  dialog.btnCancel.PerformClick()
                              End Sub).Check()

            ' After Cancel, the same note object remains with its three lines joined by LF, and no
            ' event is raised.
            Assert.Equal(New Object() {note}, annotation.Children.ToArray())
            Assert.Equal("4:1. DEBURR ALL EDGES" & vbLf & "2. BREAK SHARP CORNERS 0.5 MAX" & vbLf & "3. FINISH: ANODIZE BLACK", Texts(annotation.Children)(0))
            Assert.Empty(host.Events())
        End Using
    End Sub

    <Fact>
    Public Sub SeveralNotesAreMergedIntoOneDialog()
        Dim annotation As New ExtCADAnnotation(Nothing, "Notes", "A", ExtAttributeType_e.Note)
        For Each text As String In {"FIRST", "SECOND"}
            ' The two notes are numbered 7.1 and 7.2 and filed in groups 0 and 1.
            Dim note As New ExtNote(Nothing, "Notes", text) With {.ValueString = text, .AttributeNumber = "7." & annotation.Children.Count + 1}
            note.SubGroup = annotation.Children.Count
            ExtCADObject.LinkChildAndParent(annotation, note)
        Next
        ' Passing a list of notes gives one row per note, and the original contents show them
        ' joined by CRLF.
        Using dialog As New ExtNoteExplosionForm(annotation.Children, "")
            dialog.Show()
            Assert.Equal(2, dialog.DataGridView1.RowCount)
            Assert.Equal("SECOND", dialog.DataGridView1.Rows(1).Cells(0).Value.ToString())
            Assert.StartsWith("FIRST" & vbCrLf, dialog.txtOriginalContents.Text)
            dialog.btnOK.PerformClick()
            ' OK with no edits keeps the numbers 7.1 and 7.2.
            Assert.Equal(New String() {"7.1:FIRST", "7.2:SECOND"}, Texts(dialog.Notes))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteDownToOneRowGivesOneNoteWithTheBareNumber()
        Dim note As New ExtNote(Nothing, "Note", "N") With {.ValueString = "A" & vbLf & "B" & vbLf & "C", .AttributeNumber = "3"}
        Using dialog As New ExtNoteExplosionForm(note, "")
            dialog.Show()
            ' Next moves to row B. Deleting B shows A, and deleting A then leaves only C, which
            ' disables Delete.
            dialog.btnNext.PerformClick()
            dialog.btnDeleteNote.PerformClick()
            Assert.Equal("A", dialog.txtCurrentNote.Text)
            Assert.True(dialog.btnDeleteNote.Enabled)
            dialog.btnDeleteNote.PerformClick()
            Assert.Equal("C", dialog.txtCurrentNote.Text)
            Assert.False(dialog.btnDeleteNote.Enabled)
            dialog.btnOK.PerformClick()
            ' A single remaining row keeps the bare number "3" instead of "3.1".
            Assert.Equal(New String() {"3:C"}, Texts(dialog.Notes))
        End Using
    End Sub

    <Fact>
    Public Sub AnUnsavedEditAsksToBeSaved()
        Dim note As New ExtNote(Nothing, "Note", "N") With {.ValueString = "A" & vbLf & "B", .AttributeNumber = "3"}
        Using dialog As New ExtNoteExplosionForm(note, "")
            dialog.Show()
            dialog.txtCurrentNote.Text = "A2"
            ' Add is clicked with an edit not yet updated, so a prompt appears. Answering Yes
            ' saves "A2" into its row before the new row is added.
            Using closer As New DialogCloser("Yes")
                dialog.btnAddNote.PerformClick()
                Assert.Single(closer.Closed)
            End Using
            Assert.Equal(New String() {"A2", "B", "New Note"}, dialog.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(row) row.Cells(0).Value.ToString()).ToArray())

            dialog.txtCurrentNote.Text = "dropped"
            ' Cancel on the prompt stops both the save and the insert, so there are still three
            ' rows.
            Using New DialogCloser("Cancel")
                dialog.btnInsert.PerformClick()
            End Using
            Assert.Equal(3, dialog.DataGridView1.RowCount)
            ' No on the prompt drops the unsaved "dropped" text, and OK goes ahead with the rows
            ' as they were.
            Using New DialogCloser("No")
                dialog.btnOK.PerformClick()
            End Using
            ' Three rows get sub-numbers 3.1 to 3.3 from the bare 3.
            Assert.Equal(New String() {"3.1:A2", "3.2:B", "3.3:New Note"}, Texts(dialog.Notes))
        End Using
    End Sub

    <Fact>
    Public Sub CutCopyPasteAndSymbols()
        Dim note As New ExtNote(Nothing, "Note", "N") With {.ValueString = "HOLE", .AttributeNumber = "3"}
        Using dialog As New ExtNoteExplosionForm(note, "")
            dialog.Show()
            Dim menu As ToolStripItemCollection = dialog.txtCurrentNote.ContextMenuStrip.Items
            Dim editor As TextBox = dialog.txtCurrentNote

            Clipboard.SetText("(2x)")
            editor.SelectionStart = 4
            ' Plain Paste inserts a converted form of the clipboard text at the caret. The P22
            ' paste below inserts the clipboard text unchanged.
            menu("toolStripMenuItemPaste").PerformClick()
            Assert.Equal("HOLE" & ChrW(&H2013) & "2X" & ChrW(&H2014), editor.Text)
            editor.SelectionStart = 0
            menu("toolStripMenuPasteP22").PerformClick()
            Assert.Equal("(2x)HOLE" & ChrW(&H2013) & "2X" & ChrW(&H2014), editor.Text)

            editor.Select(0, 4)
            ' Cut removes the first four characters and places "(2x)" on the clipboard. Copy then
            ' puts "HOLE" on the clipboard without changing the text.
            menu("toolStripMenuCut").PerformClick()
            Assert.Equal("HOLE" & ChrW(&H2013) & "2X" & ChrW(&H2014), editor.Text)
            Assert.Equal("(2x)", Clipboard.GetText())
            editor.Select(0, 4)
            menu("toolStripMenuItemCopy").PerformClick()
            Assert.Equal("HOLE", Clipboard.GetText())

            ' Only three characters follow "HOLE", so the selection is clamped to them, and the
            ' Diameter item replaces all three.
            editor.Select(4, 4)
            CType(menu("toolStripMenuItemGeneralSymbols"), ToolStripMenuItem).DropDownItems("toolStripMenuItemDiameter").PerformClick()
            Assert.Equal("HOLE_", editor.Text)
        End Using
    End Sub

End Class
