' Event handlers for a user control that pairs a characteristic tree list with a vertical property
' grid showing the tree's focused record. Grid edits are routed by which row changed. Each branch
' applies the new value to the focused object or its parent annotation, then raises events such as
' DataChanged, ItemAdded or ItemDeleted to the host. Tree handlers pick node images by annotation
' type, paint the focused node, colour cells by object state and open a context menu on right
' click. The load handler fills the classification lists and menu, sets captions and configures
' the tree before setting mInitialized. The grid handlers check mInitialized and ignore edits
' until load has finished and while the context menu is being prepared.
Imports System.IO
Imports System.Math
Imports DevExpress.Utils
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Reflection

Partial Public Class RalriLor
    Inherits System.Windows.Forms.UserControl

    '******************************************************************************************************
    ' Property Grid
    '*******************************************************************************************************
#Region "Property Grid"

    '**********************************************************************************************
    ' Property Grid in response to changes made to PropGrid row
    '***********************************************************************************************
    Private Sub PropGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.CellValueChangedEventArgs) Handles mPropGrid.CellValueChanged

        ' Any exception from the update or from an event handler is shown in a message box rather
        ' than escaping the grid's event.
        Try
            ' mInitialized is False until the Load handler finishes and while a right-click menu
            ' is set up, so value changes raised at those times are ignored.
            If mInitialized Then
                ' Rows are matched by identity against the grid's row fields, so only one branch
                ' runs for a given change.
                If e.Row.Equals(rowSelected) Then
                    Dim record As ExtCADObject
                    ' The grid always shows the focused node's record, so that record is the one
                    ' being edited.
                    record = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                    UpdateCADObject(record, "Selected", e.Value)

                    ' Other controls are refreshed before any of the events below are raised.
                    UpdateDataControls()

                    ' when a characteristic is designated as not selected to be exported
                    ' we remove the information associated with the characteristic
                    ' making possible to again add the characteristic would it be desired
                    If TypeOf record Is ExtDrariViaCharacteristic Then
                        ' From here on record is the parent annotation, so both the add/delete
                        ' choice and the DataChanged below use the parent's state rather than the
                        ' characteristic's.
                        record = record.Parent
                        If record.State = ExtCADObjectState.NotSelected Then
                            RaiseEvent ItemDeleted(Me, record)
                        Else
                            RaiseEvent ItemAdded(Me, record)
                        End If
                    End If
                    ' For records that are not characteristics, the event reports the focused
                    ' object itself.
                    RaiseEvent DataChanged(Me, record, "Selected")

                ElseIf e.Row.Equals(rowValue) OrElse e.Row.Equals(rowMinusTol) OrElse e.Row.Equals(rowPlusTol) Then
                    Dim ixCharSelected As ExtDrariViaCharacteristic
                    ' TryCast yields Nothing for annotations and other records, so value and
                    ' tolerance edits on them raise no event and do not refresh the tree.
                    ixCharSelected = TryCast(mTreeList.GetDataRecordByNode(mTreeList.FocusedNode), ExtDrariViaCharacteristic)

                    If Not ixCharSelected Is Nothing Then
                        ' raise data changed event
                        RaiseEvent DataChanged(Me, ixCharSelected, e.Row.Properties.FieldName)

                        ' we hide the tree list to get rid of any information that is not displayed correctly
                        mTreeList.Visible = False
                        mTreeList.RefreshDataSource()
                        mTreeList.Visible = True
                    End If

                ElseIf e.Row.Equals(rowKey) Then
                    Dim cadAnnotation As ExtCADObject
                    ' Key is only handled when a characteristic is focused; the value is applied
                    ' to its parent annotation, and an annotation focused directly is left
                    ' unchanged.
                    cadAnnotation = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                    If TypeOf cadAnnotation Is ExtDrariViaCharacteristic Then
                        cadAnnotation = cadAnnotation.Parent
                        ProcessCADAnnotation(cadAnnotation, "Key", e.Value)
                        RaiseEvent DataChanged(Me, cadAnnotation, "Key")
                    End If

                ElseIf e.Row.Equals(rowReference) Then
                    Dim cadAnnotation As ExtCADObject
                    ' Reference follows the same rule as Key: it is applied to and reported for
                    ' the parent of a focused characteristic.
                    cadAnnotation = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                    If TypeOf cadAnnotation Is ExtDrariViaCharacteristic Then
                        cadAnnotation = cadAnnotation.Parent
                        ProcessCADAnnotation(cadAnnotation, "Reference", e.Value)
                        RaiseEvent DataChanged(Me, cadAnnotation, "Reference")
                    End If

                ElseIf e.Row.Equals(rowQty) Then
                    Dim cadAnnotation As ExtCADObject
                    ' Quantity gets no processing here; the parent annotation is only reported
                    ' with the field name "Quantity".
                    cadAnnotation = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                    If TypeOf cadAnnotation Is ExtDrariViaCharacteristic Then
                        cadAnnotation = cadAnnotation.Parent
                        RaiseEvent DataChanged(Me, cadAnnotation, "Quantity")
                    End If

                ElseIf e.Row.Equals(rowMethod) Then
                    ' A method typed into the grid is added to the combo list only when it is not
                    ' already there, and only then is InspectionMethodsChanged raised; picking an
                    ' existing method raises nothing.
                    If cboMethods.Items.IndexOf(e.Value) < 0 Then
                        cboMethods.Items.Add(e.Value)
                        RaiseEvent InspectionMethodsChanged(Me)
                    End If

                ElseIf e.Row.Equals(rowProcess) Then
                    ' Same rule as for methods: only a process not yet in the list is added and
                    ' announced with ProcessesChanged.
                    If cboProcesses.Items.IndexOf(e.Value) < 0 Then
                        cboProcesses.Items.Add(e.Value)
                        RaiseEvent ProcessesChanged(Me)
                    End If

                End If
            End If
        Catch ex As Exception
            ' Errors are shown with the application's error caption, and the edit is not undone.
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppStrings.msgError)
        End Try
    End Sub

    '***************************************************************************************************
    ' Handles changes in property grid before they are committed to the data
    '*****************************************************************************************************
    Private Sub PropGrid_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.CellValueChangedEventArgs) Handles mPropGrid.CellValueChanging

        ' AQL is handled on the changing event, which fires as the editor value changes, so the
        ' value is processed before the grid commits it.
        Try
            If mInitialized Then
                If e.Row.Equals(rowAQL) Then
                    Dim record As ExtCADObject
                    record = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                    ' Annotations and characteristics go to different processors; any other record
                    ' type is not processed, but DataChanged is still raised for it.
                    If TypeOf record Is ExtCADAnnotation Then
                        ProcessCADAnnotation(record, "AQL", e.Value)
                    ElseIf TypeOf record Is ExtDrariViaCharacteristic Then
                        ProcessIXCharacteristic(record, "AQL", e.Value)
                    End If
                    RaiseEvent DataChanged(Me, record, e.Row.Properties.FieldName)
                    ' Repaints the grid after the record has been processed.
                    mPropGrid.Refresh()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppStrings.msgError)
        End Try
    End Sub

