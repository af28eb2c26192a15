''' <summary>
''' Lets the user split one note, or a set of notes merged into one, into several sub-notes in a
''' grid, edit each one, and rebuild them as child notes when the form closes. The constructor puts
''' the source note's text in the read-only box and fills the grid with ExplodedNote rows, taken
''' either from the given list or from splitting the note. Selecting a row loads its full text into
''' txtCurrentNote. Typing there sets mDirtyBit, and moving rows, adding, inserting or closing first
''' asks through userWantstoProceed whether to save. mIgnoreEvents keeps programmatic grid and text
''' changes from reloading the text or marking it dirty. On close, saveAllNotes fills mSubNotes,
''' which callers read through Notes.
''' </summary>
Friend Class ExtNoteExplosionForm


#Region "Private Class: ExplodedNote"

    ''' <summary>
    ''' Holds one sub-note as a grid cell value: the full text plus a short preview that is rebuilt
    ''' whenever the full text is set.
    ''' </summary>
    Private Class ExplodedNote

        ''' <summary>
        ''' Preview length limit. Longer texts are cut to this many characters before the "..." is
        ''' added.
        ''' </summary>
        Public Const MAX_SHORT_NOTE_LENGTH As Short = 20

        Dim mShortNote As String
        Dim mLongNote As String

#Region "Ctor"

        'I dont think we need the S/N Split in this class yet.
        'but we might, to pre-populate some text. So I'll include
        Public Sub New(ByVal longNote As String)
            ' The full text must be set before setShortNote runs, because the preview is built
            ' from mLongNote.
            mLongNote = longNote
            setShortNote()
        End Sub

#End Region

#Region "Insterface"

        ''' <summary>
        ''' Returns the full text rather than the preview, so the grid cell shows it and
        ''' saveAllNotes reads each row's complete note through ToString.
        ''' </summary>
        Public Overrides Function toString() As String
            Return Longnote
        End Function

        Public ReadOnly Property ShortNote() As String
            Get
                Return mShortNote
            End Get
        End Property

        Public Property Longnote() As String
            Get
                Return mLongNote
            End Get
            Set(ByVal value As String)
                ' Assigning through the property keeps the preview in step with the new text.
                mLongNote = value
                setShortNote()
            End Set
        End Property

#End Region

#Region "Private Helper Methods"

        Private Sub setShortNote()

            ' Example: a 25-character text becomes its first 20 characters plus "...", 23
            ' characters in all. Text of 20 characters or fewer is kept whole. In both cases CRLF
            ' pairs are reduced to LF.
            If mLongNote.Length > MAX_SHORT_NOTE_LENGTH Then
                mShortNote = mLongNote.Substring(0, MAX_SHORT_NOTE_LENGTH).Replace(ControlChars.CrLf, ControlChars.Lf) & "..."
            Else
                mShortNote = mLongNote.Replace(ControlChars.CrLf, ControlChars.Lf)
            End If

        End Sub

#End Region

    End Class

#End Region

