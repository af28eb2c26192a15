' Keeps the characteristic tree of a drawing document and its context menu in step with user
' edits. A change arrives as a field name plus a value and is pushed down the document, sheet,
' view, annotation and characteristic levels by the Process methods. Each of them processes what
' lies below a node before passing the node itself to UpdateCADObject, which applies selection and
' state changes and raises ItemAdded or ItemDeleted. For the field "#", the value is a running
' balloon number passed ByRef through every level, so each annotation with a selected
' characteristic advances it for the next. SetContextMenuItemsStatus shows and fills menu items
' for the focused object, using ChildNodesState to summarise groups.
#Region " Imports "
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.DXErrorProvider.ErrorProviderBase
Imports DevExpress.XtraEditors.Controls
Imports DrariVia.AppStrings
Imports DevExpress.XtraVerticalGrid.Events
#End Region
Partial Public Class RalriLor
    Inherits System.Windows.Forms.UserControl

#Region " Controls "
#End Region

#Region " Fields "
#End Region

#Region " Events "
    ''' <summary>
    ''' Raised by UpdateDataControls with bypassPMPage set to True after balloon numbers are
    ''' regenerated.
    ''' </summary>
    Public Delegate Sub BalloonDocumentEventHandler(ByRef sender As RalriLor, ByVal bypassPMPage As Boolean)
    Public Delegate Sub CollapseAllEventEventHandler(ByRef sender As RalriLor)
    Public Delegate Sub DataChangedEventHandler(ByRef sender As RalriLor, ByRef characteristic As ExtCADObject, ByVal field As String)
    Public Delegate Sub ExpandAllEventEventHandler(ByRef sender As RalriLor)
    Public Delegate Sub ExportToExcelEventHandler(ByRef sender As RalriLor)
    Public Delegate Sub ExportToNetInspectEventHandler(ByRef sender As RalriLor)
    Public Delegate Sub ExtractEventHandler(ByRef sender As RalriLor)
    Public Delegate Sub InspectionMethodsChangedEventHandler(ByRef sender As RalriLor)
    ''' <summary>
    ''' ItemAdded and ItemDeleted are raised by UpdateCADObject whenever an object becomes selected,
    ''' becomes unselected, is accepted or is removed.
    ''' </summary>
    Public Delegate Sub ItemAddedEventHandler(ByRef sender As RalriLor, ByRef characteristic As ExtCADObject)
    Public Delegate Sub ItemDeletedEventHandler(ByRef sender As RalriLor, ByRef characteristic As ExtCADObject)
    Public Delegate Sub ItemMovedEventHandler(ByRef sender As RalriLor, ByVal dragNodeID As Integer, ByVal targetNodeId As Integer)
    Public Delegate Sub ItemSelectedEventHandler(ByRef sender As RalriLor, ByRef characteristic As ExtCADObject, ByVal nodeID As Integer)
    Public Delegate Sub ProcessesChangedEventHandler(ByRef sender As RalriLor)
    Public Delegate Sub ShowHelpEventHandler()
    Public Delegate Sub StartNewProjectEventHandler(ByRef sender As RalriLor)
    Public Delegate Sub TreeNodesChangedEventHandler(ByRef senser As RalriLor, ByVal activeNodeId As Integer)

#End Region

#Region " COM Enums "

    Public Enum FieldType
        StringFormat
        NumericFormat
    End Enum


#End Region