#End Region

    '******************************************************************************************************
    Private Sub UpdateSourceToCurrentTreeListOrder(ByRef nodes As TreeListNodes)
        ' Writes the tree's on-screen order back into the data objects, e.g. after nodes are
        ' dragged. For each node at position i, its object is taken out of its parent's Children
        ' and put back at index i, then the node's own child nodes get the same treatment, except
        ' an annotation's characteristics, which go back into its groups (see below). Root
        ' objects with no parent are not moved, but their child nodes still are.
        If nodes IsNot Nothing AndAlso nodes.Count > 0 Then
            ' Walking from last to first makes remove-then-insert settle the order. E.g. children
            ' [A,B,C] with tree order [C,A,B]: i=2 moves B to the end giving [A,C,B], i=1 gives
            ' [C,A,B], and i=0 keeps [C,A,B].
            For i = nodes.Count - 1 To 0 Step -1
                Dim node As TreeListNode = nodes(i)
                Dim cadObj As ExtCADObject = mTreeList.GetDataRecordByNode(node)
                Dim parent As ExtCADObject = cadObj.Parent
                Dim index As Integer
                If parent IsNot Nothing Then
                    ' RemoveChild gives -1 when the object is not among the parent's children, and
                    ' then it is not re-inserted.
                    index = parent.RemoveChild(cadObj)
                    If index <> -1 Then
                        ' now we insert the item in the same location
                        If i < parent.Children.Count Then
                            parent.InsertChild(cadObj, i)
                        Else
                            parent.AddChild(cadObj)
                        End If
                    End If
                End If
                ' For an annotation with grouped children, the child nodes are renumbered below
                ' instead of being reordered by the recursive call.
                Dim annotation As ExtCADAnnotation = TryCast(cadObj, ExtCADAnnotation)
                If annotation IsNot Nothing AndAlso annotation.GetGroupedChildren.Count > 0 Then
                    ' An annotation's characteristics are filed back by group, not by position:
                    ' neighbouring nodes of one group stay one group, and the groups follow the
                    ' tree's order.
                    Dim ordered As New ArrayList
                    ' Starting at -1 makes the first group 0. E.g. SubGroups 3,3,1,3 in tree order
                    ' become 0,0,1,2, because the last 3 is separated from the first two.
                    Dim groupNumber As Integer = -1
                    Dim lastGroup As Integer = -1
                    For Each childNode As TreeListNode In node.Nodes
                        ' Each child node of such an annotation is taken to hold a characteristic.
                        Dim characteristic As ExtDrariViaCharacteristic = mTreeList.GetDataRecordByNode(childNode)
                        If characteristic.SubGroup <> lastGroup Then groupNumber += 1
                        lastGroup = characteristic.SubGroup
                        characteristic.SubGroup = groupNumber
                        ordered.Add(characteristic)
                    Next
                    ' The annotation gets a new list built in tree order, replacing its previous
                    ' characteristic list.
                    annotation.DrariViaCharacteristics = ordered
                Else
                    ' Nodes of any other kind have their child nodes reordered the same way, at
                    ' every depth.
                    UpdateSourceToCurrentTreeListOrder(node.Nodes)
                End If
            Next
        End If
    End Sub

    '******************************************************************************************************
    ' Handles the display for the GTOL's
    '******************************************************************************************************
    Private Sub PropGrid_CustomDrawRowValueCell(sender As Object, e As DevExpress.XtraVerticalGrid.Events.CustomDrawRowValueCellEventArgs) Handles mPropGrid.CustomDrawRowValueCell
        ' Drawing errors are swallowed, so the cell keeps its default font.
        Try
            ' Only the Value row gets a special font, chosen from the focused record. A GTOL
            ' object or GTOL-type annotation uses the framed font; GTOL_MACAD annotations fall to
            ' the Else branch and use the unframed one.
            If e.Row.Equals(rowValue) Then
                Dim obj As Object = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                If TypeOf obj Is ExtGTOL Then
                    e.Appearance.Font = mGdtFramesFont
                ElseIf TypeOf obj Is ExtDrariViaCharacteristic Then
                    e.Appearance.Font = mGdtNoFramesFont
                ElseIf TypeOf obj Is ExtCADAnnotation Then
                    If CType(obj, ExtCADAnnotation).Type = ExtAttributeType_e.GTOL Then
                        e.Appearance.Font = mGdtFramesFont
                    Else
                        e.Appearance.Font = mGdtNoFramesFont
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    '******************************************************************************************************
    ' Handles the selection of nodes
    '******************************************************************************************************
    Private Sub TreeList_GetSelectImage(sender As Object, e As GetSelectImageEventArgs) Handles mTreeList.GetSelectImage

        Try
            If e.Node IsNot Nothing Then

                ' Defaults to no image, so non-annotations and annotation types not listed below
                ' show none.
                e.NodeImageIndex = -1
                Dim record As Object = mTreeList.GetDataRecordByNode(e.Node)
                If record IsNot Nothing Then
                    If TypeOf record Is ExtCADAnnotation Then
                        Dim annotation As ExtCADAnnotation = record
                        ' These indexes point into TreeNodeImageList, which SetTreeList assigns as
                        ' the select image list.
                        Select Case annotation.Type
                            Case ExtAttributeType_e.Dimension
                                e.NodeImageIndex = 0
                            Case ExtAttributeType_e.GTOL, ExtAttributeType_e.GTOL_MACAD
                                e.NodeImageIndex = 1
                            Case ExtAttributeType_e.Note, ExtAttributeType_e.MNote, ExtAttributeType_e.MLeader
                                e.NodeImageIndex = 2
                            Case ExtAttributeType_e.HoleCallout
                                e.NodeImageIndex = 3
                            Case ExtAttributeType_e.WeldSymbol
                                e.NodeImageIndex = 4
                            Case ExtAttributeType_e.SurfaceFinishSymbol
                                e.NodeImageIndex = 5
                        End Select
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppStrings.msgError)
        End Try
    End Sub

    '******************************************************************************************************
    ' Draws the focused treelist node highlighted
    '******************************************************************************************************
    Private Sub TreeList_NodeCellDraw(sender As Object, e As CustomDrawNodeCellEventArgs) Handles mTreeList.CustomDrawNodeCell

        ' Only the focused node is custom painted; every other cell falls through to the default
        ' drawing.
        Try
            If e.Node IsNot Nothing Then

                Dim record As Object = mTreeList.GetDataRecordByNode(e.Node)
                Dim treeList As ExtTreeList = TryCast(sender, ExtTreeList)
                If treeList.FocusedNode IsNot Nothing Then
                    ' Nodes are compared by Id, so the match holds regardless of which node object
                    ' the event carries.
                    If e.Node.Id = treeList.FocusedNode.Id Then
                        ' A dark blue fill and white text mimic a highlight. The appearance's font
                        ' and string format keep the text laid out as it would be by default.
                        Dim brushBackground As System.Drawing.Brush = New SolidBrush(Color.DarkBlue)
                        Dim brushForeground As System.Drawing.Brush = New SolidBrush(Color.White)
                        e.Graphics.FillRectangle(brushBackground, e.Bounds)
                        Dim x As New System.Drawing.RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                        e.Graphics.DrawString(e.CellText, e.Appearance.Font, brushForeground, x, e.Appearance.GetStringFormat)
                        brushBackground.Dispose()
                        brushForeground.Dispose()
                        ' Handled stops the tree from drawing over the custom painting.
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppStrings.msgError)
        End Try
    End Sub

    '******************************************************************************************************
    ' Sets the font and the colors of the treelist cells
    '******************************************************************************************************
    Private Sub TreeList_NodeCellStyle(sender As Object, e As GetCustomNodeCellStyleEventArgs) Handles mTreeList.NodeCellStyle

        ' This handler has no error trap. A node without a record keeps the default style.
        Dim record As Object = mTreeList.GetDataRecordByNode(e.Node)
        If Not record Is Nothing Then
            Dim recordType As Type
            ' Fonts change only in the ValueString column. Unlike the grid, annotations here
            ' always get the unframed font, even GTOL ones.
            If e.Column.Name = "ValueString" Then
                recordType = record.GetType()
                If TypeOf record Is ExtGTOL Then
                    e.Appearance.Font = mGdtFramesFont
                ElseIf TypeOf record Is ExtDrariViaCharacteristic Then
                    e.Appearance.Font = mGdtNoFramesFont
                ElseIf TypeOf record Is ExtCADAnnotation Then
                    e.Appearance.Font = mGdtNoFramesFont
                End If
            End If

            ' State is read late-bound and tested in order, so the first match wins. Missing,
            ' Updated and NewlyDetected set a background colour, NotSelected greys the text, and
            ' other states keep the default style.
            Dim stateO As Object = record.State
            If stateO = ExtCADObjectState.Missing Then
                e.Appearance.BackColor = Color.Pink
            ElseIf stateO = ExtCADObjectState.NotSelected Then
                e.Appearance.ForeColor = Color.Gray
            ElseIf stateO = ExtCADObjectState.Updated Then
                e.Appearance.BackColor = Color.LightBlue
            ElseIf stateO = ExtCADObjectState.NewlyDetected Then
                e.Appearance.BackColor = Color.LightGreen
            End If
        End If
    End Sub

    '*****************************************************************************************************
    ' Handle the button to provide the help
    '******************************************************************************************************
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        RaiseEvent ShowHelp()
    End Sub

    '******************************************************************************************************
    ' Triggers the balloon document
    '******************************************************************************************************
    Private Sub btnBalloonDocument_Click(sender As Object, e As EventArgs) Handles btnBalloonDocument.Click
        ' The host receives this control and False with the balloon request.
        RaiseEvent BalloonDocument(Me, False)
    End Sub

    '*****************************************************************************************************
    ' Treelist mouse click 
    '*****************************************************************************************************
    Private Sub treeList_MouseClick(sender As Object, e As MouseEventArgs) Handles mTreeList.MouseClick
        Try
            ' Only right clicks open the menu. The Finally block still resets mInitialized after
            ' any click.
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                Dim hitInfo As TreeListHitInfo = mTreeList.CalcHitInfo(e.Location)
                If hitInfo IsNot Nothing Then
                    If hitInfo.Node IsNot Nothing Then
                        ' Focus moves to the clicked node first, so the grid and the menu both
                        ' refer to the node under the mouse.
                        mTreeList.FocusedNode = hitInfo.Node
                        If mTreeList.FocusedNode IsNot Nothing Then
                            ' Grid change handlers return early while the menu items are enabled
                            ' for the record. Finally sets the flag back even if this fails.
                            mInitialized = False
                            Dim record As Object = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                            If TypeOf record Is ExtCADObject Then
                                SetContextMenuItemsStatus(TreeListMenuStrip, record)
                                ' The menu opens at the click point, in the tree's own
                                ' coordinates.
                                TreeListMenuStrip.Show(mTreeList, New Point(e.X, e.Y))
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppStrings.msgError)
        Finally
            mInitialized = True
        End Try
    End Sub

    '******************************************************************************************************
    ' Load form. Initialize objects
    '******************************************************************************************************
    Private Sub RalriLor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Property Grid initial settings
        mPropGrid.Visible = False

        'Fill in the pop up menu for assignment of classifications in the TreeList
        Dim valClass As Array = [Enum].GetValues(GetType(ExtAttributeClassification_e))
        ' The same enum values, in the order GetValues returns them, fill both the classification
        ' combo and the context menu's combo box.
        cboClassifications.Items.AddRange(valClass)

        For Each val As ExtAttributeClassification_e In valClass
            classificationsToolStripMenuItem.ComboBox.Items.Add(val)
        Next

        ' The menu items are appended here. Resource strings and tree settings come next, and
        ' mInitialized is set last so grid handlers stay idle until setup is done.
        TreeListMenuStrip.Items.Add(classificationsToolStripMenuItem)
        TreeListMenuStrip.Items.Add(methodsToolStripMenuItem)
        TreeListMenuStrip.Items.Add(aqlToolStripMenuItem)

        ' Resource file strings
        SetResourceStrings()

        ' Tree List initial settings
        SetTreeList()


        ' Indicate form is initialized
        mInitialized = True

    End Sub

    '*****************************************************************************************************
    ' Set resource file strings
    '*****************************************************************************************************
    Private Sub SetResourceStrings()
        ' Grid row captions
        rowSelected.Properties.Caption = AppStrings.txtSelectedShort
        ' Every caption comes from the AppStrings resources, so the grid follows the resource
        ' file's language.
        rowCharNumber.Properties.Caption = AppStrings.txtCharNo
        rowValue.Properties.Caption = AppStrings.txtValue
        rowUnits.Properties.Caption = AppStrings.txtUnits
        rowMinusTol.Properties.Caption = AppStrings.txtMinusTol
        rowPlusTol.Properties.Caption = AppStrings.txtPlusTol
        rowLowerLimit.Properties.Caption = AppStrings.txtLowerLimit
        rowUpperLimit.Properties.Caption = AppStrings.txtUpperLimit
        rowClassification.Properties.Caption = AppStrings.txtClassification
        rowProcess.Properties.Caption = AppStrings.txtProcess
        rowComment.Properties.Caption = AppStrings.txtComments
        rowKey.Properties.Caption = AppStrings.txtKey
        rowSubType.Properties.Caption = AppStrings.txtSubType
        rowSheet.Properties.Caption = AppStrings.txtSheet
        rowView.Properties.Caption = AppStrings.txtView
        rowConfiguration.Properties.Caption = AppStrings.txtConfiguration
        rowReference.Properties.Caption = AppStrings.txtReference
        rowAQL.Properties.Caption = AppStrings.txtAQL
        rowAccept.Properties.Caption = AppStrings.txtAcceptShort
        rowReject.Properties.Caption = AppStrings.txtReject
        rowQty.Properties.Caption = AppStrings.txtQuantity
        rowSampleSize.Properties.Caption = AppStrings.txtSampleSize
        rowMethod.Properties.Caption = AppStrings.txtMethod

        ' Tool tips
        btnCreateNewProject.ToolTipText = AppStrings.toolTipCreateOrModifyProject
        ' Toolbar tool tips are also taken from the resource strings.
        btnSaveProject.ToolTipText = AppStrings.toolTipSaveProject
        btnRedoExtract.ToolTipText = AppStrings.tooltipExtractAgain
        btnBalloonDocument.ToolTipText = AppStrings.toolTipBalloonDocument
        btnExportToExcel.ToolTipText = AppStrings.toolTipExportExcel
        btnExportToNetInspect.ToolTipText = AppStrings.toolTipExportNetInspect
        btnExpand.ToolTipText = AppStrings.toolTipExpand
        btnCollapse.ToolTipText = AppStrings.toolTipCollapse
        btnHelp.ToolTipText = AppStrings.toolTipHelp

        ' Panel name
        TreeDockPanel.Text = AppStrings.txtCharacteristicTree
        PropertiesDockPanel.Text = AppStrings.txtProperties

        ' Tree list menu strip
        contextMenuItemSelectExtraction.Text = AppStrings.txtSelected
        ' The context menu texts reuse the same resource strings as the grid captions where they
        ' overlap, such as Key.
        contextMenuItemKey.Text = AppStrings.txtKey
        contextMenuItemAccept.Text = AppStrings.txtAccept
        contextMenuItemAcceptAll.Text = AppStrings.txtAcceptAll
        contextMenuItemMerge.Text = AppStrings.txtMerge
        contextMenuItemNoteSplit.Text = AppStrings.txtNoteSplit
        contextMenuItemQtySplit.Text = AppStrings.txtQtySplit

    End Sub

    '*****************************************************************************************************
    ' Set the characteristic tree list
    '*****************************************************************************************************
    Private Sub SetTreeList()

        ' Tree List initial settings
        mTreeList.BeginInit()

        ' These settings sit between BeginInit and EndInit, so the tree applies them together when
        ' initialisation ends.
        mTreeList.Dock = DockStyle.Fill
        mTreeList.Font = New System.Drawing.Font("Tahoma", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        mTreeList.LookAndFeel.UseDefaultLookAndFeel = False
        mTreeList.Appearance.SelectedRow.BorderColor = Color.Navy
        mTreeList.Appearance.SelectedRow.Options.UseBorderColor = True
        mTreeList.Appearance.FocusedRow.BorderColor = Color.Navy
        mTreeList.Appearance.FocusedRow.Options.UseBorderColor = True
        ' With no image field, node images come only from the GetSelectImage handler.
        mTreeList.ImageIndexFieldName = ""
        mTreeList.Location = New Point(0, 0)
        mTreeList.Name = "mTreeList"
        ' Users can drag nodes to reorder them in the tree.
        mTreeList.OptionsBehavior.DragNodes = True
        mTreeList.OptionsMenu.EnableColumnMenu = False
        mTreeList.OptionsMenu.EnableFooterMenu = False
        mTreeList.OptionsView.ShowIndicator = False
        mTreeList.OptionsView.ShowVertLines = False
        ' The indexes 0 to 5 set in GetSelectImage refer to this list.
        mTreeList.SelectImageList = TreeNodeImageList
        mTreeList.TabIndex = 0
        mTreeList.TreeLevelWidth = 12

        mTreeList.EndInit()

        ' The filled tree is added before the tool strip. WinForms lays out docked controls from
        ' the end of the collection, so a docked tool strip keeps its edge and the tree takes the
        ' remaining space.
        TreeDockPanel_Container.Controls.Clear()
        TreeDockPanel_Container.Controls.Add(mTreeList)
        TreeDockPanel_Container.Controls.Add(toolStripCharTree)
    End Sub
End Class