#Region "Private Members"

    'private members:
    Dim mNoteText As String = Nothing
    ''' <summary>
    ''' Set by txtCurrentNote_TextChanged for user edits. Cleared after a save, an explicit discard,
    ''' a delete or Cancel, so userWantstoProceed only prompts when the text box holds unsaved
    ''' changes.
    ''' </summary>
    Dim mDirtyBit As Boolean = False
    ''' <summary>
    ''' While True, SelectionChanged does nothing and TextChanged does not mark the note dirty. This
    ''' lets code change rows and text without prompting or reloading.
    ''' </summary>
    Dim mIgnoreEvents As Boolean = False
    ''' <summary>
    ''' Source note: the split source, the parent passed to AddChildToNote, and the single item
    ''' Notes returns when no sub-notes were built.
    ''' </summary>
    Dim mCADNote As ExtNote = Nothing
    ''' <summary>
    ''' Stays Nothing until saveAllNotes runs while the form closes.
    ''' </summary>
    Dim mSubNotes As ArrayList = Nothing
    ''' <summary>
    ''' Passed unchanged to ExtNoteProcessor.SplitNote.
    ''' </summary>
    Dim mSplitCriteria As String = Nothing

#End Region

#Region "Ctor"

    ''' <summary>
    ''' Builds the form from several notes: they are merged into mCADNote for display, and the list
    ''' itself is passed on so that more than one note becomes one grid row each without splitting.
    ''' </summary>
    Sub New(ByRef notes As ArrayList, ByVal splitCriteria As String)

        ' InitializeComponent must run before any control is used below, so setToolTips and the
        ' grid fill come after it.
        MyBase.New()
        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCADNote = ExtNoteProcessor.MergeNotes(notes)
        mSplitCriteria = splitCriteria
        mIgnoreEvents = False
        mDirtyBit = False

        'Set note contet in text box
        mNoteText = mCADNote.ValueString.Replace(ControlChars.Lf, ControlChars.CrLf)

        ' LF line breaks were widened to CRLF above so the text box shows them as separate lines.
        txtOriginalContents.Text = mNoteText

        setToolTips()

        'Initialize Explosion note
        populateExplodedNotes(notes)

    End Sub

    ''' <summary>
    ''' Builds the form from a single note. An empty list is passed on, so populateExplodedNotes
    ''' always splits the note by mSplitCriteria.
    ''' </summary>
    Sub New(ByRef CADNote As ExtNote, ByVal splitCriteria As String)

        MyBase.New()

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCADNote = CADNote
        mSplitCriteria = splitCriteria
        mIgnoreEvents = False
        mDirtyBit = False

        'Set note contet in text box
        mNoteText = CADNote.ValueString.Replace(ControlChars.Lf, ControlChars.CrLf)
        txtOriginalContents.Text = mNoteText

        setToolTips()

        'Initialize Explosion note
        populateExplodedNotes(New ArrayList)

    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Gives the caller the rebuilt child notes if saveAllNotes produced any. Otherwise it returns
    ''' a new one-item list holding the source note, so the result is never empty.
    ''' </summary>
    Public ReadOnly Property Notes() As ArrayList
        Get
            If Not mSubNotes Is Nothing AndAlso mSubNotes.Count > 0 Then
                Return mSubNotes
            Else
                Dim a As New ArrayList
                a.Add(mCADNote)
                Return a
            End If
        End Get
    End Property

#End Region

#Region "Private Operations"

    ''' <summary>
    ''' Sets captions, menu texts and tooltips from AppStrings at run time rather than using the
    ''' designer's values.
    ''' </summary>
    Private Sub setToolTips()
        Me.Text = AppStrings.txtNoteSplit
        btnOK.Text = AppStrings.txtSave
        btnCancel.Text = AppStrings.txtCancel
        Label1.Text = AppStrings.txtEntireNote
        Label2.Text = AppStrings.txtExplodedNotes
        Label3.Text = AppStrings.txtCurrentNote

        btnAddNote.Text = AppStrings.txtAdd
        btnDeleteNote.Text = AppStrings.txtDelete
        btnInsert.Text = AppStrings.txtInsert
        btnPrevious.Text = AppStrings.txtPrevious
        btnNext.Text = AppStrings.txtNext
        btnUpdate.Text = AppStrings.txtSave

        ToolTip1.SetToolTip(Me.txtCurrentNote, AppStrings.txtCurrentNoteTTip)
        ToolTip1.SetToolTip(Me.txtOriginalContents, AppStrings.txtOriginalNoteTTip)
        ToolTip1.SetToolTip(btnPrevious, AppStrings.btnPreviousTTip)
        ToolTip1.SetToolTip(btnNext, AppStrings.btnNextTTip)

        Me.toolStripMenuCut.Text = AppStrings.txtCut
        Me.toolStripMenuItemCopy.Text = AppStrings.txtCopy
        Me.toolStripMenuItemPaste.Text = AppStrings.txtPaste
        Me.toolStripMenuPasteP22.Text = AppStrings.txtPasteWithoutConverting
        Me.toolStripMenuItemInsertSymbolsHeader.Text = AppStrings.txtInsertCADSymbol
        Me.toolStripMenuItemFormSymbols.Text = AppStrings.txtForm
        Me.toolStripMenuItemGeneralSymbols.Text = AppStrings.txtGeneral
        Me.toolStripMenuItemHoleSymbols.Text = AppStrings.txtHole
        Me.toolStripMenuItemLocationSymbols.Text = AppStrings.txtLocation
        Me.toolStripMenuItemOrientationSymbols.Text = AppStrings.txtOrientation
        Me.toolStripMenuItemProfileSymbols.Text = AppStrings.txtProfile
        Me.toolStripMenuItemRunoutSymbols.Text = AppStrings.txtRunout

    End Sub

    ''' <summary>
    ''' Enables Delete only when the original text, split on line feeds, gives more than one piece.
    ''' Empty text leaves the button as it was.
    ''' </summary>
    Private Sub populateExplodedNotesBasic()
        Try
            If Not String.IsNullOrEmpty(txtOriginalContents.Text) Then
                Dim NoteContents() As String = txtOriginalContents.Text.Split(ControlChars.Lf)
                Dim i As Integer
                For i = 0 To NoteContents.Length - 1
                Next i

                If NoteContents.Length <= 1 Then
                    btnDeleteNote.Enabled = False
                Else
                    btnDeleteNote.Enabled = True
                End If
            End If

        Catch ex As Exception
            ' Errors are re-thrown with the explosion-failure message in front of the original
            ' message.
            Throw New Exception(AppStrings.msgNoteExplosionFailed & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the given notes as rows when there are two or more. Otherwise it splits mCADNote by
    ''' mSplitCriteria, so a single given note is ignored in favour of the split.
    ''' </summary>
    Private Sub populateExplodedNotes(ByRef notes As ArrayList)
        Try
            Dim explodedNotes As ArrayList
            If notes.Count <= 1 Then
                explodedNotes = ExtNoteProcessor.SplitNote(mCADNote, mSplitCriteria)
            Else
                explodedNotes = notes
            End If

            Dim cn As ExtNote
            If Not explodedNotes Is Nothing AndAlso explodedNotes.Count > 0 Then
                For Each cn In explodedNotes
                    ' Each row holds an ExplodedNote built from the note's ValueString, not the
                    ' note object itself.
                    Me.DataGridView1.Rows.Add(New ExplodedNote(cn.ValueString))
                Next
                ' Making the first cell current raises SelectionChanged, which loads that row's
                ' text into txtCurrentNote.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                btnDeleteNote.Enabled = True
            Else
                ' A null or empty split result leaves the grid empty and Delete disabled.
                btnDeleteNote.Enabled = False
            End If

        Catch ex As Exception
            Throw New Exception(AppStrings.msgNoteExplosionFailed & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns OK at once when nothing is dirty. Otherwise it asks the user: Yes saves the current
    ''' note and No discards the edit by clearing the dirty flag, and both become OK. Any other
    ''' answer is returned as is, and callers treat it as a reason to stop.
    ''' </summary>
    Private Function userWantstoProceed() As DialogResult
        Dim answer As DialogResult
        answer = Windows.Forms.DialogResult.OK
        If mDirtyBit Then
            answer = MsgBox(AppStrings.msgDoYouWantToSave, _
                            MsgBoxStyle.OkCancel Or _
                            MsgBoxStyle.AbortRetryIgnore Or _
                            MsgBoxStyle.Question, "DrariVia")
            If answer = Windows.Forms.DialogResult.Yes Then
                answer = Windows.Forms.DialogResult.OK
                'save:
                saveExplodedNote()
            ElseIf answer = Windows.Forms.DialogResult.No Then
                answer = Windows.Forms.DialogResult.OK
                mDirtyBit = False
            End If
        End If
        Return answer
    End Function

    Private Sub saveExplodedNote()
        ' The current cell's value is the ExplodedNote placed there by the row-adding code.
        Dim currentNote As ExplodedNote = DataGridView1.CurrentCell.Value

        If Not currentNote Is Nothing Then
            ' A new ExplodedNote replaces the cell value, so the grid shows the edited text and
            ' its preview is rebuilt.
            DataGridView1.CurrentCell.Value = New ExplodedNote(txtCurrentNote.Text)
        End If
        ' Cleared even when no note was replaced, so a later prompt will not ask again about this
        ' text.
        mDirtyBit = False
    End Sub