#Region " ToolStripItems  "

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Adjusts the context menu for the focused tree object. Outside the Nothing branch it only
    ''' ever makes items visible, so an item hidden earlier stays hidden unless a branch here shows
    ''' it, and an item shown earlier stays shown. For NewlyDetected or Missing objects only the
    ''' accept items are shown, and the method returns before any other item is touched.
    ''' </summary>
    Private Sub SetContextMenuItemsStatus(ByRef contextMenu As ContextMenuStrip, Optional ByRef focusedObject As ExtCADObject = Nothing)

        If Not contextMenu Is Nothing Then
            Dim items As ToolStripItemCollection = contextMenu.Items
            If Not items Is Nothing Then
                Dim item As ToolStripItem
                If focusedObject Is Nothing Then
                    For Each item In items
                        item.Visible = False
                    Next
                ElseIf focusedObject.State = ExtCADObjectState.NewlyDetected OrElse focusedObject.State = ExtCADObjectState.Missing Then
                    '' Add new items depending on the state of 
                    '' the object 
                    Me.contextMenuItemAccept.Visible = True
                    Me.contextMenuItemAcceptAll.Visible = True

                    If focusedObject.State = ExtCADObjectState.NewlyDetected Then
                        Me.contextMenuItemAccept.Text = txtAccept
                        Me.contextMenuItemAcceptAll.Text = txtAcceptAll
                    Else
                        Me.contextMenuItemAccept.Text = txtAccept
                        Me.contextMenuItemAcceptAll.Text = txtAcceptAll
                    End If
                    Return
                Else
                    If TypeOf focusedObject Is ExtCADAnnotation AndAlso DirectCast(focusedObject, ExtCADAnnotation).Type = ExtAttributeType_e.Note Then
                        Me.contextMenuItemNoteSplit.Visible = True
                        Me.contextMenuItemSpecialSeparator.Visible = True
                    End If

                    If TypeOf focusedObject Is ExtCADAnnotation AndAlso DirectCast(focusedObject, ExtCADAnnotation).Type <> ExtAttributeType_e.Note Then
                        '' check if the annotation has more than 1 available quantity to be merged.
                        Dim characteristicList As List(Of ArrayList) = DirectCast(focusedObject, ExtCADAnnotation).GetGroupedChildren
                        ' Merging is offered only when all children fall into one group holding
                        ' more than one characteristic, for example one group of three; two groups
                        ' of one each do not qualify.
                        If characteristicList.Count = 1 AndAlso characteristicList(0).Count > 1 Then
                            Me.contextMenuItemQtyMerge.Visible = True
                        End If
                    End If

                    ' A single characteristic shows its own Key, selection, classification, AQL
                    ' and inspection method; any other object shows the combined Key and selection
                    ' of its leaf characteristics, with blank combo boxes.
                    If TypeOf focusedObject Is ExtDrariViaCharacteristic Then
                        Dim IXCharacteristic As ExtDrariViaCharacteristic = DirectCast(focusedObject, ExtDrariViaCharacteristic)

                        SetToolStripMenuItemCheckState(contextMenuItemKey, IXCharacteristic.Key)
                        SetToolStripMenuItemCheckState(contextMenuItemSelectExtraction, IXCharacteristic.Selected)
                        SetToolStipMenuItemLabelComboItemSelected(classificationsToolStripMenuItem, IXCharacteristic.Classification)
                        SetToolStipMenuItemLabelComboItemSelected(aqlToolStripMenuItem, IXCharacteristic.AQL)
                        SetToolStipMenuItemLabelComboItemSelected(methodsToolStripMenuItem, IXCharacteristic.InspectionMethod)
                        If IXCharacteristic.AttributeOccurrences > 1 Then
                            '' validate if this menu item needs to be visible.
                            Me.contextMenuItemQtySplit.Visible = True
                        End If

                    Else
                        ' ChildNodesState yields True only when every leaf under the object is
                        ' checked, so a group with one unchecked leaf appears unchecked.
                        Me.SetToolStripMenuItemCheckState(contextMenuItemKey, ChildNodesState(focusedObject, "Key"))
                        Me.SetToolStripMenuItemCheckState(contextMenuItemSelectExtraction, ChildNodesState(focusedObject, "Selected"))
                        Me.SetToolStipMenuItemLabelComboItemSelected(aqlToolStripMenuItem, Nothing)
                        Me.SetToolStipMenuItemLabelComboItemSelected(classificationsToolStripMenuItem, Nothing)
                        Me.SetToolStipMenuItemLabelComboItemSelected(methodsToolStripMenuItem, Nothing)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the logical AND of the field over every leaf below cadObject, recursing through
    ''' children. Leaves that are not characteristics, and field names other than Key and Selected,
    ''' count as True. Example: leaves with Key True, True and False give False. The
    ''' non-short-circuit And still visits every subtree.
    ''' </summary>
    Private Function ChildNodesState(ByRef cadObject As ExtCADObject, ByVal field As String) As Boolean
        Dim returnValue As Boolean = True

        Dim children As ArrayList = cadObject.Children
        If Not children Is Nothing AndAlso children.Count > 0 Then
            For Each obj As ExtCADObject In children
                returnValue = returnValue And ChildNodesState(obj, field)
            Next
        Else
            If TypeOf cadObject Is ExtDrariViaCharacteristic Then
                Dim IXCharacteristic As ExtDrariViaCharacteristic = DirectCast(cadObject, ExtDrariViaCharacteristic)

                Select Case field
                    Case "Key"
                        '' Return if the current property is checked or not 
                        returnValue = IXCharacteristic.Key
                    Case "Selected"
                        '' Return if the current property is checked or not 
                        returnValue = IXCharacteristic.Selected
                End Select

            End If
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' Applies a field change to a whole document: each sheet or annotation directly under it is
    ''' processed depth-first, other child types are skipped, and the document itself goes to
    ''' UpdateCADObject last. newValue is ByRef, so a balloon number advanced inside one sheet
    ''' carries into the next.
    ''' </summary>
    Private Sub ProcessCADDocumentChildren(ByRef CADDocument As ExtCADDocument, ByVal fieldName As String, ByRef newValue As Object)

        If CADDocument Is Nothing Then Return
        Dim children As ArrayList = CADDocument.Children
        If Not children Is Nothing Then
            For Each obj As ExtCADObject In children
                If TypeOf obj Is ExtSheet Then
                    ProcessSheet(obj, fieldName, newValue)
                ElseIf TypeOf obj Is ExtCADAnnotation Then
                    ProcessCADAnnotation(obj, fieldName, newValue)
                End If
            Next
        End If
        UpdateCADObject(CADDocument, fieldName, newValue)

    End Sub

    ''' <summary>
    ''' Applies the node-level effect of a change. Only the Selected and STATE fields do anything
    ''' here; for any other field, such as #, this call changes nothing.
    ''' </summary>
    Private Sub UpdateCADObject(ByRef CADObject As ExtCADObject, ByVal fieldName As String, ByRef newValue As Object)

        If CADObject Is Nothing Then Return


        If fieldName.Equals("Selected") Then
            If Not CADObject.State.Equals(newValue) Then

                ' Selecting marks the object Selected, raises ItemAdded, and repeats on the parent
                ' chain so every ancestor becomes selected too; deselecting affects this object
                ' only and does not climb.
                If newValue.Equals(True) Then
                    CADObject.State = ExtCADObjectState.Selected
                    RaiseEvent ItemAdded(Me, CADObject)
                    UpdateCADObject(CADObject.Parent, fieldName, newValue)
                Else
                    CADObject.State = ExtCADObjectState.NotSelected
                    RaiseEvent ItemDeleted(Me, CADObject)
                End If

            End If

        ElseIf fieldName.Equals("STATE") Then

            '' Vaidate the state and the current state of the CADObject to process it. 

            Select Case CType(newValue, ExtCADObjectState)
                ' STATE with Unknown accepts both kinds of pending change: a newly detected object
                ' becomes Selected, and a missing one is detached from its parent, after which its
                ' children are not visited.
                Case ExtCADObjectState.Unknown
                    If CADObject.State = ExtCADObjectState.NewlyDetected Then
                        CADObject.State = ExtCADObjectState.Selected
                        RaiseEvent ItemAdded(Me, CADObject)
                    ElseIf CADObject.State = ExtCADObjectState.Missing Then
                        RemoveChildFromParent(CADObject)
                        RaiseEvent ItemDeleted(Me, CADObject)
                        Exit Sub
                    End If

                ' STATE with NewlyDetected or Missing accepts only that kind of change and leaves
                ' objects in the other state alone.
                Case ExtCADObjectState.NewlyDetected
                    If CADObject.State = ExtCADObjectState.NewlyDetected Then
                        CADObject.State = ExtCADObjectState.Selected
                        RaiseEvent ItemAdded(Me, CADObject)
                    End If

                Case ExtCADObjectState.Missing
                    If CADObject.State = ExtCADObjectState.Missing Then
                        RemoveChildFromParent(CADObject)
                        RaiseEvent ItemDeleted(Me, CADObject)
                        Exit Sub
                    End If
            End Select

            Dim children As ArrayList = CADObject.Children
            If Not children Is Nothing AndAlso children.Count > 0 Then
                ' Children are visited from the last index down, because an accepted Missing child
                ' removes itself from this same list; iterating backwards keeps the indices of the
                ' children not yet visited valid.
                For index As Integer = children.Count - 1 To 0 Step -1
                    UpdateCADObject(DirectCast(children(index), ExtCADObject), fieldName, newValue)
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Detaches an object from its parent's child list and clears its Parent link; an object
    ''' without a parent only has its link cleared.
    ''' </summary>
    Private Sub RemoveChildFromParent(ByRef CADObject As ExtCADObject)
        If Not CADObject Is Nothing Then

            If Not CADObject.Parent Is Nothing Then
                CADObject.Parent.RemoveChild(CADObject)
            End If

            CADObject.Parent = Nothing
        End If
    End Sub

    Public Sub UpdateTrafficLight(ByVal synced As Boolean)
    End Sub

    ''' <summary>
    ''' Renumbers every balloon in the document bound to the tree, starting from mStartNumber. The
    ''' start number is copied into a local, so the ByRef increments made while walking annotations
    ''' advance the copy and leave mStartNumber unchanged. Nothing happens when the data source is
    ''' not an ExtCADDocument.
    ''' </summary>
    Public Sub UpdateDataControls()

        Dim treeDataSource As Object = mTreeList.DataSource

        If TypeOf treeDataSource Is ExtCADDocument Then
            Dim startNumber As Integer
            startNumber = Me.mStartNumber
            ' The tree is hidden during renumbering and shown again only after RefreshDataSource
            ' has picked up the new numbers.
            mTreeList.Visible = False
            ProcessCADDocumentChildren(treeDataSource, "#", startNumber)
            mTreeList.RefreshDataSource()
            mTreeList.Visible = True
            mPropGrid.Refresh()
            RaiseEvent BalloonDocument(Me, True)
        End If
    End Sub

    ''' <summary>
    ''' Processes everything in the sheet's Views list, which may hold annotations placed directly
    ''' on the sheet as well as views, then updates the sheet itself.
    ''' </summary>
    Private Sub ProcessSheet(ByRef sheet As ExtSheet, ByVal fieldName As String, ByRef newValue As Object)
        If Not sheet Is Nothing Then

            Dim children As ArrayList = sheet.Views
            If Not children Is Nothing Then
                For Each obj As ExtCADObject In children
                    If TypeOf obj Is ExtCADAnnotation Then
                        ProcessCADAnnotation(obj, fieldName, newValue)
                    ElseIf TypeOf obj Is ExtView Then
                        ProcessView(obj, fieldName, newValue)
                    End If
                Next
            End If

            UpdateCADObject(sheet, fieldName, newValue)
        End If

    End Sub


    ''' <summary>
    ''' Every entry of CADAnnotations is cast to ExtCADAnnotation, so any other type in that list
    ''' raises InvalidCastException.
    ''' </summary>
    Private Sub ProcessView(ByRef view As ExtView, ByVal fieldName As String, ByRef newValue As Object)

        If Not view Is Nothing Then
            Dim children As ArrayList = view.CADAnnotations
            If Not children Is Nothing Then

                For Each obj As ExtCADAnnotation In children
                    ProcessCADAnnotation(obj, fieldName, newValue)
                Next

            End If

            UpdateCADObject(view, fieldName, newValue)
        End If

    End Sub

    ''' <summary>
    ''' For #, assigns balloon numbers to the annotation's characteristics from the running number
    ''' in newValue; for other fields, passes the value to every characteristic. Children are cast
    ''' to ExtDrariViaCharacteristic, so a child of any other type raises InvalidCastException.
    ''' </summary>
    Private Sub ProcessCADAnnotation(ByRef CADAnnotation As ExtCADAnnotation, ByVal fieldName As String, ByRef newValue As Object)
        Dim children As ArrayList
        If CADAnnotation Is Nothing Then Return
        children = CADAnnotation.Children


        If fieldName.Equals("#") Then
            Dim groupedChildren As List(Of ArrayList) = CADAnnotation.GetGroupedChildren
            Dim selectedCount As Integer = GetSelectedCharacteristicCount(groupedChildren)
            Dim tempNumber As Integer
            Dim qtyLevel As Integer
            Dim thisGroupCount As Integer
            tempNumber = 1
            qtyLevel = 1
            ' With more than one selected characteristic, each is numbered as newValue.tempNumber,
            ' or as newValue.tempNumber.qtyLevel when its SubLevel exceeds 1; unselected ones get
            ' an empty number. Example with newValue 5: a group of two selected SubLevel 1 items
            ' gives 5.1 and 5.2, and a following group with one selected item gives 5.3.
            If selectedCount > 1 Then
                For Each characteristicsList As ArrayList In groupedChildren
                    qtyLevel = 1
                    thisGroupCount = GetSelectedCharacteristicCount(characteristicsList)
                    If thisGroupCount > 1 Then
                        ' QtyLevel2Detected keeps the SubLevel of the last selected item in the
                        ' group; if it exceeds 1, the group shared one tempNumber, which is
                        ' advanced once after the loop. Example: two selected SubLevel 2 items
                        ' with newValue 5 get 5.1.1 and 5.1.2, and the next group starts at 5.2.
                        Dim QtyLevel2Detected As Integer = 0
                        For Each obj As ExtDrariViaCharacteristic In characteristicsList
                            If obj.Selected Then
                                QtyLevel2Detected = obj.SubLevel
                                If QtyLevel2Detected > 1 Then
                                    ProcessIXCharacteristic(obj, fieldName, newValue.ToString & "." & tempNumber.ToString & "." & qtyLevel.ToString)
                                    qtyLevel = qtyLevel + 1
                                Else
                                    ProcessIXCharacteristic(obj, fieldName, newValue.ToString & "." & tempNumber.ToString)
                                    tempNumber = tempNumber + 1
                                End If

                            Else
                                ProcessIXCharacteristic(obj, fieldName, "")
                            End If
                        Next
                        If QtyLevel2Detected > 1 Then
                            tempNumber = tempNumber + 1
                        End If
                    ElseIf thisGroupCount = 1 Then
                        For Each obj As ExtDrariViaCharacteristic In characteristicsList
                            If obj.Selected Then
                                ProcessIXCharacteristic(obj, fieldName, newValue.ToString & "." & tempNumber.ToString)
                            Else
                                ProcessIXCharacteristic(obj, fieldName, "")
                            End If
                        Next
                        tempNumber = tempNumber + 1
                    Else
                        For Each obj As ExtDrariViaCharacteristic In characteristicsList
                            ProcessIXCharacteristic(obj, fieldName, "")
                        Next
                    End If

                Next
            ElseIf selectedCount = 1 Then
                For Each obj As ExtDrariViaCharacteristic In children
                    If obj.Selected Then
                        ProcessIXCharacteristic(obj, fieldName, newValue)
                    Else
                        ProcessIXCharacteristic(obj, fieldName, "")
                    End If
                Next
            Else
                For Each obj As ExtDrariViaCharacteristic In children
                    ProcessIXCharacteristic(obj, fieldName, "")
                Next
            End If

            ' Any annotation with at least one selected characteristic consumes one number;
            ' because newValue is ByRef all the way up, the next annotation in the walk starts
            ' from the incremented value.
            If selectedCount >= 1 Then
                newValue = newValue + 1
            End If

        Else
            For Each obj As ExtDrariViaCharacteristic In children
                ProcessIXCharacteristic(obj, fieldName, newValue)
            Next
        End If
        UpdateCADObject(CADAnnotation, fieldName, newValue)
    End Sub

    ''' <summary>
    ''' Counts selected characteristics across all groups; Nothing or an empty list gives 0.
    ''' </summary>
    Private Function GetSelectedCharacteristicCount(ByRef groupCharacteristics As List(Of ArrayList)) As Integer
        Dim counter As Integer = 0
        If Not groupCharacteristics Is Nothing AndAlso groupCharacteristics.Count > 0 Then
            For Each arrlist As ArrayList In groupCharacteristics
                For Each characteristic As ExtDrariViaCharacteristic In arrlist
                    If characteristic.Selected = True Then
                        counter = counter + 1
                    End If
                Next
            Next
        End If

        Return counter
    End Function

    ''' <summary>
    ''' Same count for a single group; this overload is chosen when the argument is an ArrayList.
    ''' </summary>
    Private Function GetSelectedCharacteristicCount(ByRef characteristics As ArrayList) As Integer
        Dim counter As Integer = 0
        If Not characteristics Is Nothing AndAlso characteristics.Count > 0 Then
            For Each characteristic As ExtDrariViaCharacteristic In characteristics
                If characteristic.Selected = True Then
                    counter = counter + 1
                End If
            Next
        End If

        Return counter
    End Function

    ''' <summary>
    ''' Writes one field onto a characteristic, then lets UpdateCADObject apply the Selected or
    ''' STATE side effects. Unknown field names only reach that call.
    ''' </summary>
    Private Sub ProcessIXCharacteristic(ByRef IXCharacteristic As ExtDrariViaCharacteristic, _
                                        ByVal fieldName As String, ByRef newValue As Object)


        If IXCharacteristic Is Nothing Then Return

        Select Case fieldName
            ' Changing Key also switches AttributePrefix between mKeyPrefix and mPrefix; numbering
            ' under # below chooses the prefix by the same Key test.
            Case "Key"
                IXCharacteristic.Key = newValue
                If IXCharacteristic.Key = True Then
                    IXCharacteristic.AttributePrefix = Me.mKeyPrefix
                Else
                    IXCharacteristic.AttributePrefix = Me.mPrefix
                End If
            Case "Classification"
                IXCharacteristic.Classification = newValue
            Case "Selected"
                IXCharacteristic.Selected = newValue
                If IXCharacteristic.Selected Then
                    IXCharacteristic.State = ExtCADObjectState.Selected
                Else
                    IXCharacteristic.State = ExtCADObjectState.NotSelected
                End If

            ' newValue here is the number built by ProcessCADAnnotation: a plain value, a dotted
            ' string such as 5.2, or an empty string for unselected items.
            Case "#"
                If IXCharacteristic.Key Then
                    ' Generate the # for the new item. 
                    ExtDrariViaCharacteristic.GenerateBalloonNumber(IXCharacteristic, newValue, Me.mKeyPrefix, "")
                Else
                    ExtDrariViaCharacteristic.GenerateBalloonNumber(IXCharacteristic, newValue, Me.mPrefix, "")
                End If

            Case "InspectionMethod"
                IXCharacteristic.InspectionMethod = newValue
            Case "AQL"
                IXCharacteristic.AQL = newValue
            Case "Reference"
                IXCharacteristic.Reference = newValue

        End Select

        UpdateCADObject(IXCharacteristic, fieldName, newValue)

    End Sub

    ''' <summary>
    ''' Each helper makes its item visible before setting it, which is how SetContextMenuItemsStatus
    ''' reveals the items it fills.
    ''' </summary>
    Private Sub SetToolStripMenuItemCheckState(ByRef toolStripMenuItem As ToolStripMenuItem, ByVal checked As Boolean)
        toolStripMenuItem.Visible = True
        toolStripMenuItem.Checked = checked
    End Sub

    ''' <summary>
    ''' A Nothing selection clears the index to -1 and blanks the text rather than assigning Nothing
    ''' as SelectedItem.
    ''' </summary>
    Private Sub SetToolStipMenuItemComboItemSelected(ByRef toolStripMenuItem As ToolStripComboBox, ByRef selectedItem As Object)
        toolStripMenuItem.Visible = True
        If Not selectedItem Is Nothing Then
            toolStripMenuItem.SelectedItem = selectedItem
        Else
            toolStripMenuItem.SelectedIndex = -1
            toolStripMenuItem.Text = ""
        End If
    End Sub

    Private Sub SetToolStipMenuItemLabelComboItemSelected(ByRef toolStripMenuItem As ToolStripItemLabelComboBox, ByRef selectedItem As Object)
        toolStripMenuItem.Visible = True
        If Not selectedItem Is Nothing Then
            toolStripMenuItem.ComboBox.SelectedItem = selectedItem
        Else
            toolStripMenuItem.ComboBox.SelectedIndex = -1
            toolStripMenuItem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached to a click event with AddHandler.
    ''' </summary>
    Private Sub btnClearProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearData()
    End Sub

#End Region

End Class
