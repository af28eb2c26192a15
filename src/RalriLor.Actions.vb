' Handles user actions on a tree list and property grid pair: toolbar buttons, context menu items,
' quantity key filtering and drag-and-drop reordering. Most actions work on the record behind the
' tree's focused node. They wrap the edit in BeginUpdate/EndUpdate on both controls, then reload
' the tree from its data source and refresh the grid. The shared flag mInitialized is cleared
' while an update runs so the focus and menu handlers that check it ignore events raised
' meanwhile; it is set back to True afterwards, mostly in Finally blocks. Events such as
' DataChanged, ItemMoved and TreeNodesChanged are raised after the change, so listeners see the
' new state.
Partial Public Class RalriLor
    Inherits System.Windows.Forms.UserControl

#Region "Member Variables"

#End Region

#Region " Public Custom Events "
#End Region

    ''' <summary>
    ''' Merges the annotation's children through MergeChildren while both controls are in update
    ''' mode, then reloads the tree and repaints the grid. A Nothing record does nothing.
    ''' </summary>
    Public Sub MergeSubItems(ByRef record As ExtCADAnnotation)

        If Not record Is Nothing Then
            mTreeList.BeginUpdate()
            mPropGrid.BeginUpdate()
            record.MergeChildren()
            mTreeList.EndUpdate()
            mPropGrid.EndUpdate()
            mTreeList.RefreshDataSource()
            mPropGrid.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Copies a characteristic within its parent, passing one less than its AttributeOccurrences to
    ''' CopyChild. For example, 3 occurrences pass 2. The parent must be an ExtCADAnnotation, or the
    ''' cast or the call fails.
    ''' </summary>
    Public Sub CopySubItem(ByRef characteristic As ExtDrariViaCharacteristic)
        If Not characteristic Is Nothing Then
            mTreeList.BeginUpdate()
            mPropGrid.BeginUpdate()
            ' When reached from QtySplitMenuItem_Click, AttributeOccurrences is above 1, so the
            ' value passed is at least 1.
            CType(characteristic.Parent, ExtCADAnnotation).CopyChild(characteristic, characteristic.AttributeOccurrences - 1)
            mTreeList.EndUpdate()
            mPropGrid.EndUpdate()
            mTreeList.RefreshDataSource()
            mPropGrid.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Reloads and repaints both controls with mInitialized cleared, so focus-change events fired
    ''' by the reload are ignored. Any exception is discarded, and the flag is set back to True in
    ''' every case.
    ''' </summary>
    Public Sub RefreshAll()
        Try
            mInitialized = False
            mTreeList.RefreshDataSource()
            mTreeList.Refresh()
            mPropGrid.Refresh()
        Catch ex As Exception
        Finally
            mInitialized = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes one named field to the focused record. The record's runtime type picks the Process
    ''' routine. Exceptions are shown in a message box, and mInitialized is always restored. A
    ''' focused node with no record leaves everything unchanged.
    ''' </summary>
    Public Sub UpdateSelectedItemField(ByVal fieldName As String, ByRef fieldValue As Object)
        Try
            Dim dataRecord As ExtCADObject = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
            If Not dataRecord Is Nothing Then
                mInitialized = False
                mTreeList.BeginUpdate()
                mPropGrid.BeginUpdate()
                Try
                    ' A "Key" change on a characteristic is routed to its parent record, so the
                    ' Key handling runs at the parent level.
                    If fieldName.Equals("Key") AndAlso TypeOf dataRecord Is ExtDrariViaCharacteristic Then dataRecord = dataRecord.Parent

                    ' Only the first matching type test runs. A record that matches none of the
                    ' five types is left unchanged, but the controls are still refreshed.
                    If TypeOf dataRecord Is ExtCADDocument Then
                        ProcessCADDocumentChildren(CType(dataRecord, ExtCADDocument), fieldName, fieldValue)
                    ElseIf TypeOf dataRecord Is ExtSheet Then
                        ProcessSheet(CType(dataRecord, ExtSheet), fieldName, fieldValue)
                    ElseIf TypeOf dataRecord Is ExtView Then
                        ProcessView(CType(dataRecord, ExtView), fieldName, fieldValue)
                    ElseIf TypeOf dataRecord Is ExtCADAnnotation Then
                        ProcessCADAnnotation(CType(dataRecord, ExtCADAnnotation), fieldName, fieldValue)
                    ElseIf TypeOf dataRecord Is ExtDrariViaCharacteristic Then
                        ProcessIXCharacteristic(CType(dataRecord, ExtDrariViaCharacteristic), fieldName, fieldValue)
                    End If
                Finally
                    ' EndUpdate comes before RefreshDataSource so the reload runs only once, after
                    ' all changes are made. It runs even when a Process routine throws.
                    mTreeList.EndUpdate()
                    mPropGrid.EndUpdate()
                End Try
                mTreeList.RefreshDataSource()
                mPropGrid.Refresh()

                ' Only a "Selected" change also triggers UpdateDataControls after the refresh.
                If fieldName.Equals("Selected") Then
                    UpdateDataControls()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal, AppStrings.msgError)
        Finally
            mInitialized = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets the state of the focused record through UpdateCADObject with the "STATE" field, then
    ''' updates the data controls and expands the whole tree. Errors, including a missing focused
    ''' record, end in the error message box.
    ''' </summary>
    Public Sub UpdateSelectedItemState(ByVal cadObjectState As ExtCADObjectState)
        Try
            Dim dataObject As ExtCADObject

            mTreeList.BeginUpdate()
            mPropGrid.BeginUpdate()
            Try
                dataObject = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                ' A state change on a characteristic is applied to its parent node's record. This
                ' parent lookup needs a focused node; without one it throws and the error box is
                ' shown, after both controls leave update mode.
                If TypeOf dataObject Is ExtDrariViaCharacteristic Then
                    dataObject = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode.ParentNode)
                End If
                Dim oldState As ExtCADObjectState = dataObject.State
                UpdateCADObject(dataObject, "STATE", cadObjectState)
            Finally
                mTreeList.EndUpdate()
                mPropGrid.EndUpdate()
            End Try

            ' This runs after EndUpdate, so the controls are out of update mode when
            ' UpdateDataControls runs.
            UpdateDataControls()

            mTreeList.ExpandAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal, AppStrings.msgError)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the state to the root document through UpdateCADObject. It acts only when the tree's
    ''' DataSource is an ExtCADDocument; any other data source leaves everything unchanged.
    ''' </summary>
    Public Sub UpdateAllItemStates(ByVal cadObjectState As ExtCADObjectState)
        Try
            Dim dataObject As Object

            dataObject = mTreeList.DataSource
            If TypeOf dataObject Is ExtCADDocument Then
                mTreeList.BeginUpdate()
                mPropGrid.BeginUpdate()
                Try
                    UpdateCADObject(dataObject, "STATE", cadObjectState)
                Finally
                    mTreeList.EndUpdate()
                    mPropGrid.EndUpdate()
                End Try

                UpdateDataControls()

                mTreeList.ExpandAll()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal, AppStrings.msgError)
        End Try
    End Sub