#Region "Cut/Copy/Paste Operations"

    ''' <summary>
    ''' Inserts at the caret without removing any selected text. Example: text "abcd" with caret 2
    ''' and pasted "XY" gives "abXYcd", with the caret moved to 4. Setting Text raises TextChanged,
    ''' so a paste marks the note dirty.
    ''' </summary>
    Private Sub pasteText(ByVal text As String)
        If Not String.IsNullOrEmpty(text) Then
            Dim newcaret As Integer = 0
            Dim newString As String
            If txtCurrentNote.SelectionStart = 0 Then
                newString = text & txtCurrentNote.Text
                newcaret = text.Length
            ElseIf txtCurrentNote.SelectionStart = txtCurrentNote.Text.Length Then
                newString = txtCurrentNote.Text & text
                newcaret = newString.Length
            Else
                Dim text1 As String = txtCurrentNote.Text.Substring(0, txtCurrentNote.SelectionStart)
                newString = text1 & text & txtCurrentNote.Text.Substring(txtCurrentNote.SelectionStart)
                newcaret = text1.Length + text.Length
            End If

            txtCurrentNote.Text = newString
            txtCurrentNote.SelectionStart = newcaret
        End If
    End Sub

#End Region

#End Region

#Region "Event Handlers"

#Region "Form Events"

    ''' <summary>
    ''' Loads the full text of the one selected row. The flag is raised first so the text assignment
    ''' is not counted as an edit and a nested selection change does nothing.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        If Not mIgnoreEvents Then
            mIgnoreEvents = True
            If DataGridView1.SelectedRows.Count = 1 Then
                txtCurrentNote.Text = CType(DataGridView1.SelectedRows(0).Cells(0).Value, ExplodedNote).Longnote
            Else
                txtCurrentNote.Text = ""
            End If
            mIgnoreEvents = False
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first row. Changing CurrentCell triggers RowValidating, which can prompt to
    ''' save or cancel the move.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If DataGridView1.CurrentRow.Index > 0 Then
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index - 1).Cells(0)
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Stops at the last row. The move can be cancelled through RowValidating.
        If DataGridView1.CurrentRow.Index < DataGridView1.RowCount - 1 Then
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Cells(0)
        End If
    End Sub

    Private Sub txtCurrentNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCurrentNote.TextChanged
        If Not mIgnoreEvents Then
            mDirtyBit = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the text box into the current row without moving away from it.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        saveExplodedNote()
    End Sub

    Private Sub btnAddNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNote.Click
        ' The placeholder row is added with events muted. Selection is then moved to it with
        ' events on, so its text is loaded into the editor.
        If userWantstoProceed() = Windows.Forms.DialogResult.OK Then
            Dim cr() As Object
            mIgnoreEvents = True
            ReDim cr(0)
            cr(0) = New ExplodedNote(AppStrings.msgNewNote)
            DataGridView1.Rows.Add(cr)
            mIgnoreEvents = False
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(0)
            If DataGridView1.RowCount > 1 Then
                btnDeleteNote.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the prompt cancels leaving the row, so the user stays on the unsaved note.
    ''' </summary>
    Private Sub DataGridView1_RowValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.RowValidating
        If userWantstoProceed() <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the dirty flag first, so any pending edit is discarded and leaving the deleted row
    ''' raises no save prompt.
    ''' </summary>
    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        If DataGridView1.SelectedRows.Count = 1 Then
            mDirtyBit = False
            mIgnoreEvents = True
            Dim rowIndex As Integer = DataGridView1.SelectedRows(0).Index
            DataGridView1.Rows.RemoveAt(rowIndex)
            mIgnoreEvents = False
            ' Selects the row above the deleted one. Example: with three rows, deleting index 2
            ' selects index 1.
            If DataGridView1.RowCount > 0 Then
                If rowIndex > 0 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(rowIndex - 1).Cells(0)
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    ' Called directly so the text box shows the new first row even if setting
                    ' CurrentCell raised no selection change.
                    DataGridView1_SelectionChanged(Nothing, Nothing)
                End If
            End If
            ' Delete is disabled when one row or none is left, so the button cannot remove the
            ' last remaining row.
            If DataGridView1.RowCount <= 1 Then
                btnDeleteNote.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        If DataGridView1.SelectedRows.Count = 1 Then
            ' The index is read before the prompt, which may save the current note into that row.
            Dim rowIndex As Integer = DataGridView1.SelectedRows(0).Index

            If userWantstoProceed() = Windows.Forms.DialogResult.OK Then
                Dim cr() As Object
                mIgnoreEvents = True
                ReDim cr(0)
                cr(0) = New ExplodedNote(AppStrings.msgNewNote)
                ' Rows.Insert at rowIndex puts the new note before the selected row. The new note
                ' takes rowIndex, and the old row shifts to rowIndex + 1.
                DataGridView1.Rows.Insert(rowIndex, cr)
                mIgnoreEvents = False
                ' Selects the new row, which now sits at rowIndex, and loads its placeholder text.
                DataGridView1.CurrentCell = DataGridView1.Rows(rowIndex).Cells(0)
                If DataGridView1.RowCount > 1 Then
                    btnDeleteNote.Enabled = True
                End If
            End If
        End If
    End Sub


