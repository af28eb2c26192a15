' Wraps a tree list and a property grid in one user control, and keeps several combo boxes filled
' with the method, process and AQL lists. The selection methods focus a tree node and fetch its
' data record. They replace an annotation that has exactly one child with that child, and show the
' result in the property grid when it is a characteristic. MoveItem and CreateSubItems change the
' order or structure of the records and then refresh both controls. The mInitialized flag is false
' while selection or moving runs and is set back to true at the end, even after an error.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Timers
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Repository
Imports DevExpress.XtraVerticalGrid.Rows
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Partial Public Class RalriLor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Replaced with a new instance in the constructor; being WithEvents, any Handles-bound
    ''' handlers follow whatever instance is assigned here or through the TreeList setter.
    ''' </summary>
    Dim WithEvents mTreeList As ExtTreeList = Nothing

    Public Property TreeList() As ExtTreeList
        Get
            TreeList = mTreeList
        End Get
        Set(ByVal value As ExtTreeList)
            mTreeList = value
        End Set
    End Property

    Public Property PropertyGrid() As DevExpress.XtraVerticalGrid.PropertyGridControl
        Get
            PropertyGrid = mPropGrid
        End Get
        Set(ByVal value As DevExpress.XtraVerticalGrid.PropertyGridControl)
            mPropGrid = value
        End Set
    End Property

    'Method data
    Dim WithEvents methodsToolStripComboBox As ComboBox = Nothing
    'Allowable classifications
    Dim WithEvents classificationsToolStripComboBox As ComboBox = Nothing
    'Allowable AQLs
    Dim WithEvents aqlToolStripComboBox As ComboBox = Nothing


    ''' <summary>
    ''' The getter reads only cboMethods, while the setter fills both the context-menu combo and
    ''' cboMethods with the same list, so the two stay identical; Nothing leaves both empty.
    ''' </summary>
    Public Property Methods() As String()
        Get
            Dim result As New List(Of String)
            For index As Integer = 0 To Me.cboMethods.Items.Count - 1
                result.Add(CStr(Me.cboMethods.Items(index)))
            Next
            Methods = result.ToArray
        End Get
        Set(ByVal value As String())
            Me.methodsToolStripComboBox.Items.Clear()
            Me.cboMethods.Items.Clear()
            If value IsNot Nothing Then
                Me.methodsToolStripComboBox.Items.AddRange(value)
                Me.cboMethods.Items.AddRange(value)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Unlike Methods and AQLs, this list lives only in cboProcesses and has no context-menu copy.
    ''' </summary>
    Public Property Processes() As String()
        Get
            Dim result As New List(Of String)
            For index As Integer = 0 To Me.cboProcesses.Items.Count - 1
                result.Add(CStr(Me.cboProcesses.Items(index)))
            Next
            Processes = result.ToArray
        End Get
        Set(ByVal value As String())
            Me.cboProcesses.Items.Clear()
            If value IsNot Nothing Then
                Me.cboProcesses.Items.AddRange(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Write-only: it fills the context-menu combo and cboAQL together, and Nothing clears both.
    ''' </summary>
    Public WriteOnly Property AQLs() As String()
        Set(ByVal value As String())
            Me.aqlToolStripComboBox.Items.Clear()
            Me.cboAQL.Items.Clear()
            If value IsNot Nothing Then
                Me.aqlToolStripComboBox.Items.AddRange(value)
                Me.cboAQL.Items.AddRange(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passes straight through to the tree list, so it reads and writes the instance the
    ''' constructor or TreeList setter last assigned.
    ''' </summary>
    Public Property DataSource() As Object
        Get
            DataSource = mTreeList.DataSource
        End Get
        Set(ByVal value As Object)
            mTreeList.DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Cleared at the start of SelectItemByNode, SelectItem and MoveItem and set again when they
    ''' finish, so it is false only while those programmatic changes run.
    ''' </summary>
    Dim mInitialized As Boolean = False
    Dim mStartNumber As Integer = 1
    Dim mPrefix As String = ""
    Dim mKeyPrefix As String = ""
    Dim mSuffix As String = ""
    Dim mKeySuffix As String = ""
    Dim mNodeWasMoved As Boolean = False

    Public Property StartNumber() As Integer
        Get
            StartNumber = mStartNumber
        End Get
        Set(ByVal value As Integer)
            mStartNumber = value
        End Set
    End Property

    Public Property Prefix() As String
        Get
            Prefix = mPrefix
        End Get
        Set(ByVal value As String)
            mPrefix = value
        End Set
    End Property

    Public Property KeyPrefix() As String
        Get
            KeyPrefix = mKeyPrefix
        End Get
        Set(ByVal value As String)
            mKeyPrefix = value
        End Set
    End Property

    Public Property Suffix() As String
        Get
            Suffix = mSuffix
        End Get
        Set(ByVal value As String)
            mSuffix = value
        End Set
    End Property

    Public Property KeySuffix() As String
        Get
            KeySuffix = mKeySuffix
        End Get
        Set(ByVal value As String)
            mKeySuffix = value
        End Set
    End Property

    Public Property NoteSplitCriteria() As String
        Get
            NoteSplitCriteria = mNoteSplitCriteria
        End Get
        Set(ByVal value As String)
            mNoteSplitCriteria = value
        End Set
    End Property

    Public Property NodeWasMoved() As Boolean
        Get
            NodeWasMoved = mNodeWasMoved
        End Get
        Set(ByVal value As Boolean)
            mNodeWasMoved = value
        End Set
    End Property

    ''' <summary>
    ''' The three context-menu label-combo items are built after InitializeComponent, and their
    ''' inner ComboBox controls are kept in WithEvents fields; the Methods and AQLs setters write
    ''' through those fields.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' This statement initializes any instances or controls added after the call to
        ' the InitializeComponent method.
        mTreeList = New ExtTreeList
        'Add menu items to the Context menu for Classifications
        classificationsToolStripMenuItem = New ToolStripItemLabelComboBox(AppStrings.txtClassification)
        classificationsToolStripComboBox = classificationsToolStripMenuItem.ComboBox
        'Add menu items to the context menu for Methods
        methodsToolStripMenuItem = New ToolStripItemLabelComboBox(AppStrings.txtMethod)
        methodsToolStripComboBox = methodsToolStripMenuItem.ComboBox
        'Add menu itmes to the context menu for AQL
        aqlToolStripMenuItem = New ToolStripItemLabelComboBox(AppStrings.txtAQL)
        aqlToolStripComboBox = aqlToolStripMenuItem.ComboBox
    End Sub


    Public Overloads Sub ExpandAll()
        mTreeList.ExpandAll()
    End Sub

    Public Overloads Sub CollapseAll()
        mTreeList.CollapseAll()
    End Sub

    ''' <summary>
    ''' Detaches the data source and removes both nodes and columns, then hides the property grid,
    ''' since no record remains to show.
    ''' </summary>
    Public Sub ClearData()
        mTreeList.DataSource = Nothing
        mTreeList.Nodes.Clear()
        mTreeList.Columns.Clear()
        mPropGrid.Visible = False
    End Sub

    Public Sub EnableToolBarItems(ByVal enable As Boolean)
        btnBalloonDocument.Enabled = enable
        btnExportToExcel.Enabled = enable
        btnExportToNetInspect.Enabled = enable
        btnRedoExtract.Enabled = enable
    End Sub

    ''' <summary>
    ''' Returns the node's data record, or Nothing if the node cannot be focused; if an exception
    ''' occurs it shows the message and returns whatever was assigned before the failure.
    ''' </summary>
    Public Function SelectItemByNode(ByVal node As TreeListNode) As ExtCADObject
        SelectItemByNode = Nothing
        Try
            mInitialized = False
            mPropGrid.Visible = False
            ' The grid is hidden and the menu status is reset first, so a node that is not a
            ' characteristic leaves the grid hidden.
            SetContextMenuItemsStatus(TreeListMenuStrip, Nothing)
            mTreeList.FocusedNode = node
            If mTreeList.FocusedNode IsNot Nothing Then
                SelectItemByNode = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                If TypeOf SelectItemByNode Is ExtCADObject Then
                    Dim targetAnnotation As ExtCADAnnotation = TryCast(SelectItemByNode, ExtCADAnnotation)
                    If targetAnnotation IsNot Nothing Then
                        ' An annotation with exactly one child stands for that child; for example,
                        ' an annotation holding one note returns the note, while an annotation
                        ' with two children is returned itself.
                        If targetAnnotation.Children.Count = 1 Then
                            SelectItemByNode = ExtCADObject.GetFirstChild(targetAnnotation)
                        End If
                    End If
                End If
                If TypeOf SelectItemByNode Is ExtDrariViaCharacteristic Then
                    mPropGrid.SelectedObject = SelectItemByNode
                    mPropGrid.Visible = True
                    If TypeOf SelectItemByNode Is ExtGTOL Then
                        ' GTOL items get the frames font in the value memo, and every other
                        ' characteristic gets the no-frames font.
                        memoEditValue.Appearance.Font = mGdtFramesFont
                    Else
                        memoEditValue.Appearance.Font = mGdtNoFramesFont
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppStrings.msgError)
        Finally
            ' Runs on both success and failure, so the flag never stays false after a selection.
            mInitialized = True
        End Try
    End Function

    ''' <summary>
    ''' Same flow as SelectItemByNode, but it finds the node by ID and passing -1 removes the focus.
    ''' </summary>
    Public Function SelectItem(ByVal nodeID As Integer) As ExtCADObject
        SelectItem = Nothing
        Try
            Dim existingFocusedNode As TreeListNode
            Dim targetAnnotation As ExtCADAnnotation
            mInitialized = False
            mPropGrid.Visible = False
            SetContextMenuItemsStatus(TreeListMenuStrip, Nothing)
            existingFocusedNode = mTreeList.FocusedNode
            ' The focus is only changed when it differs, so for example with node 5 focused and
            ' nodeID 5 the focus is left alone, but the record is still read again and shown.
            If existingFocusedNode Is Nothing OrElse existingFocusedNode.Id <> nodeID Then
                If nodeID <> -1 Then
                    mTreeList.FocusedNode = mTreeList.FindNodeByID(nodeID)
                Else
                    mTreeList.FocusedNode = Nothing
                End If
            End If
            If mTreeList.FocusedNode IsNot Nothing Then
                SelectItem = mTreeList.GetDataRecordByNode(mTreeList.FocusedNode)
                If TypeOf SelectItem Is ExtCADObject Then
                    targetAnnotation = TryCast(SelectItem, ExtCADAnnotation)
                    If targetAnnotation IsNot Nothing Then
                        If targetAnnotation.Children.Count = 1 Then
                            SelectItem = ExtCADObject.GetFirstChild(targetAnnotation)
                        End If
                    End If
                End If
                If TypeOf SelectItem Is ExtDrariViaCharacteristic Then
                    mPropGrid.SelectedObject = SelectItem
                    mPropGrid.Visible = True
                    If TypeOf SelectItem Is ExtGTOL Then
                        memoEditValue.Appearance.Font = mGdtFramesFont
                    Else
                        memoEditValue.Appearance.Font = mGdtNoFramesFont
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppStrings.msgError)
        Finally
            mInitialized = True
        End Try
    End Function


    ''' <summary>
    ''' Does nothing when either ID has no node; otherwise the dragged node takes the index the
    ''' target holds, the new order is written back to the source, and the target is selected again.
    ''' </summary>
    Public Sub MoveItem(ByVal dragNodeID As Integer, ByVal targetNodeId As Integer)
        mInitialized = False
        Dim dragNode As TreeListNode = mTreeList.FindNodeByID(dragNodeID)
        Dim targetNode As TreeListNode = mTreeList.FindNodeByID(targetNodeId)

        If dragNode IsNot Nothing AndAlso targetNode IsNot Nothing Then
            ' GetNodeIndex gives the target's position among its siblings, and SetNodeIndex moves
            ' the dragged node to that position.
            mTreeList.SetNodeIndex(dragNode, mTreeList.GetNodeIndex(targetNode))
            UpdateSourceToCurrentTreeListOrder(mTreeList.Nodes)
            UpdateDataControls()
            mTreeList.ExpandAll()
            ' SelectItem's Finally already sets mInitialized to true, so the flag is true again
            ' from this point rather than only at the end of this method.
            SelectItem(targetNode.Id)
        End If
        mInitialized = True
    End Sub

    ''' <summary>
    ''' Does nothing when the target is Nothing; each entry in subNotes is treated as an ExtNote.
    ''' </summary>
    Public Sub CreateSubItems(ByRef targetNodeRecord As ExtCADAnnotation, ByRef subNotes As ArrayList)

        If targetNodeRecord IsNot Nothing Then
            mTreeList.BeginUpdate()
            mPropGrid.BeginUpdate()

            Dim subnote As ExtNote
            For index As Integer = 0 To subNotes.Count - 1
                subnote = subNotes(index)
                ' SubGroup records each note's position in the list, so three notes get 0, 1 and
                ' 2, and each note's Parent points back to the annotation.
                subnote.SubGroup = index
                subnote.Parent = targetNodeRecord
            Next

            ' The list itself becomes the annotation's characteristics, so later changes to
            ' subNotes affect the annotation too.
            targetNodeRecord.DrariViaCharacteristics = subNotes

            ' Both controls are released from batch update before the data source and grid are
            ' refreshed, so the refresh draws the new children.
            mTreeList.EndUpdate()
            mPropGrid.EndUpdate()
            mTreeList.RefreshDataSource()
            mPropGrid.Refresh()
        End If
    End Sub


End Class
