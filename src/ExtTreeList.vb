' Replaces the tree list's view info with one that changes row layout based on each node's data
' record. For records other than ExtCADAnnotation, the select image position is discarded, and the
' data bounds and state image move left by the select image width. Nodes without a state image
' also give up that image's width. Unless the record is an ExtDrariViaCharacteristic, each row
' drops its vertical grid lines, and its cells merge into the first one, which then spans the
' whole row. Focused nodes that have children also get the focused-cell state.
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.ViewInfo
Imports DevExpress.XtraTreeList.Nodes
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ExtTreeList
    Inherits DevExpress.XtraTreeList.TreeList

    ''' <summary>
    ''' The tree list gets its view info from this factory, so row layout goes through the overrides
    ''' in MyTreeListViewInfo.
    ''' </summary>
    Protected Overrides Function CreateViewInfo() As _
        DevExpress.XtraTreeList.ViewInfo.TreeListViewInfo
        Return New MyTreeListViewInfo(Me)
    End Function
End Class

Public Class MyTreeListViewInfo
    Inherits TreeListViewInfo

    Public Sub New(ByVal treeList As DevExpress.XtraTreeList.TreeList)
        MyBase.New(treeList)
    End Sub
    ''' <summary>
    ''' Starts from the base location and subtracts image widths, so the row's data begins where a
    ''' skipped image would have been. A width is subtracted only when that image size is not empty.
    ''' </summary>
    Protected Overrides Function GetDataBoundsLocation( _
        ByVal node As TreeListNode, ByVal top As Integer) As Point

        Dim pt As Point = MyBase.GetDataBoundsLocation(node, top)

        Dim record As Object = TreeList.GetDataRecordByNode(node)
        If Not record Is Nothing Then

            Dim type As Type = record.GetType
            If Size.Empty <> RC.SelectImageSize Then
                ' This matches by type name, while CalcSelectImage uses TypeOf. Both give
                ' ExtCADAnnotation records the select image slot.
                If type.Name = "ExtCADAnnotation" Then
                Else
                    pt.X -= RC.SelectImageSize.Width
                End If
            End If

            If Size.Empty <> RC.StateImageSize Then
                ' A node with index -1 draws no state image, so its width is reclaimed. With a
                ' 16-pixel state image and a base X of 40, the data starts at 24.
                If node.StateImageIndex = -1 Then
                    pt.X -= RC.StateImageSize.Width
                End If
            End If
        End If
        Return pt
    End Function
    Protected Overrides Sub CalcStateImage(ByVal ri As RowInfo)
        MyBase.CalcStateImage(ri)
        Dim record As Object = TreeList.GetDataRecordByNode(ri.Node)
        If Not record Is Nothing Then

            Dim type As Type = record.GetType
            If Size.Empty <> RC.SelectImageSize Then
                If type.Name = "ExtCADAnnotation" Then
                Else
                    ' Moves the state image left by the same amount the data bounds moved in
                    ' GetDataBoundsLocation, so the two stay adjacent.
                    ri.StateImageLocation.X -= RC.SelectImageSize.Width
                End If
            End If

        End If
    End Sub


    Protected Overrides Sub CalcSelectImage(ByVal ri As RowInfo)
        MyBase.CalcSelectImage(ri)
        Dim record As Object = TreeList.GetDataRecordByNode(ri.Node)
        If Not record Is Nothing Then

            Dim type As Type = record.GetType
            If TypeOf record Is ExtCADAnnotation Then
            Else
                ' Discards the location the base computed for records other than ExtCADAnnotation.
                ' The other overrides shift content left by the select image width to match.
                ri.SelectImageLocation = Point.Empty
            End If
        End If
    End Sub

    Protected Overrides Sub CalcRowCellsInfo(ByVal ri As RowInfo, _
          ByVal viewInfoList As ArrayList)
        MyBase.CalcRowCellsInfo(ri, viewInfoList)

        Dim record As ExtCADObject = CType(TreeList.GetDataRecordByNode(ri.Node), ExtCADObject)

        If TypeOf record Is ExtDrariViaCharacteristic Then
            Return
        End If

        ' Walks backwards so that RemoveAt does not shift the indexes still to be checked.
        For i As Integer = ri.Lines.Count - 1 To 0 Step -1
            If IsVerticalLine(ri.Lines.Item(i)) Then
                ri.Lines.RemoveAt(i)
            End If
        Next
        If (ri.Cells.Count > 1) Then
            Dim first As CellInfo = CType(ri.Cells.Item(0), CellInfo)
            Dim last As CellInfo = CType(ri.Cells.Item(ri.Cells.Count - 1), CellInfo)
            ' The merged bounds run from the first cell's left edge to the last cell's right edge,
            ' at the first cell's height. Cells at Left 20 and Right 300 give a width of 280.
            Dim r As New Rectangle(first.Bounds.Location, _
             New Size(last.Bounds.Right - first.Bounds.Left, first.Bounds.Height))

            first.CalcViewInfo(GInfo.Graphics, Point.Empty, r)
            ' The editor sits one pixel inside on each side, so the 280-wide span above becomes
            ' 278 wide at X 21.
            r.Inflate(-1, -1)
            first.EditorViewInfo.Bounds = r

            ' Only the widened first cell remains, so the row shows a single value across all
            ' columns.
            ri.Cells.Clear()
            ri.Cells.Add(first)
        End If

    End Sub

    Protected Overrides Function CalcRowCellState(ByVal cell As CellInfo) As TreeNodeCellState
        Dim res As TreeNodeCellState = MyBase.CalcRowCellState(cell)

        ' Focused nodes with children add the focused-cell flag to whatever state the base
        ' computed.
        If cell.RowInfo.Node.HasChildren Then
            If cell.RowInfo.Node Is TreeList.FocusedNode Then
                res = res Or CInt(TreeNodeCellState.FocusedCell)
            End If
        End If
        Return res
    End Function
    ''' <summary>
    ''' Reads the line's public Appearance field by reflection. It decides the line is vertical by
    ''' reference identity with the VertLine paint appearance, not by the line's geometry.
    ''' </summary>
    Private Function IsVerticalLine(ByVal line As Object) As Boolean
        Dim appearanceInfo As System.Reflection.FieldInfo = _
            line.GetType.GetField("Appearance", _
             System.Reflection.BindingFlags.Instance Or _
             System.Reflection.BindingFlags.Public)

        Dim appearance As AppearanceObject = _
          CType(appearanceInfo.GetValue(line), AppearanceObject)

        Return appearance Is PaintAppearance.VertLine
    End Function
End Class