#Region " Actions "

    ''' <summary>
    ''' Raises StartNewProject and does nothing else.
    ''' </summary>
    Private Sub CreateNewProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateNewProject.Click
        RaiseEvent StartNewProject(Me)
    End Sub

    Private Sub btnRedoExtract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRedoExtract.Click
        ' Closes any open property grid editor before the event is raised, so handlers do not run
        ' while a grid cell is still in edit. The two export handlers below do the same.
        mPropGrid.CloseEditor()
        RaiseEvent Extract(Me)
    End Sub

    Private Sub ExportToExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click
        mPropGrid.CloseEditor()
        RaiseEvent ExportToExcel(Me)
    End Sub

    Private Sub btnExportToNetInspect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportToNetInspect.Click
        mPropGrid.CloseEditor()
        RaiseEvent ExportToNetInspect(Me)
    End Sub

    ''' <summary>
    ''' The tree is expanded first, then listeners are told through ExpandAllEvent;
    ''' btnCollapse_Click does the same for collapsing.
    ''' </summary>
    Private Sub btnExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        mTreeList.ExpandAll()
        RaiseEvent ExpandAllEvent(Me)
    End Sub

    Private Sub btnCollapse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCollapse.Click
        mTreeList.CollapseAll()
        RaiseEvent CollapseAllEvent(Me)
    End Sub

    ''' <summary>
    ''' Focus changes count only while mInitialized is True. Moves made during programmatic updates
    ''' are ignored, so ItemSelected fires only for real selections. It passes the record that
    ''' SelectItem returns and the node Id.
    ''' </summary>
    Private Sub TreeList_FocusedNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles mTreeList.FocusedNodeChanged
        If mInitialized Then
            If Not e.Node Is Nothing Then
                Dim selectedRecord As ExtCADObject = SelectItem(e.Node.Id)
                RaiseEvent ItemSelected(Me, selectedRecord, e.Node.Id)
            End If
            mInitialized = True
        End If
    End Sub

    ''' <summary>
    ''' Handles CheckStateChanged, not Click. It writes the new Checked value as "Key" and then
    ''' raises DataChanged with the focused record. Even when the write was routed to a
    ''' characteristic's parent, the event still carries the characteristic.
    ''' </summary>
    Private Sub KeyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenuItemKey.CheckStateChanged
        If mInitialized AndAlso Not mTreeList.FocusedNode Is Nothing Then
            UpdateSelectedItemField("Key", contextMenuItemKey.Checked)
            RaiseEvent DataChanged(Me, mTreeList.GetDataRecordByNode(mTreeList.FocusedNode), "Key")
        End If
    End Sub

    Private Sub SelectExtractionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenuItemSelectExtraction.CheckStateChanged
        If mInitialized AndAlso Not mTreeList.FocusedNode Is Nothing Then
            UpdateSelectedItemField("Selected", contextMenuItemSelectExtraction.Checked)
            RaiseEvent DataChanged(Me, mTreeList.GetDataRecordByNode(mTreeList.FocusedNode), "Selected")
        End If
    End Sub

    ''' <summary>
    ''' The context menu is hidden before the update, so the refresh does not run under the open
    ''' menu. The method and AQL combo handlers below follow the same order: hide, write the field,
    ''' raise DataChanged.
    ''' </summary>
    Private Sub ClassificationToolStripComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles classificationsToolStripComboBox.SelectedIndexChanged
        If mInitialized AndAlso Not mTreeList.FocusedNode Is Nothing Then
            TreeListMenuStrip.Hide()
            UpdateSelectedItemField("Classification", classificationsToolStripComboBox.SelectedItem)
            RaiseEvent DataChanged(Me, mTreeList.GetDataRecordByNode(mTreeList.FocusedNode), "Classification")
        End If
    End Sub

    Private Sub MethodsToolStripComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles methodsToolStripComboBox.SelectedIndexChanged
        If mInitialized AndAlso Not mTreeList.FocusedNode Is Nothing Then
            TreeListMenuStrip.Hide()
            UpdateSelectedItemField("InspectionMethod", methodsToolStripComboBox.SelectedItem)
            RaiseEvent DataChanged(Me, mTreeList.GetDataRecordByNode(mTreeList.FocusedNode), "InspectionMethod")
        End If
    End Sub

    Private Sub AQLToolStripComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles aqlToolStripComboBox.SelectedIndexChanged
        If mInitialized AndAlso Not mTreeList.FocusedNode Is Nothing Then
            TreeListMenuStrip.Hide()
            UpdateSelectedItemField("AQL", aqlToolStripComboBox.SelectedItem)
            RaiseEvent DataChanged(Me, mTreeList.GetDataRecordByNode(mTreeList.FocusedNode), "AQL")
        End If
    End Sub

    Private Sub AcceptToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenuItemAccept.Click
        If mInitialized AndAlso Not mTreeList.FocusedNode Is Nothing Then
            ' The Accept item sets the focused record to ExtCADObjectState.Unknown. The event is
            ' raised with the focused record after the update.
            UpdateSelectedItemState(ExtCADObjectState.Unknown)
            RaiseEvent DataChanged(Me, mTreeList.GetDataRecordByNode(mTreeList.FocusedNode), "STATE")
        End If
    End Sub

    Private Sub AcceptAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenuItemAcceptAll.Click
        ' A focused node is still required, although the state change goes to the whole data
        ' source. DataChanged carries the DataSource instead of a single record.
        If mInitialized AndAlso Not mTreeList.FocusedNode Is Nothing Then
            UpdateAllItemStates(ExtCADObjectState.Unknown)
            RaiseEvent DataChanged(Me, mTreeList.DataSource, "STATE")
        End If
    End Sub

    ''' <summary>
    ''' Filters each key typed in the quantity editor through PositiveIntegerValidator, which can
    ''' replace the typed character.
    ''' </summary>
    Private Sub QtyRowKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textEditQty.KeyPress
        e.KeyChar = PositiveIntegerValidator(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Digits 1 to 9, Backspace and Tab pass through unchanged; anything else becomes character
    ''' code 0. Keys.D0 equals the code of '0' (48), so a typed zero also becomes code 0. For
    ''' example, '5' stays '5' and 'a' becomes code 0.
    ''' </summary>
    Private Function PositiveIntegerValidator(ByVal keyChar As Char) As Char
        Dim value As Integer = AscW(keyChar)

        If Not Char.IsDigit(keyChar) _
        AndAlso value <> Keys.Back _
        AndAlso value <> Keys.Tab Then
            value = 0
        Else
            If value = Keys.D0 Then value = 0
        End If

        Return ChrW(value)
    End Function
#End Region

#Region " Drag & Drop Events "

    ''' <summary>
    ''' Decides whether the focused node may be dragged. Documents and sheets are never draggable. A
    ''' characteristic is draggable only when its parent annotation has more than one child group
    ''' and each group holds one item. Any other node needs at least one sibling. Cases not listed
    ''' leave CanDrag as it came in.
    ''' </summary>
    Private Sub TreeList_DragObjectStart(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.BeforeDragNodeEventArgs) Handles mTreeList.BeforeDragNode
        Try
            Dim thisNode As DevExpress.XtraTreeList.Nodes.TreeListNode = mTreeList.FocusedNode
            If Not thisNode Is Nothing Then
                Dim element As ExtCADObject = CType(mTreeList.GetDataRecordByNode(thisNode), ExtCADObject)
                If (TypeOf element Is ExtCADDocument) OrElse (TypeOf element Is ExtSheet) Then
                    e.CanDrag = False
                ElseIf (TypeOf element Is ExtDrariViaCharacteristic) Then

                    Dim parentAnno As ExtCADAnnotation = TryCast(element.Parent, ExtCADAnnotation)
                    If Not (parentAnno Is Nothing) Then
                        Dim groups As List(Of ArrayList) = parentAnno.GetGroupedChildren
                        If Not (groups Is Nothing) Then
                            ' For example, groups [[a],[b],[c]] allow the drag, [[a,b],[c]] block
                            ' it, and a single group [[a]] blocks it too.
                            If groups.Count > 1 Then
                                Dim childGroup As ArrayList
                                For Each childGroup In groups
                                    If childGroup.Count > 1 Then
                                        e.CanDrag = False
                                        Exit For
                                    End If
                                Next childGroup
                            Else
                                e.CanDrag = False
                            End If
                        End If
                    End If
                Else
                    ' A parent with at most one child leaves nothing to reorder against, so the
                    ' drag is refused. A node with no parent keeps its default.
                    Dim parent As ExtCADObject = element.Parent
                    If Not parent Is Nothing AndAlso parent.Children.Count <= 1 Then
                        e.CanDrag = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal, AppStrings.msgError)
        End Try
    End Sub

    Private Sub treeList1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles mTreeList.DragOver
        ' Get the drag node.
        Dim dragNode As DevExpress.XtraTreeList.Nodes.TreeListNode = TryCast(e.Data.GetData(GetType(DevExpress.XtraTreeList.Nodes.TreeListNode)), DevExpress.XtraTreeList.Nodes.TreeListNode)
        ' The drag node comes from the drag data and the drop target from the current mouse
        ' position; GetDragDropEffect decides between Move and None.
        e.Effect = GetDragDropEffect(TryCast(sender, DevExpress.XtraTreeList.TreeList), dragNode)
    End Sub

    ''' <summary>
    ''' Moves the dragged node to the drop node's index, writes the new tree order back, refreshes
    ''' and expands the tree, and selects the drop node. mInitialized stays False throughout, so the
    ''' focus changes this causes raise no ItemSelected. A missing drag or drop node throws and
    ''' shows the error box.
    ''' </summary>
    Private Sub treeList1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles mTreeList.DragDrop
        Try
            Dim tl As DevExpress.XtraTreeList.TreeList = TryCast(sender, DevExpress.XtraTreeList.TreeList)
            Dim targetPoint As System.Drawing.Point = tl.PointToClient(New System.Drawing.Point(e.X, e.Y))
            mInitialized = False
            ' Get the drag node.
            Dim dragNode As DevExpress.XtraTreeList.Nodes.TreeListNode = TryCast(e.Data.GetData(GetType(DevExpress.XtraTreeList.Nodes.TreeListNode)), DevExpress.XtraTreeList.Nodes.TreeListNode)
            ' Get the drop node.
            Dim dropNode As DevExpress.XtraTreeList.Nodes.TreeListNode = tl.CalcHitInfo(targetPoint).Node
            ' Both Ids are read before the move. dragId holds the dragged node's Id and targetId
            ' the drop node's Id, and ItemMoved passes them in that order.
            Dim dragId As Integer = dragNode.Id
            Dim targetId As Integer = dropNode.Id

            ' SetNodeIndex only reorders the visual nodes. UpdateSourceToCurrentTreeListOrder then
            ' receives the top-level node collection so the data follows the new order.
            tl.SetNodeIndex(dragNode, tl.GetNodeIndex(dropNode))

            UpdateSourceToCurrentTreeListOrder(mTreeList.Nodes)
            UpdateDataControls()
            mTreeList.ExpandAll()
            SelectItem(dropNode.Id)
            ' The effect is reset to None, which keeps the tree list from applying its own move
            ' after this handler.
            e.Effect = DragDropEffects.None

            RaiseEvent ItemMoved(Me, dragId, targetId)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal, AppStrings.msgError)
        Finally
            mInitialized = True
        End Try
    End Sub

    ''' <summary>
    ''' Picks the drag image from the same rule as DragOver, using the focused node as the dragged
    ''' node: -1 shows no image when no move is allowed, and 1 otherwise.
    ''' </summary>
    Private Sub treeList1_CalcNodeDragImageIndex(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.CalcNodeDragImageIndexEventArgs) Handles mTreeList.CalcNodeDragImageIndex
        Dim tl As DevExpress.XtraTreeList.TreeList = TryCast(sender, DevExpress.XtraTreeList.TreeList)
        If GetDragDropEffect(tl, tl.FocusedNode) = DragDropEffects.None Then
            e.ImageIndex = -1
        Else
            e.ImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Allows Move only between two different nodes that share the same ParentNode, so items can be
    ''' reordered among siblings but never moved to another level. Two top-level nodes both have
    ''' Nothing as parent, so they count as siblings.
    ''' </summary>
    Private Function GetDragDropEffect(ByVal tl As DevExpress.XtraTreeList.TreeList, ByVal dragNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As System.Windows.Forms.DragDropEffects
        ' Get the drop node.
        Dim targetPoint As System.Drawing.Point = tl.PointToClient(Control.MousePosition)
        Dim dropNode As DevExpress.XtraTreeList.Nodes.TreeListNode = tl.CalcHitInfo(targetPoint).Node

        If ((Not dragNode Is Nothing) AndAlso (Not dropNode Is Nothing)) AndAlso (dragNode IsNot dropNode) AndAlso (dragNode.ParentNode Is dropNode.ParentNode) Then
            Return DragDropEffects.Move
        End If

        Return DragDropEffects.None
    End Function

#End Region

#Region "Context Menu Actions"
    ''' <summary>
    ''' Opens the note split dialog for the focused annotation. With more than one child it passes
    ''' the whole child list; otherwise it passes the first child as an ExtNote. The split criteria
    ''' come from mNoteSplitCriteria.
    ''' </summary>
    Private Sub NoteSplitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenuItemNoteSplit.Click
        Dim theAnnotation As ExtCADAnnotation = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
        Dim noteSplit As ExtNoteExplosionForm

        If theAnnotation.Children.Count > 1 Then
            noteSplit = New ExtNoteExplosionForm(theAnnotation.Children, mNoteSplitCriteria)
        Else
            noteSplit = New ExtNoteExplosionForm(CType(theAnnotation.Children(0), ExtNote), mNoteSplitCriteria)
        End If

        ' Sub-items are created only when the dialog returns OK with at least one note, and
        ' TreeNodesChanged is raised only in that case. The form is disposed whatever the dialog
        ' result.
        If noteSplit.ShowDialog() = DialogResult.OK Then
            Dim theNotes As ArrayList = noteSplit.Notes
            If Not theNotes Is Nothing AndAlso theNotes.Count > 0 Then
                CreateSubItems(theAnnotation, theNotes)
                RaiseEvent TreeNodesChanged(Me, mTreeList.FocusedNode.Id)
            End If
        End If
        noteSplit.Dispose()
    End Sub

    ''' <summary>
    ''' Splits one occurrence off the focused characteristic through CopySubItem. Nothing happens
    ''' unless AttributeOccurrences is above 1. A focused record that is not a characteristic fails
    ''' the cast and shows the error box.
    ''' </summary>
    Private Sub QtySplitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenuItemQtySplit.Click
        Try
            Dim thisNode As DevExpress.XtraTreeList.Nodes.TreeListNode = mTreeList.FocusedNode
            If Not thisNode Is Nothing Then
                Dim thisCharacteristic As ExtDrariViaCharacteristic = CType(mTreeList.GetDataRecordByNode(thisNode), ExtDrariViaCharacteristic)
                If thisCharacteristic.AttributeOccurrences > 1 Then
                    CopySubItem(thisCharacteristic)
                    RaiseEvent TreeNodesChanged(Me, thisNode.Id)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal, AppStrings.msgError)
        End Try
    End Sub

    ''' <summary>
    ''' Merges the focused annotation's children only when it has more than one, then raises
    ''' TreeNodesChanged with the node Id read before the tree was reloaded.
    ''' </summary>
    Private Sub QtyMergeMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenuItemQtyMerge.Click
        Try
            Dim thisNode As DevExpress.XtraTreeList.Nodes.TreeListNode = mTreeList.FocusedNode
            If Not thisNode Is Nothing Then
                Dim thisAnnotation As ExtCADAnnotation = mTreeList.GetDataRecordByNode(thisNode)
                If thisAnnotation.Children.Count > 1 Then
                    MergeSubItems(thisAnnotation)
                    RaiseEvent TreeNodesChanged(Me, thisNode.Id)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal, AppStrings.msgError)
        End Try
    End Sub

#End Region

End Class
