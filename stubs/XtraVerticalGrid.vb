' Stand-in for DevExpress.XtraVerticalGrid (DevExpress is not served by any package registry here):
' a property grid built on Windows Forms. Each row shows its caption and, in a Windows Forms editor
' chosen by its repository item, the SelectedObject's property named by its FieldName.
Imports System.Reflection
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraVerticalGrid.Events
Imports DevExpress.XtraVerticalGrid.Rows

Namespace DevExpress.XtraVerticalGrid

    ''' <summary>
    ''' This grid never reads any of these appearances. DevExpress paints the grid's rows, lines and
    ''' cells with them.
    ''' </summary>
    Public Class PGridAppearanceCollection
        Public ReadOnly Property BandBorder As New AppearanceObject
        Public ReadOnly Property Category As New AppearanceObject
        Public ReadOnly Property CategoryExpandButton As New AppearanceObject
        Public ReadOnly Property DisabledRecordValue As New AppearanceObject
        Public ReadOnly Property DisabledRow As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property ExpandButton As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRecord As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property ModifiedRecordValue As New AppearanceObject
        Public ReadOnly Property ModifiedRow As New AppearanceObject
        Public ReadOnly Property PressedRow As New AppearanceObject
        Public ReadOnly Property ReadOnlyRecordValue As New AppearanceObject
        Public ReadOnly Property ReadOnlyRow As New AppearanceObject
        Public ReadOnly Property RecordValue As New AppearanceObject
        Public ReadOnly Property RowHeaderPanel As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class PGridOptionsView
        Public Property FixRowHeaderPanelWidth As Boolean
    End Class

    Public Class RepositoryItemCollection
        Inherits List(Of RepositoryItem)
    End Class

    Public Class VGridRows
        Inherits System.Collections.ObjectModel.Collection(Of BaseRow)

        Private ReadOnly mGrid As PropertyGridControl

        Friend Sub New(ByVal grid As PropertyGridControl)
            mGrid = grid
        End Sub

        Public Sub AddRange(ByVal rows As BaseRow())
            For Each row As BaseRow In rows
                Add(row)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseRow)
            MyBase.InsertItem(index, item)
            mGrid.RowsChanged()
        End Sub
    End Class

    ''' <summary>
    ''' Rows in the order added: the caption on the left, the value's editor on the right. An edit
    ''' raises CellValueChanging while the value changes, then writes the value, converted to the
    ''' property's type, to the SelectedObject and raises CellValueChanged.
    ''' </summary>
    Public Class PropertyGridControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        ''' <summary>
        ''' Handlers of this event can only change the value's font through e.Appearance.
        ''' DevExpress's event also gives the cell's graphics and bounds, so that a handler can
        ''' paint the cell itself.
        ''' </summary>
        Public Event CustomDrawRowValueCell As CustomDrawRowValueCellEventHandler

        Private mSelectedObject As Object
        Private mInitializing As Boolean
        Private mUpdateCount As Integer
        Private mLoading As Boolean
        Private mPendingRow As BaseRow
        ''' <summary>
        ''' Unlike DevExpress, which draws every cell itself and opens one in-place editor only in
        ''' the focused cell, this grid keeps a caption label and a Windows Forms editor control for
        ''' each row, created once in RowsChanged and kept in these two dictionaries.
        ''' </summary>
        Private ReadOnly mCaptions As New Dictionary(Of BaseRow, Label)
        Private ReadOnly mEditors As New Dictionary(Of BaseRow, Control)

        Public ReadOnly Property Appearance As New PGridAppearanceCollection
        Public ReadOnly Property OptionsView As New PGridOptionsView
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property Rows As VGridRows
        Public Property RecordWidth As Integer = 100
        Public Property RowHeaderWidth As Integer = 100

        Public Sub New()
            Rows = New VGridRows(Me)
            AutoScroll = True
        End Sub

        Public Property SelectedObject As Object
            Get
                Return mSelectedObject
            End Get
            Set(ByVal value As Object)
                CloseEditor()
                mSelectedObject = value
                LoadValues()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            mInitializing = False
            RowsChanged()
        End Sub

        Public Sub BeginUpdate()
            mUpdateCount += 1
            SuspendLayout()
        End Sub

        Public Sub EndUpdate()
            If mUpdateCount = 0 Then Return
            mUpdateCount -= 1
            ResumeLayout()
            If mUpdateCount = 0 Then LoadValues()
        End Sub

        ''' <summary>
        ''' Reads every row's value again from the SelectedObject.
        ''' </summary>
        Public Overrides Sub Refresh()
            LoadValues()
            MyBase.Refresh()
        End Sub

        ''' <summary>
        ''' Writes the value being edited, if any.
        ''' </summary>
        Public Sub CloseEditor()
            If mPendingRow IsNot Nothing Then Commit(mPendingRow, mEditors(mPendingRow).Text)
        End Sub

        ''' <summary>
        ''' Makes a caption and an editor for each row, the editor as its RowEdit says.
        ''' </summary>
        Friend Sub RowsChanged()
            If mInitializing Then Return
            For Each row As BaseRow In Rows
                If mEditors.ContainsKey(row) Then Continue For
                Dim caption As New Label With {.AutoEllipsis = True, .TextAlign = ContentAlignment.MiddleLeft, .BorderStyle = BorderStyle.FixedSingle}
                Dim editor As Control = CreateEditor(row)
                editor.Name = row.Name
                mCaptions(row) = caption
                mEditors(row) = editor
                Controls.Add(caption)
                Controls.Add(editor)
            Next
            LoadValues()
            PerformLayout()
        End Sub

        Private Function CreateEditor(ByVal row As BaseRow) As Control
            Dim item As RepositoryItem = row.Properties.RowEdit
            If TypeOf item Is RepositoryItemCheckEdit Then
                Dim check As New CheckBox
                AddHandler check.CheckedChanged, Sub() Edited(row, check.Checked, True)
                Return check
            ElseIf TypeOf item Is RepositoryItemComboBox Then
                Dim combo As New ComboBox
                If CType(item, RepositoryItemComboBox).TextEditStyle = TextEditStyles.DisableTextEditor Then
                    combo.DropDownStyle = ComboBoxStyle.DropDownList
                Else
                    AddHandler combo.TextChanged, Sub() Edited(row, combo.Text, False)
                    AddHandler combo.KeyDown, AddressOf EditorKeyDown
                    AddHandler combo.Leave, Sub() CloseEditor()
                End If
                AddHandler combo.SelectedIndexChanged, Sub() If combo.SelectedIndex >= 0 Then Edited(row, combo.SelectedItem, True)
                Return combo
            End If
            Dim text As New TextBox
            If TypeOf item Is RepositoryItemMemoEdit Then
                text.Multiline = True
                text.AcceptsReturn = True
            Else
                AddHandler text.KeyDown, AddressOf EditorKeyDown
            End If
            Dim textEdit As RepositoryItemTextEdit = TryCast(item, RepositoryItemTextEdit)
            If textEdit IsNot Nothing Then
                AddHandler text.KeyPress, Sub(sender As Object, e As KeyPressEventArgs)
                                              textEdit.RaiseKeyPress(sender, e)
                                              If e.KeyChar = ChrW(0) Then e.Handled = True
                                          End Sub
            End If
            AddHandler text.TextChanged, Sub() Edited(row, text.Text, False)
            AddHandler text.Leave, Sub() CloseEditor()
            Return text
        End Function

        Private Sub EditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                CloseEditor()
                e.Handled = True
            End If
        End Sub

        ''' <summary>
        ''' A change typed or picked in an editor: CellValueChanging first, then the value is
        ''' written at once, or held until the editor closes.
        ''' </summary>
        Private Sub Edited(ByVal row As BaseRow, ByVal value As Object, ByVal writeNow As Boolean)
            If mLoading Then Return
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(row, value))
            If writeNow Then
                Commit(row, value)
            Else
                mPendingRow = row
            End If
        End Sub

        Private Sub Commit(ByVal row As BaseRow, ByVal value As Object)
            mPendingRow = Nothing
            Dim target As PropertyInfo = FieldProperty(row)
            If target IsNot Nothing AndAlso target.CanWrite Then
                Dim converted As Object
                Try
                    converted = ConvertValue(value, target.PropertyType)
                    target.SetValue(mSelectedObject, converted, Nothing)
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is OverflowException
                    ' a value the property cannot take is dropped
                    LoadValues()
                    Return
                End Try
                RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(row, converted))
            End If
            LoadValues()
        End Sub

        Private Shared Function ConvertValue(ByVal value As Object, ByVal type As Type) As Object
            If value Is Nothing OrElse type.IsInstanceOfType(value) Then Return value
            If type.IsEnum Then
                If TypeOf value Is String Then Return [Enum].Parse(type, CStr(value))
                Return [Enum].ToObject(type, value)
            End If
            Return Convert.ChangeType(value, type, Globalization.CultureInfo.CurrentCulture)
        End Function

        Private Function FieldProperty(ByVal row As BaseRow) As PropertyInfo
            If mSelectedObject Is Nothing OrElse String.IsNullOrEmpty(row.Properties.FieldName) Then Return Nothing
            Return mSelectedObject.GetType().GetProperty(row.Properties.FieldName)
        End Function

        ''' <summary>
        ''' Shows each row's caption and value, sets whether it can be edited, and lets
        ''' CustomDrawRowValueCell choose the value's font.
        ''' </summary>
        Private Sub LoadValues()
            If mUpdateCount > 0 OrElse mInitializing Then Return
            mLoading = True
            mPendingRow = Nothing
            Try
                For Each row As BaseRow In Rows
                    If Not mEditors.ContainsKey(row) Then Continue For
                    mCaptions(row).Text = row.Properties.Caption
                    Dim editor As Control = mEditors(row)
                    Dim target As PropertyInfo = FieldProperty(row)
                    Dim value As Object = If(target Is Nothing, Nothing, target.GetValue(mSelectedObject, Nothing))
                    Dim canEdit As Boolean = row.Enabled AndAlso Not row.Properties.ReadOnly AndAlso target IsNot Nothing
                    ShowValue(row, editor, value, canEdit)
                    Dim font As Font = If(If(row.Properties.RowEdit Is Nothing, Nothing, row.Properties.RowEdit.Appearance.Font), If(row.Appearance.Font, Me.Font))
                    Dim args As New CustomDrawRowValueCellEventArgs(row, New AppearanceObject With {.Font = font})
                    RaiseEvent CustomDrawRowValueCell(Me, args)
                    editor.Font = If(args.Appearance.Font, font)
                Next
            Finally
                mLoading = False
            End Try
        End Sub

        Private Shared Sub ShowValue(ByVal row As BaseRow, ByVal editor As Control, ByVal value As Object, ByVal canEdit As Boolean)
            Dim check As CheckBox = TryCast(editor, CheckBox)
            Dim combo As ComboBox = TryCast(editor, ComboBox)
            Dim text As TextBox = TryCast(editor, TextBox)
            If check IsNot Nothing Then
                check.Checked = TypeOf value Is Boolean AndAlso CBool(value)
                check.AutoCheck = canEdit
            ElseIf combo IsNot Nothing Then
                combo.Items.Clear()
                For Each item As Object In CType(row.Properties.RowEdit, RepositoryItemComboBox).Items
                    combo.Items.Add(item)
                Next
                combo.SelectedIndex = If(value Is Nothing, -1, combo.Items.IndexOf(value))
                If combo.SelectedIndex < 0 AndAlso combo.DropDownStyle = ComboBoxStyle.DropDown Then combo.Text = If(value Is Nothing, "", value.ToString())
                combo.Enabled = canEdit
            Else
                text.Text = If(value Is Nothing, "", value.ToString())
                text.ReadOnly = Not canEdit
            End If
            If Not row.Enabled Then editor.Enabled = False
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim top As Integer = AutoScrollPosition.Y
            Dim total As Integer = 0
            For Each row As BaseRow In Rows
                total += RowHeight(row)
            Next
            ' leaves room for the vertical scroll bar, so that no horizontal one is needed
            Dim valueWidth As Integer = Math.Max(Width - RowHeaderWidth - If(total > Height, SystemInformation.VerticalScrollBarWidth, 0), 20)
            For Each row As BaseRow In Rows
                If Not mEditors.ContainsKey(row) Then Continue For
                Dim height As Integer = RowHeight(row)
                mCaptions(row).Bounds = New Rectangle(0, top, RowHeaderWidth, height)
                mEditors(row).Bounds = New Rectangle(RowHeaderWidth, top, valueWidth, height)
                top += height
            Next
        End Sub

        Private Shared Function RowHeight(ByVal row As BaseRow) As Integer
            Return If(row.Height > 0, row.Height, 20)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraVerticalGrid.Rows

    Public Class RowProperties
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property RowEdit As RepositoryItem
        Public Property [ReadOnly] As Boolean
        Public Property Value As Object
    End Class

    Public Class BaseRow
        Public Property Name As String = ""
        Public ReadOnly Property Properties As New RowProperties
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property Height As Integer
        Public Property Enabled As Boolean = True
        ''' <summary>
        ''' Expanded is stored but never read, and rows here have no child rows. In DevExpress,
        ''' Expanded shows or hides a row's child rows.
        ''' </summary>
        Public Property Expanded As Boolean = True
    End Class

    Public Class EditorRow
        Inherits BaseRow
    End Class

End Namespace

Namespace DevExpress.XtraVerticalGrid.Events

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As BaseRow
        Public ReadOnly Property Value As Object

        Public Sub New(ByVal row As BaseRow, ByVal value As Object)
            Me.Row = row
            Me.Value = value
        End Sub
    End Class

    Public Class CustomDrawRowValueCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As BaseRow
        Public ReadOnly Property Appearance As AppearanceObject

        Public Sub New(ByVal row As BaseRow, ByVal appearance As AppearanceObject)
            Me.Row = row
            Me.Appearance = appearance
        End Sub
    End Class

    Public Delegate Sub CellValueChangedEventHandler(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
    Public Delegate Sub CustomDrawRowValueCellEventHandler(ByVal sender As Object, ByVal e As CustomDrawRowValueCellEventArgs)

End Namespace
