' Stand-in for DevExpress.XtraTreeList (DevExpress is not served by any package registry here): a
' tree list in virtual mode built on Windows Forms. Nodes come from the data source's
' IVirtualTreeListData, rows are laid out by an overridable TreeListViewInfo and painted with GDI+.
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.ViewInfo

Namespace DevExpress.XtraTreeList

    Public Class VirtualTreeGetChildNodesInfo
        Public Property Children As IList
    End Class

    Public Class VirtualTreeGetCellValueInfo
        Public ReadOnly Property Column As TreeListColumn
        Public Property CellData As Object

        Public Sub New(ByVal column As TreeListColumn)
            Me.Column = column
        End Sub
    End Class

    Public Class VirtualTreeSetCellValueInfo
        Public ReadOnly Property Column As TreeListColumn
        Public ReadOnly Property NewCellData As Object

        Public Sub New(ByVal column As TreeListColumn, ByVal newCellData As Object)
            Me.Column = column
            Me.NewCellData = newCellData
        End Sub
    End Class

    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As TreeListNode

        Public Sub New(ByVal node As TreeListNode)
            Me.Node = node
        End Sub
    End Class

    Public Class BeforeDragNodeEventArgs
        Inherits EventArgs
        Public Property CanDrag As Boolean = True
    End Class

    Public Class CalcNodeDragImageIndexEventArgs
        Inherits EventArgs
        Public Property ImageIndex As Integer
    End Class

    Public Class GetSelectImageEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As TreeListNode
        Public Property NodeImageIndex As Integer

        Public Sub New(ByVal node As TreeListNode)
            Me.Node = node
            NodeImageIndex = -1
        End Sub
    End Class

    Public Class GetCustomNodeCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As TreeListNode
        Public ReadOnly Property Column As TreeListColumn
        Public ReadOnly Property Appearance As AppearanceObject

        Public Sub New(ByVal node As TreeListNode, ByVal column As TreeListColumn, ByVal appearance As AppearanceObject)
            Me.Node = node
            Me.Column = column
            Me.Appearance = appearance
        End Sub
    End Class

    Public Class CustomDrawNodeCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As TreeListNode
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property CellText As String
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property Handled As Boolean

        Public Sub New(ByVal node As TreeListNode, ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal cellText As String, ByVal appearance As AppearanceObject)
            Me.Node = node
            Me.Graphics = graphics
            Me.Bounds = bounds
            Me.CellText = cellText
            Me.Appearance = appearance
        End Sub
    End Class

    Public Delegate Sub FocusedNodeChangedEventHandler(ByVal sender As Object, ByVal e As FocusedNodeChangedEventArgs)
    Public Delegate Sub BeforeDragNodeEventHandler(ByVal sender As Object, ByVal e As BeforeDragNodeEventArgs)
    Public Delegate Sub CalcNodeDragImageIndexEventHandler(ByVal sender As Object, ByVal e As CalcNodeDragImageIndexEventArgs)
    Public Delegate Sub GetSelectImageEventHandler(ByVal sender As Object, ByVal e As GetSelectImageEventArgs)
    Public Delegate Sub GetCustomNodeCellStyleEventHandler(ByVal sender As Object, ByVal e As GetCustomNodeCellStyleEventArgs)
    Public Delegate Sub CustomDrawNodeCellEventHandler(ByVal sender As Object, ByVal e As CustomDrawNodeCellEventArgs)

    Public Class TreeListHitInfo
        Public Property Node As TreeListNode
        Friend Property Column As TreeListColumn
        Friend Property OnButton As Boolean
    End Class

    Public Class TreeListOptionsBehavior
        Public Property DragNodes As Boolean
    End Class

    Public Class TreeListOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
    End Class

    Public Class TreeListOptionsView
        ''' <summary>
        ''' Nothing in this stub reads ShowIndicator, and no indicator column is drawn; the
        ''' library's tree shows a row indicator column at the left while this is True.
        ''' </summary>
        Public Property ShowIndicator As Boolean = True
        ''' <summary>
        ''' CalcRowCellsInfo adds a vertical line after every cell but the last whatever this is set
        ''' to; in the library, False hides the vertical grid lines.
        ''' </summary>
        Public Property ShowVertLines As Boolean = True
    End Class

    Public Class TreeListAppearanceCollection
        ''' <summary>
        ''' SelectedRow and FocusedRow are never read in this stub, which paints the focused row in
        ''' fixed system colours in DrawCell; the library paints selected and focused rows with
        ''' these appearances.
        ''' </summary>
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    ''' <summary>
    ''' The tree list. DataSource, when it implements IVirtualTreeListData, is the one root node;
    ''' every node's children and cell texts are asked of its record.
    ''' </summary>
    Public Class TreeList
        Inherits Control

        Public Interface IVirtualTreeListData
            Sub VirtualTreeGetChildNodes(ByVal info As VirtualTreeGetChildNodesInfo)
            Sub VirtualTreeGetCellValue(ByVal info As VirtualTreeGetCellValueInfo)
            Sub VirtualTreeSetCellValue(ByVal info As VirtualTreeSetCellValueInfo)
        End Interface

        Public Event FocusedNodeChanged As FocusedNodeChangedEventHandler
        Public Event BeforeDragNode As BeforeDragNodeEventHandler
        Public Event CalcNodeDragImageIndex As CalcNodeDragImageIndexEventHandler
        Public Event GetSelectImage As GetSelectImageEventHandler
        Public Event NodeCellStyle As GetCustomNodeCellStyleEventHandler
        Public Event CustomDrawNodeCell As CustomDrawNodeCellEventHandler

        Private mDataSource As Object
        Private mFocusedNode As TreeListNode
        Private mNextNodeId As Integer
        Private mUpdateCount As Integer
        Private mViewInfo As TreeListViewInfo
        Private mDragStart As Point
        Private mDragNode As TreeListNode
        Private mEditor As TextBox
        Private mEditNode As TreeListNode
        Private mEditColumn As TreeListColumn
        Private mFocusedColumn As TreeListColumn
        Private WithEvents mScrollBar As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}

        Public ReadOnly Property Nodes As TreeListNodes
        Public ReadOnly Property Columns As New TreeListColumnCollection
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsMenu As New TreeListOptionsMenu
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property Appearance As New TreeListAppearanceCollection
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        ''' <summary>
        ''' Stored but never read in this stub; the library takes each node's select image index
        ''' from the data field this names.
        ''' </summary>
        Public Property ImageIndexFieldName As String = ""
        Public Property SelectImageList As ImageList
        Public Property TreeLevelWidth As Integer = 18

        Public Sub New()
            Nodes = New TreeListNodes()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            Controls.Add(mScrollBar)
        End Sub

        Protected Overridable Function CreateViewInfo() As TreeListViewInfo
            Return New TreeListViewInfo(Me)
        End Function

        Friend ReadOnly Property ViewInfo As TreeListViewInfo
            Get
                If mViewInfo Is Nothing Then mViewInfo = CreateViewInfo()
                Return mViewInfo
            End Get
        End Property

        Friend ReadOnly Property RowHeight As Integer
            Get
                Return Math.Max(Font.Height, 16) + 4
            End Get
        End Property

#Region " Data "

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                If value Is mDataSource Then Return
                mDataSource = value
                FocusedNode = Nothing
                Nodes.Clear()
                mNextNodeId = 0
                RefreshDataSource()
            End Set
        End Property

        ''' <summary>
        ''' Rebuilds the nodes from the data. A record that had a node keeps that node, with its Id
        ''' and expanded state, and the focus stays on it while its record is still in the data, or
        ''' else goes to the nearest parent that is.
        ''' </summary>
        Public Sub RefreshDataSource()
            CloseCellEditor()
            Dim oldNodes As New Dictionary(Of Object, TreeListNode)(New ReferenceComparer)
            For Each node As TreeListNode In AllNodes()
                oldNodes(node.Record) = node
            Next
            Nodes.Clear()
            Dim root As IVirtualTreeListData = TryCast(mDataSource, IVirtualTreeListData)
            If root IsNot Nothing Then
                Nodes.Add(BuildNode(root, Nothing, oldNodes))
            End If
            ' nodes left in oldNodes lost their records
            Dim focusTarget As TreeListNode = mFocusedNode
            While focusTarget IsNot Nothing AndAlso oldNodes.ContainsValue(focusTarget)
                focusTarget = focusTarget.ParentNode
            End While
            FocusedNode = focusTarget
            UpdateScrollSize()
            Invalidate()
        End Sub

        Private Function BuildNode(ByVal record As Object, ByVal parentNode As TreeListNode, ByVal oldNodes As Dictionary(Of Object, TreeListNode)) As TreeListNode
            Dim node As TreeListNode = Nothing
            If oldNodes.TryGetValue(record, node) Then
                oldNodes.Remove(record)
                node.Nodes.Clear()
            Else
                node = New TreeListNode(Me, mNextNodeId, record)
                mNextNodeId += 1
            End If
            node.ParentNode = parentNode
            Dim data As IVirtualTreeListData = TryCast(record, IVirtualTreeListData)
            If data IsNot Nothing Then
                Dim info As New VirtualTreeGetChildNodesInfo
                data.VirtualTreeGetChildNodes(info)
                If info.Children IsNot Nothing Then
                    For Each child As Object In info.Children
                        If child IsNot Nothing Then node.Nodes.Add(BuildNode(child, node, oldNodes))
                    Next
                End If
            End If
            Return node
        End Function

        Public Function GetDataRecordByNode(ByVal node As TreeListNode) As Object
            If node Is Nothing Then Return Nothing
            Return node.Record
        End Function

        Public Function FindNodeByID(ByVal nodeID As Integer) As TreeListNode
            For Each node As TreeListNode In AllNodes()
                If node.Id = nodeID Then Return node
            Next
            Return Nothing
        End Function

        Public Function GetNodeIndex(ByVal node As TreeListNode) As Integer
            Return Siblings(node).IndexOf(node)
        End Function

        ''' <summary>
        ''' Moves the node to the given position among its siblings.
        ''' </summary>
        Public Sub SetNodeIndex(ByVal node As TreeListNode, ByVal index As Integer)
            Dim list As TreeListNodes = Siblings(node)
            If list.Remove(node) Then
                list.Insert(Math.Max(0, Math.Min(index, list.Count)), node)
                Invalidate()
            End If
        End Sub

        Private Function Siblings(ByVal node As TreeListNode) As TreeListNodes
            If node.ParentNode Is Nothing Then Return Nodes
            Return node.ParentNode.Nodes
        End Function

        Friend Function GetCellText(ByVal node As TreeListNode, ByVal column As TreeListColumn) As String
            Dim data As IVirtualTreeListData = TryCast(node.Record, IVirtualTreeListData)
            If data Is Nothing OrElse column Is Nothing Then Return ""
            Dim info As New VirtualTreeGetCellValueInfo(column)
            data.VirtualTreeGetCellValue(info)
            If info.CellData Is Nothing Then Return ""
            Return info.CellData.ToString()
        End Function

        ''' <summary>
        ''' Every node, depth first.
        ''' </summary>
        Friend Function AllNodes() As List(Of TreeListNode)
            Dim result As New List(Of TreeListNode)
            AddNodes(Nodes, result, False)
            Return result
        End Function

        ''' <summary>
        ''' The rows shown: every node whose ancestors are all expanded, top to bottom.
        ''' </summary>
        Friend Function VisibleNodes() As List(Of TreeListNode)
            Dim result As New List(Of TreeListNode)
            AddNodes(Nodes, result, True)
            Return result
        End Function

        Private Shared Sub AddNodes(ByVal list As TreeListNodes, ByVal result As List(Of TreeListNode), ByVal expandedOnly As Boolean)
            For Each node As TreeListNode In list
                result.Add(node)
                If Not expandedOnly OrElse node.Expanded Then AddNodes(node.Nodes, result, expandedOnly)
            Next
        End Sub

#End Region

#Region " Focus, expansion and updates "

        Public Property FocusedNode As TreeListNode
            Get
                Return mFocusedNode
            End Get
            Set(ByVal value As TreeListNode)
                If value Is mFocusedNode Then Return
                mFocusedNode = value
                Dim parent As TreeListNode = If(value Is Nothing, Nothing, value.ParentNode)
                While parent IsNot Nothing
                    parent.Expanded = True
                    parent = parent.ParentNode
                End While
                UpdateScrollSize()
                Invalidate()
                RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(value))
            End Set
        End Property

        Public Sub ExpandAll()
            For Each node As TreeListNode In AllNodes()
                node.Expanded = True
            Next
        End Sub

        Public Sub CollapseAll()
            For Each node As TreeListNode In AllNodes()
                node.Expanded = False
            Next
        End Sub

        Friend Sub NodeExpandedChanged()
            UpdateScrollSize()
            Invalidate()
        End Sub

        Public Sub BeginUpdate()
            mUpdateCount += 1
        End Sub

        Public Sub EndUpdate()
            If mUpdateCount > 0 Then mUpdateCount -= 1
            If mUpdateCount = 0 Then Invalidate()
        End Sub

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
        End Sub

        ''' <summary>
        ''' The rows scroll by the vertical scroll bar's Value, in pixels.
        ''' </summary>
        Private Sub UpdateScrollSize()
            Dim total As Integer = VisibleNodes().Count * RowHeight
            mScrollBar.Visible = total > ClientSize.Height
            mScrollBar.Maximum = Math.Max(total - 1, 0)
            mScrollBar.LargeChange = Math.Max(ClientSize.Height, 1)
            mScrollBar.SmallChange = RowHeight
            mScrollBar.Value = Math.Max(0, Math.Min(mScrollBar.Value, total - ClientSize.Height))
        End Sub

        Friend ReadOnly Property ScrollTop As Integer
            Get
                Return If(mScrollBar.Visible, mScrollBar.Value, 0)
            End Get
        End Property

        Friend ReadOnly Property RowWidth As Integer
            Get
                Return ClientSize.Width - If(mScrollBar.Visible, mScrollBar.Width, 0)
            End Get
        End Property

        Private Sub ScrollBarScrolled(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles mScrollBar.Scroll
            CloseCellEditor()
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not mScrollBar.Visible Then Return
            mScrollBar.Value = Math.Max(0, Math.Min(mScrollBar.Value - e.Delta \ 120 * 3 * RowHeight, mScrollBar.Maximum - mScrollBar.LargeChange + 1))
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScrollSize()
        End Sub

        Public Function CalcHitInfo(ByVal pt As Point) As TreeListHitInfo
            Dim hit As New TreeListHitInfo
            Dim rows As List(Of TreeListNode) = VisibleNodes()
            Dim index As Integer = (pt.Y + ScrollTop) \ RowHeight
            If pt.Y >= 0 AndAlso index >= 0 AndAlso index < rows.Count Then
                Dim row As RowInfo = ViewInfo.CalcRowInfo(rows(index), index * RowHeight - ScrollTop)
                hit.Node = row.Node
                hit.OnButton = row.ButtonBounds.Contains(pt)
                For Each cell As CellInfo In row.Cells
                    If pt.X >= cell.Bounds.Left AndAlso pt.X < cell.Bounds.Right Then hit.Column = cell.Column
                Next
            End If
            Return hit
        End Function

#End Region

#Region " Painting "

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mUpdateCount > 0 Then Return
            Dim rows As List(Of TreeListNode) = VisibleNodes()
            ViewInfo.GInfo.Graphics = e.Graphics
            ' Rows are painted from the control's top edge with no column header panel above them,
            ' unlike the library's tree, which shows column headers by default.
            For index As Integer = 0 To rows.Count - 1
                Dim top As Integer = index * RowHeight - ScrollTop
                If top + RowHeight < e.ClipRectangle.Top OrElse top > e.ClipRectangle.Bottom Then Continue For
                DrawRow(e.Graphics, ViewInfo.CalcRowInfo(rows(index), top))
            Next
        End Sub

        Private Sub DrawRow(ByVal g As Graphics, ByVal row As RowInfo)
            Dim node As TreeListNode = row.Node
            If node.HasChildren Then
                Dim box As New Rectangle(row.ButtonBounds.X + (row.ButtonBounds.Width - 9) \ 2, row.ButtonBounds.Y + (row.ButtonBounds.Height - 9) \ 2, 8, 8)
                g.FillRectangle(SystemBrushes.Window, box)
                g.DrawRectangle(SystemPens.ControlDark, box)
                g.DrawLine(SystemPens.ControlText, box.Left + 2, box.Top + 4, box.Right - 2, box.Top + 4)
                If Not node.Expanded Then g.DrawLine(SystemPens.ControlText, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
            End If
            If SelectImageList IsNot Nothing AndAlso Not row.SelectImageLocation.IsEmpty Then
                Dim args As New GetSelectImageEventArgs(node)
                RaiseEvent GetSelectImage(Me, args)
                If args.NodeImageIndex >= 0 AndAlso args.NodeImageIndex < SelectImageList.Images.Count Then
                    g.DrawImage(SelectImageList.Images(args.NodeImageIndex), row.SelectImageLocation)
                End If
            End If
            For Each cell As CellInfo In row.Cells
                DrawCell(g, cell)
            Next
            For Each line As LineInfo In row.Lines
                Using pen As New Pen(If(line.Appearance.BackColor.IsEmpty, SystemColors.ControlLight, line.Appearance.BackColor))
                    g.DrawLine(pen, line.Bounds.Location, New Point(line.Bounds.Right, line.Bounds.Bottom))
                End Using
            Next
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal cell As CellInfo)
            Dim node As TreeListNode = cell.RowInfo.Node
            Dim appearance As New AppearanceObject
            appearance.Font = Font
            appearance.TextOptions.VAlignment = VertAlignment.Top
            RaiseEvent NodeCellStyle(Me, New GetCustomNodeCellStyleEventArgs(node, cell.Column, appearance))
            Dim state As TreeNodeCellState = ViewInfo.CalcRowCellState(cell)
            Dim args As New CustomDrawNodeCellEventArgs(node, g, cell.Bounds, GetCellText(node, cell.Column), appearance)
            RaiseEvent CustomDrawNodeCell(Me, args)
            If args.Handled Then Return
            Dim back As Color = appearance.BackColor
            Dim fore As Color = If(appearance.ForeColor.IsEmpty, ForeColor, appearance.ForeColor)
            If (state And TreeNodeCellState.FocusedCell) <> 0 Then
                back = SystemColors.Highlight
                fore = SystemColors.HighlightText
            ElseIf (state And TreeNodeCellState.Focused) <> 0 AndAlso back.IsEmpty Then
                back = SystemColors.GradientInactiveCaption
            End If
            If Not back.IsEmpty Then
                Using brush As New SolidBrush(back)
                    g.FillRectangle(brush, cell.Bounds)
                End Using
            End If
            Using brush As New SolidBrush(fore)
                g.DrawString(args.CellText, appearance.Font, brush, cell.EditorViewInfo.Bounds, appearance.GetStringFormat())
            End Using
        End Sub

#End Region

#Region " Mouse, keyboard, drag and drop, cell editing "

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            mDragNode = Nothing
            If e.Button <> MouseButtons.Left Then Return
            Dim hit As TreeListHitInfo = CalcHitInfo(e.Location)
            If hit.Node Is Nothing Then Return
            If hit.OnButton Then
                hit.Node.Expanded = Not hit.Node.Expanded
                Return
            End If
            If hit.Column IsNot Nothing Then mFocusedColumn = hit.Column
            FocusedNode = hit.Node
            mDragNode = hit.Node
            mDragStart = e.Location
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mDragNode Is Nothing OrElse e.Button <> MouseButtons.Left OrElse Not OptionsBehavior.DragNodes Then Return
            If Math.Abs(e.X - mDragStart.X) < SystemInformation.DragSize.Width AndAlso Math.Abs(e.Y - mDragStart.Y) < SystemInformation.DragSize.Height Then Return
            Dim node As TreeListNode = mDragNode
            mDragNode = Nothing
            Dim args As New BeforeDragNodeEventArgs
            RaiseEvent BeforeDragNode(Me, args)
            If args.CanDrag Then
                AllowDrop = True
                ' Nothing in this stub handles the drop, so no node is moved; with DragNodes on,
                ' the library's tree moves the dragged node to where it is dropped.
                DoDragDrop(node, DragDropEffects.Move)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            mDragNode = Nothing
        End Sub

        Protected Overrides Sub OnDragOver(ByVal e As DragEventArgs)
            MyBase.OnDragOver(e)
            ' Each call builds fresh arguments and ignores the ImageIndex a handler sets, while
            ' the library uses that index to choose the drop indicator image.
            RaiseEvent CalcNodeDragImageIndex(Me, New CalcNodeDragImageIndexEventArgs)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim hit As TreeListHitInfo = CalcHitInfo(e.Location)
            If hit.Node IsNot Nothing AndAlso Not hit.OnButton Then ShowCellEditor(hit.Node, hit.Column)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim rows As List(Of TreeListNode) = VisibleNodes()
            Dim index As Integer = rows.IndexOf(mFocusedNode)
            Select Case e.KeyCode
                Case Keys.F2
                    If mFocusedNode IsNot Nothing Then ShowCellEditor(mFocusedNode, mFocusedColumn)
                Case Keys.Up
                    If index > 0 Then FocusedNode = rows(index - 1)
                Case Keys.Down
                    If index < rows.Count - 1 Then FocusedNode = rows(index + 1)
                Case Keys.Left, Keys.Right
                    If mFocusedNode IsNot Nothing Then mFocusedNode.Expanded = (e.KeyCode = Keys.Right)
            End Select
        End Sub

        ''' <summary>
        ''' Edits a cell's text in place: Enter writes it through VirtualTreeSetCellValue, Escape or
        ''' leaving the editor drops it.
        ''' </summary>
        Private Sub ShowCellEditor(ByVal node As TreeListNode, ByVal column As TreeListColumn)
            CloseCellEditor()
            If column Is Nothing AndAlso Columns.Count > 0 Then column = Columns(0)
            Dim rows As List(Of TreeListNode) = VisibleNodes()
            Dim index As Integer = rows.IndexOf(node)
            If column Is Nothing OrElse index < 0 Then Return
            For Each cell As CellInfo In ViewInfo.CalcRowInfo(node, index * RowHeight - ScrollTop).Cells
                If cell.Column Is column Then
                    mEditNode = node
                    mEditColumn = column
                    ' Every cell is edited in a plain TextBox here, whereas the library opens the
                    ' editor of the column's repository item.
                    mEditor = New TextBox With {.Bounds = cell.Bounds, .Text = GetCellText(node, column), .Font = Font}
                    AddHandler mEditor.KeyDown, AddressOf CellEditorKeyDown
                    AddHandler mEditor.Leave, AddressOf CellEditorLeave
                    Controls.Add(mEditor)
                    mEditor.Focus()
                    mEditor.SelectAll()
                End If
            Next
        End Sub

        Private Sub CellEditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                Dim data As IVirtualTreeListData = TryCast(mEditNode.Record, IVirtualTreeListData)
                Dim info As New VirtualTreeSetCellValueInfo(mEditColumn, mEditor.Text)
                CloseCellEditor()
                If data IsNot Nothing Then data.VirtualTreeSetCellValue(info)
                RefreshDataSource()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Escape Then
                CloseCellEditor()
                e.Handled = True
            End If
            ' Enter and Escape close the editor; the tree takes the focus back.
            If e.Handled Then Focus()
        End Sub

        Private Sub CellEditorLeave(ByVal sender As Object, ByVal e As EventArgs)
            CloseCellEditor()
        End Sub

        Private Sub CloseCellEditor()
            If mEditor Is Nothing Then Return
            Dim editor As TextBox = mEditor
            mEditor = Nothing
            RemoveHandler editor.Leave, AddressOf CellEditorLeave
            Controls.Remove(editor)
            editor.Dispose()
        End Sub

#End Region

        ''' <summary>
        ''' Compares records by reference, so that records equal by value keep their own nodes.
        ''' </summary>
        Private Class ReferenceComparer
            Implements IEqualityComparer(Of Object)

            Public Overloads Function Equals(ByVal x As Object, ByVal y As Object) As Boolean Implements IEqualityComparer(Of Object).Equals
                Return x Is y
            End Function

            Public Overloads Function GetHashCode(ByVal obj As Object) As Integer Implements IEqualityComparer(Of Object).GetHashCode
                Return System.Runtime.CompilerServices.RuntimeHelpers.GetHashCode(obj)
            End Function
        End Class

    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListColumn
        Public Property Name As String = ""
        Public Property Width As Integer = 75
    End Class

    Public Class TreeListColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of TreeListColumn)

        ''' <summary>
        ''' The new column gets a cell in every row of this stub right away; a column made by the
        ''' library's Columns.Add stays hidden until it is made visible.
        ''' </summary>
        Public Overloads Function Add() As TreeListColumn
            Dim column As New TreeListColumn
            Add(column)
            Return column
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    Public Class TreeListNode
        Private ReadOnly mTreeList As TreeList
        Private mExpanded As Boolean

        Public ReadOnly Property Id As Integer
        Public Property ParentNode As TreeListNode
        Public ReadOnly Property Nodes As TreeListNodes
        ''' <summary>
        ''' Nothing in this stub draws a state image, since StateImageSize is never set; the library
        ''' paints the image at this index from the tree's StateImageList.
        ''' </summary>
        Public Property StateImageIndex As Integer = -1
        Friend ReadOnly Property Record As Object

        Friend Sub New(ByVal treeList As TreeList, ByVal id As Integer, ByVal record As Object)
            mTreeList = treeList
            Me.Id = id
            Me.Record = record
            Nodes = New TreeListNodes()
        End Sub

        Public ReadOnly Property HasChildren As Boolean
            Get
                Return Nodes.Count > 0
            End Get
        End Property

        Public ReadOnly Property Level As Integer
            Get
                Return If(ParentNode Is Nothing, 0, ParentNode.Level + 1)
            End Get
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(ByVal value As Boolean)
                If value = mExpanded Then Return
                mExpanded = value
                mTreeList.NodeExpandedChanged()
            End Set
        End Property
    End Class

    Public Class TreeListNodes
        Inherits System.Collections.ObjectModel.Collection(Of TreeListNode)

        Friend Sub New()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.ViewInfo

    <Flags()> _
    Public Enum TreeNodeCellState
        Dirty = 0
        Selected = 1
        Focused = 2
        FocusedCell = 4
    End Enum

    Public Class GraphicsInfo
        Public Property Graphics As Graphics
    End Class

    Public Class ResourceCache
        Public Property SelectImageSize As Size
        Public Property StateImageSize As Size
    End Class

    Public Class EditorViewInfo
        Public Property Bounds As Rectangle
    End Class

    ''' <summary>
    ''' A grid line of a row. Appearance is a public field: it tells vertical lines from
    ''' horizontal ones by identity with the tree's VertLine and HorzLine appearances.
    ''' </summary>
    Public Class LineInfo
        Public Appearance As AppearanceObject
        Public Bounds As Rectangle

        Public Sub New(ByVal appearance As AppearanceObject, ByVal bounds As Rectangle)
            Me.Appearance = appearance
            Me.Bounds = bounds
        End Sub
    End Class

    Public Class CellInfo
        Public ReadOnly Property RowInfo As RowInfo
        Public ReadOnly Property Column As Columns.TreeListColumn
        Public Property Bounds As Rectangle
        Public ReadOnly Property EditorViewInfo As New EditorViewInfo

        Public Sub New(ByVal rowInfo As RowInfo, ByVal column As Columns.TreeListColumn)
            Me.RowInfo = rowInfo
            Me.Column = column
        End Sub

        Public Sub CalcViewInfo(ByVal g As Graphics, ByVal mousePos As Point, ByVal bounds As Rectangle)
            Me.Bounds = bounds
            EditorViewInfo.Bounds = Rectangle.Inflate(bounds, -2, -2)
        End Sub
    End Class

    Public Class RowInfo
        Public ReadOnly Property Node As TreeListNode
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Cells As New ArrayList
        Public ReadOnly Property Lines As New ArrayList
        Public StateImageLocation As Point
        Public SelectImageLocation As Point
        Friend ButtonBounds As Rectangle
        Friend DataLocation As Point

        Public Sub New(ByVal node As TreeListNode, ByVal bounds As Rectangle)
            Me.Node = node
            Me.Bounds = bounds
        End Sub
    End Class

    ''' <summary>
    ''' Lays out one row: the expand button at the node's level, the select image, the state
    ''' image, then one cell a column, the first cell starting at the data location.
    ''' </summary>
    Public Class TreeListViewInfo
        Public ReadOnly Property TreeList As TreeList
        Public ReadOnly Property GInfo As New GraphicsInfo
        Public ReadOnly Property RC As New ResourceCache

        Public Sub New(ByVal treeList As TreeList)
            Me.TreeList = treeList
        End Sub

        Public ReadOnly Property PaintAppearance As TreeListAppearanceCollection
            Get
                Return TreeList.Appearance
            End Get
        End Property

        Friend Function CalcRowInfo(ByVal node As TreeListNode, ByVal top As Integer) As RowInfo
            RC.SelectImageSize = If(TreeList.SelectImageList Is Nothing, Size.Empty, TreeList.SelectImageList.ImageSize)
            Dim row As New RowInfo(node, New Rectangle(0, top, TreeList.RowWidth, TreeList.RowHeight))
            row.ButtonBounds = New Rectangle(node.Level * TreeList.TreeLevelWidth, top, TreeList.TreeLevelWidth, TreeList.RowHeight)
            CalcSelectImage(row)
            CalcStateImage(row)
            row.DataLocation = GetDataBoundsLocation(node, top)
            CalcRowCellsInfo(row, New ArrayList)
            Return row
        End Function

        Protected Overridable Function GetDataBoundsLocation(ByVal node As TreeListNode, ByVal top As Integer) As Point
            Return New Point((node.Level + 1) * TreeList.TreeLevelWidth + RC.SelectImageSize.Width + RC.StateImageSize.Width + 2, top)
        End Function

        Protected Overridable Sub CalcSelectImage(ByVal ri As RowInfo)
            If RC.SelectImageSize.IsEmpty Then Return
            ri.SelectImageLocation = New Point(ri.ButtonBounds.Right, ri.Bounds.Top + (ri.Bounds.Height - RC.SelectImageSize.Height) \ 2)
        End Sub

        Protected Overridable Sub CalcStateImage(ByVal ri As RowInfo)
            If RC.StateImageSize.IsEmpty Then Return
            ri.StateImageLocation = New Point(ri.ButtonBounds.Right + RC.SelectImageSize.Width, ri.Bounds.Top + (ri.Bounds.Height - RC.StateImageSize.Height) \ 2)
        End Sub

        ''' <summary>
        ''' The columns share the row's width in proportion to their Width; the first cell starts
        ''' at the data location. A horizontal line runs under the row and a vertical one after
        ''' each cell but the last.
        ''' </summary>
        Protected Overridable Sub CalcRowCellsInfo(ByVal ri As RowInfo, ByVal viewInfoList As ArrayList)
            Dim columns As Columns.TreeListColumnCollection = TreeList.Columns
            Dim totalWidth As Integer = 0
            For Each column As Columns.TreeListColumn In columns
                totalWidth += Math.Max(column.Width, 1)
            Next
            Dim left As Integer = 0
            For index As Integer = 0 To columns.Count - 1
                Dim right As Integer = If(index = columns.Count - 1, ri.Bounds.Width, left + ri.Bounds.Width * Math.Max(columns(index).Width, 1) \ totalWidth)
                Dim cellLeft As Integer = If(index = 0, ri.DataLocation.X, left)
                Dim cell As New CellInfo(ri, columns(index))
                cell.CalcViewInfo(GInfo.Graphics, Point.Empty, New Rectangle(cellLeft, ri.Bounds.Top, Math.Max(right - cellLeft, 0), ri.Bounds.Height))
                ri.Cells.Add(cell)
                viewInfoList.Add(cell)
                If index < columns.Count - 1 Then
                    ri.Lines.Add(New LineInfo(PaintAppearance.VertLine, New Rectangle(right - 1, ri.Bounds.Top, 0, ri.Bounds.Height - 1)))
                End If
                left = right
            Next
            ri.Lines.Add(New LineInfo(PaintAppearance.HorzLine, New Rectangle(ri.DataLocation.X, ri.Bounds.Bottom - 1, ri.Bounds.Width - ri.DataLocation.X, 0)))
        End Sub

        ''' <summary>
        ''' The focused row's cells are Focused, and its first cell is the focused cell.
        ''' </summary>
        Protected Friend Overridable Function CalcRowCellState(ByVal cell As CellInfo) As TreeNodeCellState
            Dim state As TreeNodeCellState = TreeNodeCellState.Dirty
            If cell.RowInfo.Node Is TreeList.FocusedNode Then
                state = TreeNodeCellState.Focused Or TreeNodeCellState.Selected
                If cell.RowInfo.Cells.IndexOf(cell) = 0 Then state = state Or TreeNodeCellState.FocusedCell
            End If
            Return state
        End Function
    End Class

End Namespace