#Region "CUT/COPY/PASTE"
    ''' <summary>
    ''' Cuts by rebuilding the text without the selected range rather than using the text box's own
    ''' Cut. Example: "abcdef" with caret 2 and length 2 gives "ab" &amp; "ef" = "abef", puts "cd"
    ''' on the clipboard, and leaves the caret at 2.
    ''' </summary>
    Private Sub toolStripMenuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolStripMenuCut.Click
        Dim s As String = txtCurrentNote.SelectedText
        If IsNonEmptyString(s) Then
            'first, remember the caret:
            Dim caret As Integer = txtCurrentNote.SelectionStart
            'now cut out selected text from note:
            Dim newString As String
            If caret = 0 Then
                'remove selected text at beginning of string:
                If txtCurrentNote.SelectionLength = txtCurrentNote.Text.Length Then
                    newString = ""
                Else
                    newString = txtCurrentNote.Text.Substring(0 + txtCurrentNote.SelectionLength)
                End If
            ElseIf caret + txtCurrentNote.SelectionLength = txtCurrentNote.Text.Length Then
                newString = txtCurrentNote.Text.Substring(0, caret)
            Else
                newString = txtCurrentNote.Text.Substring(0, caret) & txtCurrentNote.Text.Substring(caret + txtCurrentNote.SelectionLength)
            End If
            ' Assigning Text raises TextChanged, which marks the note dirty.
            txtCurrentNote.Text = newString
            'copy cut text to clipboard:
            Clipboard.SetText(s)
            'set caret:
            txtCurrentNote.SelectionStart = caret
        End If

    End Sub

    Private Sub toolStripMenuItemCopy_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles toolStripMenuItemCopy.Click

        ' Copies only when IsNonEmptyString accepts the selection.
        If IsNonEmptyString(txtCurrentNote.SelectedText) Then
            Clipboard.SetText(txtCurrentNote.SelectedText)
        End If

    End Sub

    ''' <summary>
    ''' The clipboard text is passed through ConvertCharactersForP22Font before insertion, the same
    ''' conversion applied to typed keys.
    ''' </summary>
    Private Sub toolStripMenuItemPaste_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemPaste.Click

        'get chracrets from clipboard:
        pasteText(ExtCommonModule.ConvertCharactersForP22Font(Clipboard.GetText(), True))
    End Sub

    ''' <summary>
    ''' Inserts the clipboard text unchanged, bypassing the conversion used by the normal Paste.
    ''' </summary>
    Private Sub toolStripMenuPasteP22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuPasteP22.Click
        'this is simple: paste without converting.
        pasteText(Clipboard.GetText)
    End Sub

