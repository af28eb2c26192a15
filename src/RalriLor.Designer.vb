Partial Class RalriLor
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RalriLor))
        Me.TreeListMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.contextMenuItemAccept = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuItemAcceptAll = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuItemMerge = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuItemNoteSplit = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuItemQtyMerge = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuItemQtySplit = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuItemSpecialSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.contextMenuItemSelectExtraction = New System.Windows.Forms.ToolStripMenuItem
        Me.contextMenuItemKey = New System.Windows.Forms.ToolStripMenuItem
        Me.mPropGrid = New DevExpress.XtraVerticalGrid.PropertyGridControl
        Me.memoEditComments = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.checkEditKey = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.checkEditReference = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.checkEditSelected = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.cboClassifications = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.cboAQL = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.cboMethods = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.cboQty = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.textEditQty = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.cboProcesses = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.memoEditValue = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.rowSelected = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowCharNumber = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowValue = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowUnits = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowSubType = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowKey = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowReference = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowPlusTol = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowMinusTol = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowUpperLimit = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowLowerLimit = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowComment = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowProcess = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowSheet = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowView = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowClassification = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowConfiguration = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowMethod = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowAQL = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowSampleSize = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowAccept = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowReject = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.toolStripCharMgr = New System.Windows.Forms.ToolStrip
        Me.btnCreateNewProject = New System.Windows.Forms.ToolStripButton
        Me.btnSaveProject = New System.Windows.Forms.ToolStripButton
        Me.btnBalloonDocument = New System.Windows.Forms.ToolStripButton
        Me.btnExportToExcel = New System.Windows.Forms.ToolStripButton
        Me.btnExportToNetInspect = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRedoExtract = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnHelp = New System.Windows.Forms.ToolStripButton
        Me.btnExpand = New System.Windows.Forms.ToolStripButton
        Me.btnCollapse = New System.Windows.Forms.ToolStripButton
        Me.TreeNodeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.TreeDockPanel = New DevExpress.XtraBars.Docking.DockPanel
        Me.TreeDockPanel_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.toolStripCharTree = New System.Windows.Forms.ToolStrip
        Me.PropertiesDockPanel = New DevExpress.XtraBars.Docking.DockPanel
        Me.PropertiesDockPanel_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.AlertControl1 = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.lblDrariVia = New DevExpress.XtraEditors.LabelControl
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TreeListMenuStrip.SuspendLayout()
        CType(Me.mPropGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoEditComments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkEditKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkEditReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkEditSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboClassifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAQL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMethods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textEditQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProcesses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoEditValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolStripCharMgr.SuspendLayout()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TreeDockPanel.SuspendLayout()
        Me.TreeDockPanel_Container.SuspendLayout()
        Me.toolStripCharTree.SuspendLayout()
        Me.PropertiesDockPanel.SuspendLayout()
        Me.PropertiesDockPanel_Container.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeListMenuStrip
        '
        Me.TreeListMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.contextMenuItemAccept, Me.contextMenuItemAcceptAll, Me.contextMenuItemMerge, Me.contextMenuItemNoteSplit, Me.contextMenuItemQtyMerge, Me.contextMenuItemQtySplit, Me.contextMenuItemSpecialSeparator, Me.contextMenuItemSelectExtraction, Me.contextMenuItemKey})
        Me.TreeListMenuStrip.Name = "TreeListMenuStrip"
        Me.TreeListMenuStrip.Size = New System.Drawing.Size(272, 186)
        '
        'contextMenuItemAccept
        '
        Me.contextMenuItemAccept.Name = "contextMenuItemAccept"
        Me.contextMenuItemAccept.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemAccept.Text = "Accept Change"
        '
        'contextMenuItemAcceptAll
        '
        Me.contextMenuItemAcceptAll.Name = "contextMenuItemAcceptAll"
        Me.contextMenuItemAcceptAll.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemAcceptAll.Text = "Accept All"
        '
        'contextMenuItemMerge
        '
        Me.contextMenuItemMerge.Name = "contextMenuItemMerge"
        Me.contextMenuItemMerge.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemMerge.Text = "Merge Characteristics"
        '
        'contextMenuItemNoteSplit
        '
        Me.contextMenuItemNoteSplit.Name = "contextMenuItemNoteSplit"
        Me.contextMenuItemNoteSplit.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemNoteSplit.Text = "Explode Note..."
        '
        'contextMenuItemQtyMerge
        '
        Me.contextMenuItemQtyMerge.Name = "contextMenuItemQtyMerge"
        Me.contextMenuItemQtyMerge.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemQtyMerge.Text = "Merge Characteristics"
        '
        'contextMenuItemQtySplit
        '
        Me.contextMenuItemQtySplit.Name = "contextMenuItemQtySplit"
        Me.contextMenuItemQtySplit.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemQtySplit.Text = "Make Characteristic for Each Instance"
        '
        'contextMenuItemSpecialSeparator
        '
        Me.contextMenuItemSpecialSeparator.Name = "contextMenuItemSpecialSeparator"
        Me.contextMenuItemSpecialSeparator.Size = New System.Drawing.Size(268, 6)
        '
        'contextMenuItemSelectExtraction
        '
        Me.contextMenuItemSelectExtraction.CheckOnClick = True
        Me.contextMenuItemSelectExtraction.Name = "contextMenuItemSelectExtraction"
        Me.contextMenuItemSelectExtraction.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemSelectExtraction.Text = "Select for Inspection"
        '
        'contextMenuItemKey
        '
        Me.contextMenuItemKey.CheckOnClick = True
        Me.contextMenuItemKey.Name = "contextMenuItemKey"
        Me.contextMenuItemKey.Size = New System.Drawing.Size(271, 22)
        Me.contextMenuItemKey.Text = "Key"
        '
        'mPropGrid
        '
        Me.mPropGrid.Appearance.BandBorder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.BandBorder.Options.UseFont = True
        Me.mPropGrid.Appearance.Category.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.mPropGrid.Appearance.Category.BorderColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.mPropGrid.Appearance.Category.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.Category.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.mPropGrid.Appearance.Category.Options.UseBackColor = True
        Me.mPropGrid.Appearance.Category.Options.UseBorderColor = True
        Me.mPropGrid.Appearance.Category.Options.UseFont = True
        Me.mPropGrid.Appearance.Category.Options.UseForeColor = True
        Me.mPropGrid.Appearance.CategoryExpandButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.mPropGrid.Appearance.CategoryExpandButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.mPropGrid.Appearance.CategoryExpandButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.CategoryExpandButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.mPropGrid.Appearance.CategoryExpandButton.Options.UseBackColor = True
        Me.mPropGrid.Appearance.CategoryExpandButton.Options.UseBorderColor = True
        Me.mPropGrid.Appearance.CategoryExpandButton.Options.UseFont = True
        Me.mPropGrid.Appearance.CategoryExpandButton.Options.UseForeColor = True
        Me.mPropGrid.Appearance.DisabledRecordValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.DisabledRecordValue.Options.UseFont = True
        Me.mPropGrid.Appearance.DisabledRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.DisabledRow.Options.UseFont = True
        Me.mPropGrid.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.mPropGrid.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.mPropGrid.Appearance.Empty.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.Empty.Options.UseBackColor = True
        Me.mPropGrid.Appearance.Empty.Options.UseFont = True
        Me.mPropGrid.Appearance.ExpandButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.mPropGrid.Appearance.ExpandButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.mPropGrid.Appearance.ExpandButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.ExpandButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.mPropGrid.Appearance.ExpandButton.Options.UseBackColor = True
        Me.mPropGrid.Appearance.ExpandButton.Options.UseBorderColor = True
        Me.mPropGrid.Appearance.ExpandButton.Options.UseFont = True
        Me.mPropGrid.Appearance.ExpandButton.Options.UseForeColor = True
        Me.mPropGrid.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.mPropGrid.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.mPropGrid.Appearance.FocusedCell.Options.UseBackColor = True
        Me.mPropGrid.Appearance.FocusedCell.Options.UseFont = True
        Me.mPropGrid.Appearance.FocusedCell.Options.UseForeColor = True
        Me.mPropGrid.Appearance.FocusedRecord.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.mPropGrid.Appearance.FocusedRecord.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.FocusedRecord.Options.UseBackColor = True
        Me.mPropGrid.Appearance.FocusedRecord.Options.UseFont = True
        Me.mPropGrid.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.mPropGrid.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.mPropGrid.Appearance.FocusedRow.Options.UseBackColor = True
        Me.mPropGrid.Appearance.FocusedRow.Options.UseFont = True
        Me.mPropGrid.Appearance.FocusedRow.Options.UseForeColor = True
        Me.mPropGrid.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.mPropGrid.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.mPropGrid.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.mPropGrid.Appearance.HideSelectionRow.Options.UseFont = True
        Me.mPropGrid.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.mPropGrid.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.mPropGrid.Appearance.HorzLine.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.HorzLine.Options.UseBackColor = True
        Me.mPropGrid.Appearance.HorzLine.Options.UseFont = True
        Me.mPropGrid.Appearance.ModifiedRecordValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.ModifiedRecordValue.ForeColor = System.Drawing.Color.Black
        Me.mPropGrid.Appearance.ModifiedRecordValue.Options.UseFont = True
        Me.mPropGrid.Appearance.ModifiedRecordValue.Options.UseForeColor = True
        Me.mPropGrid.Appearance.ModifiedRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.ModifiedRow.ForeColor = System.Drawing.Color.Black
        Me.mPropGrid.Appearance.ModifiedRow.Options.UseFont = True
        Me.mPropGrid.Appearance.ModifiedRow.Options.UseForeColor = True
        Me.mPropGrid.Appearance.PressedRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.PressedRow.ForeColor = System.Drawing.Color.Black
        Me.mPropGrid.Appearance.PressedRow.Options.UseFont = True
        Me.mPropGrid.Appearance.PressedRow.Options.UseForeColor = True
        Me.mPropGrid.Appearance.ReadOnlyRecordValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.ReadOnlyRecordValue.ForeColor = System.Drawing.Color.Black
        Me.mPropGrid.Appearance.ReadOnlyRecordValue.Options.UseFont = True
        Me.mPropGrid.Appearance.ReadOnlyRecordValue.Options.UseForeColor = True
        Me.mPropGrid.Appearance.ReadOnlyRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.ReadOnlyRow.ForeColor = System.Drawing.Color.Black
        Me.mPropGrid.Appearance.ReadOnlyRow.Options.UseFont = True
        Me.mPropGrid.Appearance.ReadOnlyRow.Options.UseForeColor = True
        Me.mPropGrid.Appearance.RecordValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.mPropGrid.Appearance.RecordValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.RecordValue.ForeColor = System.Drawing.Color.Black
        Me.mPropGrid.Appearance.RecordValue.Options.UseBackColor = True
        Me.mPropGrid.Appearance.RecordValue.Options.UseFont = True
        Me.mPropGrid.Appearance.RecordValue.Options.UseForeColor = True
        Me.mPropGrid.Appearance.RowHeaderPanel.BackColor = System.Drawing.Color.Lavender
        Me.mPropGrid.Appearance.RowHeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.mPropGrid.Appearance.RowHeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.RowHeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.mPropGrid.Appearance.RowHeaderPanel.Options.UseBackColor = True
        Me.mPropGrid.Appearance.RowHeaderPanel.Options.UseBorderColor = True
        Me.mPropGrid.Appearance.RowHeaderPanel.Options.UseFont = True
        Me.mPropGrid.Appearance.RowHeaderPanel.Options.UseForeColor = True
        Me.mPropGrid.Appearance.RowHeaderPanel.Options.UseTextOptions = True
        Me.mPropGrid.Appearance.RowHeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.mPropGrid.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.mPropGrid.Appearance.VertLine.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Appearance.VertLine.Options.UseBackColor = True
        Me.mPropGrid.Appearance.VertLine.Options.UseFont = True
        Me.mPropGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mPropGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mPropGrid.Location = New System.Drawing.Point(0, 0)
        Me.mPropGrid.Name = "mPropGrid"
        Me.mPropGrid.OptionsView.FixRowHeaderPanelWidth = True
        Me.mPropGrid.RecordWidth = 77
        Me.mPropGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.memoEditComments, Me.checkEditKey, Me.checkEditReference, Me.checkEditSelected, Me.cboClassifications, Me.cboAQL, Me.cboMethods, Me.cboQty, Me.textEditQty, Me.cboProcesses, Me.memoEditValue})
        Me.mPropGrid.RowHeaderWidth = 123
        Me.mPropGrid.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowSelected, Me.rowCharNumber, Me.rowQty, Me.rowValue, Me.rowUnits, Me.rowSubType, Me.rowKey, Me.rowReference, Me.rowPlusTol, Me.rowMinusTol, Me.rowUpperLimit, Me.rowLowerLimit, Me.rowComment, Me.rowProcess, Me.rowSheet, Me.rowView, Me.rowClassification, Me.rowConfiguration, Me.rowMethod, Me.rowAQL, Me.rowSampleSize, Me.rowAccept, Me.rowReject})
        Me.mPropGrid.Size = New System.Drawing.Size(229, 234)
        Me.mPropGrid.TabIndex = 0
        '
        'memoEditComments
        '
        Me.memoEditComments.Name = "memoEditComments"
        '
        'checkEditKey
        '
        Me.checkEditKey.AutoHeight = False
        Me.checkEditKey.Name = "checkEditKey"
        '
        'checkEditReference
        '
        Me.checkEditReference.AutoHeight = False
        Me.checkEditReference.Name = "checkEditReference"
        '
        'checkEditSelected
        '
        Me.checkEditSelected.AutoHeight = False
        Me.checkEditSelected.Name = "checkEditSelected"
        '
        'cboClassifications
        '
        Me.cboClassifications.AutoHeight = False
        Me.cboClassifications.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboClassifications.Name = "cboClassifications"
        Me.cboClassifications.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'cboAQL
        '
        Me.cboAQL.AutoHeight = False
        Me.cboAQL.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAQL.Name = "cboAQL"
        Me.cboAQL.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'cboMethods
        '
        Me.cboMethods.AutoHeight = False
        Me.cboMethods.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMethods.Name = "cboMethods"
        Me.cboMethods.ValidateOnEnterKey = True
        '
        'cboQty
        '
        Me.cboQty.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.cboQty.AutoHeight = False
        Me.cboQty.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboQty.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cboQty.Name = "cboQty"
        '
        'textEditQty
        '
        Me.textEditQty.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.textEditQty.AutoHeight = False
        Me.textEditQty.Name = "textEditQty"
        '
        'cboProcesses
        '
        Me.cboProcesses.AutoHeight = False
        Me.cboProcesses.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProcesses.Name = "cboProcesses"
        Me.cboProcesses.ValidateOnEnterKey = True
        '
        'memoEditValue
        '
        Me.memoEditValue.Appearance.Font = New System.Drawing.Font(GDT_NOFRAMES_FONT, 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.memoEditValue.Appearance.Options.UseFont = True
        Me.memoEditValue.Name = "memoEditValue"
        '
        'rowSelected
        '
        Me.rowSelected.Name = "rowSelected"
        Me.rowSelected.Properties.Caption = "Selected"
        Me.rowSelected.Properties.FieldName = "Selected"
        Me.rowSelected.Properties.RowEdit = Me.checkEditSelected
        '
        'rowCharNumber
        '
        Me.rowCharNumber.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowCharNumber.Appearance.Options.UseFont = True
        Me.rowCharNumber.Name = "rowCharNumber"
        Me.rowCharNumber.Properties.Caption = "Char #"
        Me.rowCharNumber.Properties.FieldName = "AttributeNumber"
        Me.rowCharNumber.Properties.ReadOnly = True
        '
        'rowQty
        '
        Me.rowQty.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowQty.Appearance.Options.UseFont = True
        Me.rowQty.Name = "rowQty"
        Me.rowQty.Properties.Caption = "Quantity"
        Me.rowQty.Properties.FieldName = "AttributeOccurrences"
        Me.rowQty.Properties.RowEdit = Me.textEditQty
        '
        'rowValue
        '
        Me.rowValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowValue.Appearance.Options.UseFont = True
        Me.rowValue.Appearance.Options.UseTextOptions = True
        Me.rowValue.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.rowValue.Height = 22
        Me.rowValue.Name = "rowValue"
        Me.rowValue.Properties.Caption = "Value"
        Me.rowValue.Properties.FieldName = "ValueString"
        Me.rowValue.Properties.RowEdit = Me.memoEditValue
        Me.rowValue.Properties.Value = AppStrings.test
        '
        'rowUnits
        '
        Me.rowUnits.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowUnits.Appearance.Options.UseFont = True
        Me.rowUnits.Enabled = False
        Me.rowUnits.Name = "rowUnits"
        Me.rowUnits.Properties.Caption = "Units"
        Me.rowUnits.Properties.FieldName = "UnitsStr"
        Me.rowUnits.Properties.ReadOnly = True
        '
        'rowSubType
        '
        Me.rowSubType.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowSubType.Appearance.Options.UseFont = True
        Me.rowSubType.Expanded = False
        Me.rowSubType.Name = "rowSubType"
        Me.rowSubType.Properties.Caption = "SubType"
        Me.rowSubType.Properties.FieldName = "SubType"
        Me.rowSubType.Properties.ReadOnly = True
        '
        'rowKey
        '
        Me.rowKey.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowKey.Appearance.Options.UseFont = True
        Me.rowKey.Name = "rowKey"
        Me.rowKey.Properties.Caption = "Key"
        Me.rowKey.Properties.FieldName = "Key"
        Me.rowKey.Properties.RowEdit = Me.checkEditKey
        '
        'rowReference
        '
        Me.rowReference.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowReference.Appearance.Options.UseFont = True
        Me.rowReference.Name = "rowReference"
        Me.rowReference.Properties.Caption = "Reference"
        Me.rowReference.Properties.FieldName = "Reference"
        Me.rowReference.Properties.RowEdit = Me.checkEditReference
        '
        'rowPlusTol
        '
        Me.rowPlusTol.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowPlusTol.Appearance.Options.UseFont = True
        Me.rowPlusTol.Name = "rowPlusTol"
        Me.rowPlusTol.Properties.Caption = "Plus Tol"
        Me.rowPlusTol.Properties.FieldName = "PlusTolValueStr"
        '
        'rowMinusTol
        '
        Me.rowMinusTol.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowMinusTol.Appearance.Options.UseFont = True
        Me.rowMinusTol.Name = "rowMinusTol"
        Me.rowMinusTol.Properties.Caption = "Minus Tol"
        Me.rowMinusTol.Properties.FieldName = "MinusTolValueStr"
        '
        'rowUpperLimit
        '
        Me.rowUpperLimit.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowUpperLimit.Appearance.Options.UseFont = True
        Me.rowUpperLimit.Name = "rowUpperLimit"
        Me.rowUpperLimit.Properties.Caption = "Upper Limit"
        Me.rowUpperLimit.Properties.FieldName = "DimUpperLimitStr"
        '
        'rowLowerLimit
        '
        Me.rowLowerLimit.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowLowerLimit.Appearance.Options.UseFont = True
        Me.rowLowerLimit.Name = "rowLowerLimit"
        Me.rowLowerLimit.Properties.Caption = "LowerLimit"
        Me.rowLowerLimit.Properties.FieldName = "DimLowerLimitStr"
        '
        'rowComment
        '
        Me.rowComment.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowComment.Appearance.Options.UseFont = True
        Me.rowComment.Height = 40
        Me.rowComment.Name = "rowComment"
        Me.rowComment.Properties.Caption = "Comment"
        Me.rowComment.Properties.FieldName = "Comment"
        Me.rowComment.Properties.RowEdit = Me.memoEditComments
        '
        'rowProcess
        '
        Me.rowProcess.Name = "rowProcess"
        Me.rowProcess.Properties.Caption = "Process"
        Me.rowProcess.Properties.FieldName = "Process"
        Me.rowProcess.Properties.RowEdit = Me.cboProcesses
        '
        'rowSheet
        '
        Me.rowSheet.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowSheet.Appearance.Options.UseFont = True
        Me.rowSheet.Enabled = False
        Me.rowSheet.Name = "rowSheet"
        Me.rowSheet.Properties.Caption = "Sheet"
        Me.rowSheet.Properties.FieldName = "Sheet"
        Me.rowSheet.Properties.ReadOnly = True
        '
        'rowView
        '
        Me.rowView.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowView.Appearance.Options.UseFont = True
        Me.rowView.Enabled = False
        Me.rowView.Name = "rowView"
        Me.rowView.Properties.Caption = "View"
        Me.rowView.Properties.FieldName = "View"
        Me.rowView.Properties.ReadOnly = True
        '
        'rowClassification
        '
        Me.rowClassification.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowClassification.Appearance.Options.UseFont = True
        Me.rowClassification.Name = "rowClassification"
        Me.rowClassification.Properties.Caption = "Classification"
        Me.rowClassification.Properties.FieldName = "Classification"
        Me.rowClassification.Properties.RowEdit = Me.cboClassifications
        '
        'rowConfiguration
        '
        Me.rowConfiguration.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowConfiguration.Appearance.Options.UseFont = True
        Me.rowConfiguration.Enabled = False
        Me.rowConfiguration.Name = "rowConfiguration"
        Me.rowConfiguration.Properties.Caption = "Configuration"
        Me.rowConfiguration.Properties.FieldName = "OperationName"
        Me.rowConfiguration.Properties.ReadOnly = True
        '
        'rowMethod
        '
        Me.rowMethod.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowMethod.Appearance.Options.UseFont = True
        Me.rowMethod.Name = "rowMethod"
        Me.rowMethod.Properties.Caption = "Method"
        Me.rowMethod.Properties.FieldName = "InspectionMethod"
        Me.rowMethod.Properties.RowEdit = Me.cboMethods
        '
        'rowAQL
        '
        Me.rowAQL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowAQL.Appearance.Options.UseFont = True
        Me.rowAQL.Name = "rowAQL"
        Me.rowAQL.Properties.Caption = "AQL"
        Me.rowAQL.Properties.FieldName = "AQL"
        Me.rowAQL.Properties.RowEdit = Me.cboAQL
        '
        'rowSampleSize
        '
        Me.rowSampleSize.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowSampleSize.Appearance.Options.UseFont = True
        Me.rowSampleSize.Enabled = False
        Me.rowSampleSize.Name = "rowSampleSize"
        Me.rowSampleSize.Properties.Caption = "Sample Size"
        Me.rowSampleSize.Properties.FieldName = "SampleSize"
        Me.rowSampleSize.Properties.ReadOnly = True
        '
        'rowAccept
        '
        Me.rowAccept.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowAccept.Appearance.Options.UseFont = True
        Me.rowAccept.Enabled = False
        Me.rowAccept.Name = "rowAccept"
        Me.rowAccept.Properties.Caption = "Accept"
        Me.rowAccept.Properties.FieldName = "Accept"
        Me.rowAccept.Properties.ReadOnly = True
        '
        'rowReject
        '
        Me.rowReject.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rowReject.Appearance.Options.UseFont = True
        Me.rowReject.Enabled = False
        Me.rowReject.Name = "rowReject"
        Me.rowReject.Properties.Caption = "Reject"
        Me.rowReject.Properties.FieldName = "Reject"
        Me.rowReject.Properties.ReadOnly = True
        '
        'toolStripCharMgr
        '
        Me.toolStripCharMgr.AutoSize = False
        Me.toolStripCharMgr.BackColor = System.Drawing.Color.Transparent
        Me.toolStripCharMgr.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolStripCharMgr.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.toolStripCharMgr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCreateNewProject, Me.btnSaveProject, Me.btnBalloonDocument, Me.btnExportToExcel, Me.btnExportToNetInspect, Me.ToolStripSeparator1, Me.btnRedoExtract, Me.ToolStripSeparator2, Me.btnHelp})
        Me.toolStripCharMgr.Location = New System.Drawing.Point(0, 28)
        Me.toolStripCharMgr.Name = "toolStripCharMgr"
        Me.toolStripCharMgr.Padding = New System.Windows.Forms.Padding(3)
        Me.toolStripCharMgr.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolStripCharMgr.Size = New System.Drawing.Size(235, 32)
        Me.toolStripCharMgr.TabIndex = 2
        '
        'btnCreateNewProject
        '
        Me.btnCreateNewProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCreateNewProject.Image = CType(resources.GetObject("btnCreateNewProject.Image"), System.Drawing.Image)
        Me.btnCreateNewProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCreateNewProject.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCreateNewProject.Name = "btnCreateNewProject"
        Me.btnCreateNewProject.Size = New System.Drawing.Size(28, 26)
        '
        'btnSaveProject
        '
        Me.btnSaveProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSaveProject.Image = CType(resources.GetObject("btnSaveProject.Image"), System.Drawing.Image)
        Me.btnSaveProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSaveProject.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSaveProject.Name = "btnSaveProject"
        Me.btnSaveProject.Size = New System.Drawing.Size(28, 26)
        Me.btnSaveProject.Visible = False
        '
        'btnBalloonDocument
        '
        Me.btnBalloonDocument.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBalloonDocument.Enabled = False
        Me.btnBalloonDocument.Image = CType(resources.GetObject("btnBalloonDocument.Image"), System.Drawing.Image)
        Me.btnBalloonDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBalloonDocument.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBalloonDocument.Name = "btnBalloonDocument"
        Me.btnBalloonDocument.Size = New System.Drawing.Size(28, 26)
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportToExcel.Enabled = False
        Me.btnExportToExcel.Image = CType(resources.GetObject("btnExportToExcel.Image"), System.Drawing.Image)
        Me.btnExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportToExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(28, 26)
        '
        'btnExportToNetInspect
        '
        Me.btnExportToNetInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportToNetInspect.Enabled = False
        Me.btnExportToNetInspect.Image = CType(resources.GetObject("btnExportToNetInspect.Image"), System.Drawing.Image)
        Me.btnExportToNetInspect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportToNetInspect.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExportToNetInspect.Name = "btnExportToNetInspect"
        Me.btnExportToNetInspect.Size = New System.Drawing.Size(28, 26)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'btnRedoExtract
        '
        Me.btnRedoExtract.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRedoExtract.Enabled = False
        Me.btnRedoExtract.Image = CType(resources.GetObject("btnRedoExtract.Image"), System.Drawing.Image)
        Me.btnRedoExtract.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRedoExtract.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRedoExtract.Name = "btnRedoExtract"
        Me.btnRedoExtract.Size = New System.Drawing.Size(28, 26)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 26)
        '
        'btnExpand
        '
        Me.btnExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExpand.Image = CType(resources.GetObject("btnExpand.Image"), System.Drawing.Image)
        Me.btnExpand.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExpand.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(22, 20)
        '
        'btnCollapse
        '
        Me.btnCollapse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCollapse.Image = CType(resources.GetObject("btnCollapse.Image"), System.Drawing.Image)
        Me.btnCollapse.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnCollapse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCollapse.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCollapse.Name = "btnCollapse"
        Me.btnCollapse.Size = New System.Drawing.Size(22, 20)
        '
        'TreeNodeImageList
        '
        Me.TreeNodeImageList.ImageStream = CType(resources.GetObject("TreeNodeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeNodeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeNodeImageList.Images.SetKeyName(0, "horizontaldimensions.png")
        Me.TreeNodeImageList.Images.SetKeyName(1, "geometrictolerance.png")
        Me.TreeNodeImageList.Images.SetKeyName(2, "note.png")
        Me.TreeNodeImageList.Images.SetKeyName(3, "verticaldimensions.png")
        Me.TreeNodeImageList.Images.SetKeyName(4, "weld.png")
        Me.TreeNodeImageList.Images.SetKeyName(5, "surfacefinish.png")
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Black"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.AppearancesDocking.PanelCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesDocking.PanelCaption.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesDocking.PanelCaption.Options.UseTextOptions = True
        Me.BarAndDockingController1.AppearancesDocking.PanelCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BarAndDockingController1.AppearancesDocking.PanelCaptionActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesDocking.PanelCaptionActive.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesDocking.PanelCaptionActive.Options.UseTextOptions = True
        Me.BarAndDockingController1.AppearancesDocking.PanelCaptionActive.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        '
        'DockManager1
        '
        Me.DockManager1.Controller = Me.BarAndDockingController1
        Me.DockManager1.DockingOptions.FloatOnDblClick = False
        Me.DockManager1.DockingOptions.ShowAutoHideButton = False
        Me.DockManager1.DockingOptions.ShowCloseButton = False
        Me.DockManager1.DockingOptions.ShowMaximizeButton = False
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.TreeDockPanel, Me.PropertiesDockPanel})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraEditors.LabelControl", "System.Windows.Forms.ToolStrip", "DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'TreeDockPanel
        '
        Me.TreeDockPanel.Controls.Add(Me.TreeDockPanel_Container)
        Me.TreeDockPanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Top
        Me.TreeDockPanel.FloatVertical = True
        Me.TreeDockPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeDockPanel.ID = New System.Guid("113beb2e-9271-408c-afd9-1adf564a2121")
        Me.TreeDockPanel.Location = New System.Drawing.Point(0, 60)
        Me.TreeDockPanel.Name = "TreeDockPanel"
        Me.TreeDockPanel.Options.AllowDockBottom = False
        Me.TreeDockPanel.Options.AllowDockLeft = False
        Me.TreeDockPanel.Options.AllowDockRight = False
        Me.TreeDockPanel.Options.AllowFloating = False
        Me.TreeDockPanel.Options.FloatOnDblClick = False
        Me.TreeDockPanel.Options.ShowAutoHideButton = False
        Me.TreeDockPanel.Options.ShowCloseButton = False
        Me.TreeDockPanel.Options.ShowMaximizeButton = False
        Me.TreeDockPanel.OriginalSize = New System.Drawing.Size(200, 272)
        Me.TreeDockPanel.Size = New System.Drawing.Size(235, 272)
        Me.TreeDockPanel.Text = "Characteristic Tree"
        '
        'TreeDockPanel_Container
        '
        Me.TreeDockPanel_Container.AutoScroll = True
        Me.TreeDockPanel_Container.Controls.Add(Me.toolStripCharTree)
        Me.TreeDockPanel_Container.Location = New System.Drawing.Point(3, 29)
        Me.TreeDockPanel_Container.Name = "TreeDockPanel_Container"
        Me.TreeDockPanel_Container.Size = New System.Drawing.Size(229, 240)
        Me.TreeDockPanel_Container.TabIndex = 0
        '
        'toolStripCharTree
        '
        Me.toolStripCharTree.BackColor = System.Drawing.Color.Transparent
        Me.toolStripCharTree.Dock = System.Windows.Forms.DockStyle.Left
        Me.toolStripCharTree.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolStripCharTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExpand, Me.btnCollapse})
        Me.toolStripCharTree.Location = New System.Drawing.Point(0, 0)
        Me.toolStripCharTree.Name = "toolStripCharTree"
        Me.toolStripCharTree.Padding = New System.Windows.Forms.Padding(0)
        Me.toolStripCharTree.Size = New System.Drawing.Size(23, 240)
        Me.toolStripCharTree.TabIndex = 0
        Me.toolStripCharTree.Text = "ToolStrip1"
        '
        'PropertiesDockPanel
        '
        Me.PropertiesDockPanel.Controls.Add(Me.PropertiesDockPanel_Container)
        Me.PropertiesDockPanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.PropertiesDockPanel.FloatVertical = True
        Me.PropertiesDockPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PropertiesDockPanel.ID = New System.Guid("7e8d9015-40b4-45b5-97a8-29a7f6b4aa0b")
        Me.PropertiesDockPanel.Location = New System.Drawing.Point(0, 332)
        Me.PropertiesDockPanel.Name = "PropertiesDockPanel"
        Me.PropertiesDockPanel.Options.AllowDockBottom = False
        Me.PropertiesDockPanel.Options.AllowDockFill = False
        Me.PropertiesDockPanel.Options.AllowDockLeft = False
        Me.PropertiesDockPanel.Options.AllowDockRight = False
        Me.PropertiesDockPanel.Options.AllowFloating = False
        Me.PropertiesDockPanel.Options.FloatOnDblClick = False
        Me.PropertiesDockPanel.Options.ShowAutoHideButton = False
        Me.PropertiesDockPanel.Options.ShowCloseButton = False
        Me.PropertiesDockPanel.Options.ShowMaximizeButton = False
        Me.PropertiesDockPanel.OriginalSize = New System.Drawing.Size(124, 482)
        Me.PropertiesDockPanel.Size = New System.Drawing.Size(235, 266)
        Me.PropertiesDockPanel.Text = "Properties"
        '
        'PropertiesDockPanel_Container
        '
        Me.PropertiesDockPanel_Container.Controls.Add(Me.mPropGrid)
        Me.PropertiesDockPanel_Container.Location = New System.Drawing.Point(3, 29)
        Me.PropertiesDockPanel_Container.Name = "PropertiesDockPanel_Container"
        Me.PropertiesDockPanel_Container.Size = New System.Drawing.Size(229, 234)
        Me.PropertiesDockPanel_Container.TabIndex = 0
        '
        'lblDrariVia
        '
        Me.lblDrariVia.Appearance.BackColor = System.Drawing.Color.LightGray
        Me.lblDrariVia.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrariVia.Appearance.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDrariVia.Appearance.Options.UseBackColor = True
        Me.lblDrariVia.Appearance.Options.UseFont = True
        Me.lblDrariVia.Appearance.Options.UseForeColor = True
        Me.lblDrariVia.Appearance.Options.UseTextOptions = True
        Me.lblDrariVia.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDrariVia.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDrariVia.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDrariVia.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDrariVia.Location = New System.Drawing.Point(0, 0)
        Me.lblDrariVia.Name = "lblDrariVia"
        Me.lblDrariVia.Size = New System.Drawing.Size(235, 28)
        Me.lblDrariVia.TabIndex = 3
        Me.lblDrariVia.Text = "DrariVia"
        '
        'RalriLor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PropertiesDockPanel)
        Me.Controls.Add(Me.TreeDockPanel)
        Me.Controls.Add(Me.toolStripCharMgr)
        Me.Controls.Add(Me.lblDrariVia)
        Me.MinimumSize = New System.Drawing.Size(235, 598)
        Me.Name = "RalriLor"
        Me.Size = New System.Drawing.Size(235, 598)
        Me.TreeListMenuStrip.ResumeLayout(False)
        CType(Me.mPropGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoEditComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkEditKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkEditReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkEditSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboClassifications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMethods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textEditQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProcesses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoEditValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolStripCharMgr.ResumeLayout(False)
        Me.toolStripCharMgr.PerformLayout()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TreeDockPanel.ResumeLayout(False)
        Me.TreeDockPanel_Container.ResumeLayout(False)
        Me.TreeDockPanel_Container.PerformLayout()
        Me.toolStripCharTree.ResumeLayout(False)
        Me.toolStripCharTree.PerformLayout()
        Me.PropertiesDockPanel.ResumeLayout(False)
        Me.PropertiesDockPanel_Container.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