#End Region

#Region "CAD SYMBOLS"

    ''' <summary>
    ''' This handler and those below insert the clicked menu item's own Text at the caret, replacing
    ''' any selection, so the item caption is the inserted symbol.
    ''' </summary>
    Private Sub toolStripMenuItemStraightness_Click( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) _
       Handles toolStripMenuItemStraightness.Click
        txtCurrentNote.SelectedText = toolStripMenuItemStraightness.Text
    End Sub

    Private Sub toolStripMenuItemFlatness_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemFlatness.Click
        txtCurrentNote.SelectedText = toolStripMenuItemFlatness.Text
    End Sub

    Private Sub toolStripMenuItemCircularity_Click( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) _
       Handles toolStripMenuItemCircularity.Click
        txtCurrentNote.SelectedText = toolStripMenuItemCircularity.Text
    End Sub

    Private Sub toolStripMenuItemCylindricity_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemCylindricity.Click
        txtCurrentNote.SelectedText = toolStripMenuItemCylindricity.Text
    End Sub

    Private Sub toolStripMenuItemDiameter_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs) _
      Handles toolStripMenuItemDiameter.Click
        txtCurrentNote.SelectedText = toolStripMenuItemDiameter.Text
    End Sub

    Private Sub toolStripMenuItemPlusMinus_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemPlusMinus.Click
        txtCurrentNote.SelectedText = toolStripMenuItemPlusMinus.Text
    End Sub

    Private Sub toolStripMenuItemDegree_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles toolStripMenuItemDegree.Click
        txtCurrentNote.SelectedText = toolStripMenuItemDegree.Text
    End Sub

    Private Sub toolStripMenuItemAllAround_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemAllAround.Click
        txtCurrentNote.SelectedText = toolStripMenuItemAllAround.Text
    End Sub

    Private Sub toolStripMenuItemCounterbore_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemCounterbore.Click
        txtCurrentNote.SelectedText = toolStripMenuItemCounterbore.Text
    End Sub

    Private Sub toolStripMenuItemCountersink_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemCountersink.Click
        txtCurrentNote.SelectedText = toolStripMenuItemCountersink.Text
    End Sub

    Private Sub toolStripMenuItemDepth_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemDepth.Click
        txtCurrentNote.SelectedText = toolStripMenuItemDepth.Text
    End Sub

    Private Sub toolStripMenuItemPosition_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles toolStripMenuItemPosition.Click
        txtCurrentNote.SelectedText = toolStripMenuItemPosition.Text
    End Sub

    Private Sub toolStripMenuItemConcentricity_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemConcentricity.Click
        txtCurrentNote.SelectedText = toolStripMenuItemConcentricity.Text
    End Sub

    Private Sub toolStripMenuItemSymmetry_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemSymmetry.Click
        txtCurrentNote.SelectedText = toolStripMenuItemSymmetry.Text
    End Sub


    Private Sub toolStripMenuItemAngularity_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemAngularity.Click
        txtCurrentNote.SelectedText = toolStripMenuItemAngularity.Text
    End Sub

    Private Sub toolStripMenuItemPerpendicularity_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemPerpendicularity.Click
        txtCurrentNote.SelectedText = toolStripMenuItemPerpendicularity.Text
    End Sub

    Private Sub toolStripMenuItemParallelism_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemParallelism.Click
        txtCurrentNote.SelectedText = toolStripMenuItemParallelism.Text
    End Sub


    Private Sub toolStripMenuItemLineProfile_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemLineProfile.Click
        txtCurrentNote.SelectedText = toolStripMenuItemLineProfile.Text
    End Sub

    Private Sub toolStripMenuItemSurfaceProfile_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles toolStripMenuItemSurfaceProfile.Click
        txtCurrentNote.SelectedText = toolStripMenuItemSurfaceProfile.Text
    End Sub

    Private Sub toolStripMenuItemLineRunout_Click( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) _
       Handles toolStripMenuItemLineRunout.Click
        txtCurrentNote.SelectedText = toolStripMenuItemLineRunout.Text
    End Sub

    Private Sub toolStripMenuItemTotalRunout_Click( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) _
       Handles toolStripMenuItemTotalRunout.Click
        txtCurrentNote.SelectedText = toolStripMenuItemTotalRunout.Text
    End Sub


#End Region

    ''' <summary>
    ''' Each typed character is replaced by the first character of its converted form, so typing and
    ''' normal Paste follow the same conversion.
    ''' </summary>
    Private Sub txtCurrentNote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCurrentNote.KeyPress
        'convert keychar to p22 font:
        e.KeyChar = ExtCommonModule.ConvertCharactersForP22Font(e.KeyChar.ToString, True)(0)

    End Sub


#End Region

    ''' <summary>
    ''' After a Yes, the save clears the dirty flag, so the second prompt inside FormClosing returns
    ''' OK without asking again.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If userWantstoProceed() = DialogResult.OK Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Any non-OK answer keeps the form open. Otherwise every grid row is turned into a child note
    ''' before the caller reads Notes.
    ''' </summary>
    Private Sub ExtNoteExplosionForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If userWantstoProceed() <> DialogResult.OK Then
            e.Cancel = True
        Else
            'save all notes:
            saveAllNotes()
        End If
    End Sub

    Private Sub saveAllNotes()

        ' A new list is created on each call, so children from an earlier close are not kept.
        mSubNotes = New ArrayList

        ' Only the first number parsed from the parent's attribute number is passed to
        ' AddChildToNote.
        Dim intNumber() As Integer = ParseNumberPartsFromString(mCADNote.AttributeNumber)
        Dim intCounter As Integer = 1
        If DataGridView1.RowCount > 1 Then
            Dim r As DataGridViewRow
            ' With two or more rows, each row's full text is read through ExplodedNote.ToString
            ' and added with intCounter, which starts at 1.
            For Each r In DataGridView1.Rows
                ExtNoteProcessor.AddChildToNote(mSubNotes, _
                                                mCADNote, _
                                                r.Cells(0).Value.ToString, _
                                                intNumber(0), _
                                                intCounter)
            Next
        ElseIf DataGridView1.RowCount = 1 Then
            ' A single row is added with counter 0 instead.
            ExtNoteProcessor.AddChildToNote(mSubNotes, mCADNote, DataGridView1.Rows(0).Cells(0).Value.ToString, intNumber(0), 0)
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Discards the unsaved edit so the closing prompt does not ask to save it.
        mDirtyBit = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the save prompt and ignores its answer.
    ''' </summary>
    Private Sub lstBoxNotesExploded_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        userWantstoProceed()
    End Sub

#End Region

End Class
