<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExtNoteExplosionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExtNoteExplosionForm))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.txtOriginalContents = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCurrentNote = New System.Windows.Forms.TextBox
        Me.contextMenuCADSymbols = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolStripMenuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuPasteP22 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripMenuItemInsertSymbolsHeader = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripInsertCADSymbolsSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripMenuItemFormSymbols = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemStraightness = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemFlatness = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemCircularity = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemCylindricity = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemGeneralSymbols = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemDiameter = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemPlusMinus = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemDegree = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemAllAround = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemHoleSymbols = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemCounterbore = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemCountersink = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemDepth = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemLocationSymbols = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemPosition = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemConcentricity = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemSymmetry = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemOrientationSymbols = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemAngularity = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemPerpendicularity = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemParallelism = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemProfileSymbols = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemLineProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemSurfaceProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemRunoutSymbols = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemLineRunout = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItemTotalRunout = New System.Windows.Forms.ToolStripMenuItem
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnAddNote = New System.Windows.Forms.Button
        Me.btnDeleteNote = New System.Windows.Forms.Button
        Me.btnInsert = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.noteContents = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.contextMenuCADSymbols.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 424)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(108, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(93, 25)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "O&K"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(207, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 25)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOriginalContents, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCurrentNote, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.DataGridView1, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(615, 472)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(319, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 6, 3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 14)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Exploded Notes:"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(316, 436)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(303, 31)
        Me.FlowLayoutPanel1.TabIndex = 12
        '
        'txtOriginalContents
        '
        Me.txtOriginalContents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOriginalContents.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOriginalContents.Location = New System.Drawing.Point(5, 30)
        Me.txtOriginalContents.MinimumSize = New System.Drawing.Size(300, 200)
        Me.txtOriginalContents.Multiline = True
        Me.txtOriginalContents.Name = "txtOriginalContents"
        Me.txtOriginalContents.Size = New System.Drawing.Size(303, 200)
        Me.txtOriginalContents.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 6, 3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 14)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Entire Note Contents:"
        '
        'txtCurrentNote
        '
        Me.txtCurrentNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCurrentNote.ContextMenuStrip = Me.contextMenuCADSymbols
        Me.txtCurrentNote.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrentNote.Location = New System.Drawing.Point(316, 277)
        Me.txtCurrentNote.MinimumSize = New System.Drawing.Size(280, 75)
        Me.txtCurrentNote.Multiline = True
        Me.txtCurrentNote.Name = "txtCurrentNote"
        Me.txtCurrentNote.Size = New System.Drawing.Size(303, 75)
        Me.txtCurrentNote.TabIndex = 17
        '
        'contextMenuCADSymbols
        '
        Me.contextMenuCADSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contextMenuCADSymbols.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuCut, Me.toolStripMenuItemCopy, Me.toolStripMenuItemPaste, Me.toolStripMenuPasteP22, Me.ToolStripSeparator3, Me.toolStripMenuItemInsertSymbolsHeader, Me.toolStripInsertCADSymbolsSeparator, Me.toolStripMenuItemFormSymbols, Me.toolStripMenuItemGeneralSymbols, Me.toolStripMenuItemHoleSymbols, Me.toolStripMenuItemLocationSymbols, Me.toolStripMenuItemOrientationSymbols, Me.toolStripMenuItemProfileSymbols, Me.toolStripMenuItemRunoutSymbols})
        Me.contextMenuCADSymbols.Name = "contextMenuCADSymbols"
        Me.contextMenuCADSymbols.ShowImageMargin = False
        Me.contextMenuCADSymbols.Size = New System.Drawing.Size(294, 302)
        Me.contextMenuCADSymbols.Text = "Insert Symbols"
        '
        'toolStripMenuCut
        '
        Me.toolStripMenuCut.Name = "toolStripMenuCut"
        Me.toolStripMenuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.toolStripMenuCut.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuCut.Text = "Cut"
        '
        'toolStripMenuItemCopy
        '
        Me.toolStripMenuItemCopy.Name = "toolStripMenuItemCopy"
        Me.toolStripMenuItemCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.toolStripMenuItemCopy.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemCopy.Text = "Copy"
        '
        'toolStripMenuItemPaste
        '
        Me.toolStripMenuItemPaste.Name = "toolStripMenuItemPaste"
        Me.toolStripMenuItemPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.toolStripMenuItemPaste.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemPaste.Text = "Paste"
        Me.toolStripMenuItemPaste.ToolTipText = "Use this paste if inserting normal text. Characters will be converted to P22 GDT f" & _
            "ont automatically."
        '
        'toolStripMenuPasteP22
        '
        Me.toolStripMenuPasteP22.Name = "toolStripMenuPasteP22"
        Me.toolStripMenuPasteP22.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.toolStripMenuPasteP22.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuPasteP22.Text = "Paste without Converting"
        Me.toolStripMenuPasteP22.ToolTipText = "Use this paste only if copying any characters using the DrariVia GDT font"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(290, 6)
        '
        'toolStripMenuItemInsertSymbolsHeader
        '
        Me.toolStripMenuItemInsertSymbolsHeader.BackColor = System.Drawing.SystemColors.MenuBar
        Me.toolStripMenuItemInsertSymbolsHeader.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemInsertSymbolsHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemInsertSymbolsHeader.Name = "toolStripMenuItemInsertSymbolsHeader"
        Me.toolStripMenuItemInsertSymbolsHeader.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemInsertSymbolsHeader.Text = "Insert CAD Symbol"
        '
        'toolStripInsertCADSymbolsSeparator
        '
        Me.toolStripInsertCADSymbolsSeparator.Name = "toolStripInsertCADSymbolsSeparator"
        Me.toolStripInsertCADSymbolsSeparator.Size = New System.Drawing.Size(290, 6)
        '
        'toolStripMenuItemFormSymbols
        '
        Me.toolStripMenuItemFormSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemFormSymbols.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItemStraightness, Me.toolStripMenuItemFlatness, Me.toolStripMenuItemCircularity, Me.toolStripMenuItemCylindricity})
        Me.toolStripMenuItemFormSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemFormSymbols.Name = "toolStripMenuItemFormSymbols"
        Me.toolStripMenuItemFormSymbols.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemFormSymbols.Text = "Form"
        '
        'toolStripMenuItemStraightness
        '
        Me.toolStripMenuItemStraightness.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemStraightness.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemStraightness.Name = "toolStripMenuItemStraightness"
        Me.toolStripMenuItemStraightness.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemStraightness.Text = "a"
        Me.toolStripMenuItemStraightness.ToolTipText = "Straightness"
        '
        'toolStripMenuItemFlatness
        '
        Me.toolStripMenuItemFlatness.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemFlatness.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemFlatness.Name = "toolStripMenuItemFlatness"
        Me.toolStripMenuItemFlatness.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemFlatness.Text = "b"
        Me.toolStripMenuItemFlatness.ToolTipText = "Flatness"
        '
        'toolStripMenuItemCircularity
        '
        Me.toolStripMenuItemCircularity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemCircularity.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemCircularity.Name = "toolStripMenuItemCircularity"
        Me.toolStripMenuItemCircularity.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemCircularity.Text = "d"
        Me.toolStripMenuItemCircularity.ToolTipText = "Circularity"
        '
        'toolStripMenuItemCylindricity
        '
        Me.toolStripMenuItemCylindricity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemCylindricity.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemCylindricity.Name = "toolStripMenuItemCylindricity"
        Me.toolStripMenuItemCylindricity.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemCylindricity.Text = "e"
        Me.toolStripMenuItemCylindricity.ToolTipText = "Cylindricity"
        '
        'toolStripMenuItemGeneralSymbols
        '
        Me.toolStripMenuItemGeneralSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemGeneralSymbols.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItemDiameter, Me.toolStripMenuItemPlusMinus, Me.toolStripMenuItemDegree, Me.toolStripMenuItemAllAround})
        Me.toolStripMenuItemGeneralSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemGeneralSymbols.Name = "toolStripMenuItemGeneralSymbols"
        Me.toolStripMenuItemGeneralSymbols.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemGeneralSymbols.Text = "General"
        '
        'toolStripMenuItemDiameter
        '
        Me.toolStripMenuItemDiameter.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemDiameter.Name = "toolStripMenuItemDiameter"
        Me.toolStripMenuItemDiameter.Size = New System.Drawing.Size(108, 40)
        Me.toolStripMenuItemDiameter.Text = "_"
        Me.toolStripMenuItemDiameter.ToolTipText = "Diameter"
        '
        'toolStripMenuItemPlusMinus
        '
        Me.toolStripMenuItemPlusMinus.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemPlusMinus.Name = "toolStripMenuItemPlusMinus"
        Me.toolStripMenuItemPlusMinus.Size = New System.Drawing.Size(108, 40)
        Me.toolStripMenuItemPlusMinus.Text = ","
        Me.toolStripMenuItemPlusMinus.ToolTipText = "Plus/Minus"
        '
        'toolStripMenuItemDegree
        '
        Me.toolStripMenuItemDegree.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemDegree.Name = "toolStripMenuItemDegree"
        Me.toolStripMenuItemDegree.Size = New System.Drawing.Size(108, 40)
        Me.toolStripMenuItemDegree.Text = "/"
        Me.toolStripMenuItemDegree.ToolTipText = "Degree"
        '
        'toolStripMenuItemAllAround
        '
        Me.toolStripMenuItemAllAround.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemAllAround.Name = "toolStripMenuItemAllAround"
        Me.toolStripMenuItemAllAround.Size = New System.Drawing.Size(108, 40)
        Me.toolStripMenuItemAllAround.Text = "!"
        Me.toolStripMenuItemAllAround.ToolTipText = "All Around"
        '
        'toolStripMenuItemHoleSymbols
        '
        Me.toolStripMenuItemHoleSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemHoleSymbols.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItemCounterbore, Me.toolStripMenuItemCountersink, Me.toolStripMenuItemDepth})
        Me.toolStripMenuItemHoleSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemHoleSymbols.Name = "toolStripMenuItemHoleSymbols"
        Me.toolStripMenuItemHoleSymbols.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemHoleSymbols.Text = "Hole"
        '
        'toolStripMenuItemCounterbore
        '
        Me.toolStripMenuItemCounterbore.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemCounterbore.Name = "toolStripMenuItemCounterbore"
        Me.toolStripMenuItemCounterbore.Size = New System.Drawing.Size(99, 40)
        Me.toolStripMenuItemCounterbore.Text = "$"
        Me.toolStripMenuItemCounterbore.ToolTipText = "Counterbore"
        '
        'toolStripMenuItemCountersink
        '
        Me.toolStripMenuItemCountersink.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemCountersink.Name = "toolStripMenuItemCountersink"
        Me.toolStripMenuItemCountersink.Size = New System.Drawing.Size(99, 40)
        Me.toolStripMenuItemCountersink.Text = "%"
        Me.toolStripMenuItemCountersink.ToolTipText = "Countersink"
        '
        'toolStripMenuItemDepth
        '
        Me.toolStripMenuItemDepth.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemDepth.Name = "toolStripMenuItemDepth"
        Me.toolStripMenuItemDepth.Size = New System.Drawing.Size(99, 40)
        Me.toolStripMenuItemDepth.Text = "^"
        Me.toolStripMenuItemDepth.ToolTipText = "Depth"
        '
        'toolStripMenuItemLocationSymbols
        '
        Me.toolStripMenuItemLocationSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemLocationSymbols.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItemPosition, Me.toolStripMenuItemConcentricity, Me.toolStripMenuItemSymmetry})
        Me.toolStripMenuItemLocationSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemLocationSymbols.Name = "toolStripMenuItemLocationSymbols"
        Me.toolStripMenuItemLocationSymbols.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemLocationSymbols.Text = "Location"
        '
        'toolStripMenuItemPosition
        '
        Me.toolStripMenuItemPosition.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemPosition.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemPosition.Name = "toolStripMenuItemPosition"
        Me.toolStripMenuItemPosition.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemPosition.Text = "n"
        Me.toolStripMenuItemPosition.ToolTipText = "Position"
        '
        'toolStripMenuItemConcentricity
        '
        Me.toolStripMenuItemConcentricity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemConcentricity.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemConcentricity.Name = "toolStripMenuItemConcentricity"
        Me.toolStripMenuItemConcentricity.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemConcentricity.Text = "o"
        Me.toolStripMenuItemConcentricity.ToolTipText = "Concentricity"
        '
        'toolStripMenuItemSymmetry
        '
        Me.toolStripMenuItemSymmetry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemSymmetry.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemSymmetry.Name = "toolStripMenuItemSymmetry"
        Me.toolStripMenuItemSymmetry.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemSymmetry.Text = "q"
        Me.toolStripMenuItemSymmetry.ToolTipText = "Symmetry"
        '
        'toolStripMenuItemOrientationSymbols
        '
        Me.toolStripMenuItemOrientationSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemOrientationSymbols.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItemAngularity, Me.toolStripMenuItemPerpendicularity, Me.toolStripMenuItemParallelism})
        Me.toolStripMenuItemOrientationSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemOrientationSymbols.Name = "toolStripMenuItemOrientationSymbols"
        Me.toolStripMenuItemOrientationSymbols.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemOrientationSymbols.Text = "Orientation"
        '
        'toolStripMenuItemAngularity
        '
        Me.toolStripMenuItemAngularity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemAngularity.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemAngularity.Name = "toolStripMenuItemAngularity"
        Me.toolStripMenuItemAngularity.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemAngularity.Text = "i"
        Me.toolStripMenuItemAngularity.ToolTipText = "Angularity"
        '
        'toolStripMenuItemPerpendicularity
        '
        Me.toolStripMenuItemPerpendicularity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemPerpendicularity.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemPerpendicularity.Name = "toolStripMenuItemPerpendicularity"
        Me.toolStripMenuItemPerpendicularity.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemPerpendicularity.Text = "j"
        Me.toolStripMenuItemPerpendicularity.ToolTipText = "Perpendicularity"
        '
        'toolStripMenuItemParallelism
        '
        Me.toolStripMenuItemParallelism.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemParallelism.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemParallelism.Name = "toolStripMenuItemParallelism"
        Me.toolStripMenuItemParallelism.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemParallelism.Text = "k"
        Me.toolStripMenuItemParallelism.ToolTipText = "Parallelism"
        '
        'toolStripMenuItemProfileSymbols
        '
        Me.toolStripMenuItemProfileSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemProfileSymbols.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItemLineProfile, Me.toolStripMenuItemSurfaceProfile})
        Me.toolStripMenuItemProfileSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemProfileSymbols.Name = "toolStripMenuItemProfileSymbols"
        Me.toolStripMenuItemProfileSymbols.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemProfileSymbols.Text = "Profile"
        '
        'toolStripMenuItemLineProfile
        '
        Me.toolStripMenuItemLineProfile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemLineProfile.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemLineProfile.Name = "toolStripMenuItemLineProfile"
        Me.toolStripMenuItemLineProfile.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemLineProfile.Text = "g"
        Me.toolStripMenuItemLineProfile.ToolTipText = "Line Profile"
        '
        'toolStripMenuItemSurfaceProfile
        '
        Me.toolStripMenuItemSurfaceProfile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemSurfaceProfile.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemSurfaceProfile.Name = "toolStripMenuItemSurfaceProfile"
        Me.toolStripMenuItemSurfaceProfile.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemSurfaceProfile.Text = "h"
        Me.toolStripMenuItemSurfaceProfile.ToolTipText = "Surface Profile"
        '
        'toolStripMenuItemRunoutSymbols
        '
        Me.toolStripMenuItemRunoutSymbols.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemRunoutSymbols.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItemLineRunout, Me.toolStripMenuItemTotalRunout})
        Me.toolStripMenuItemRunoutSymbols.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemRunoutSymbols.Name = "toolStripMenuItemRunoutSymbols"
        Me.toolStripMenuItemRunoutSymbols.Size = New System.Drawing.Size(293, 22)
        Me.toolStripMenuItemRunoutSymbols.Text = "Runout"
        '
        'toolStripMenuItemLineRunout
        '
        Me.toolStripMenuItemLineRunout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemLineRunout.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemLineRunout.Name = "toolStripMenuItemLineRunout"
        Me.toolStripMenuItemLineRunout.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemLineRunout.Text = "u"
        Me.toolStripMenuItemLineRunout.ToolTipText = "Line Runout"
        '
        'toolStripMenuItemTotalRunout
        '
        Me.toolStripMenuItemTotalRunout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripMenuItemTotalRunout.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripMenuItemTotalRunout.Name = "toolStripMenuItemTotalRunout"
        Me.toolStripMenuItemTotalRunout.Size = New System.Drawing.Size(101, 40)
        Me.toolStripMenuItemTotalRunout.Text = "v"
        Me.toolStripMenuItemTotalRunout.ToolTipText = "Total Runout"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.Add(Me.btnAddNote)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnDeleteNote)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnInsert)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(322, 238)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(297, 31)
        Me.FlowLayoutPanel2.TabIndex = 18
        '
        'btnAddNote
        '
        Me.btnAddNote.AutoSize = True
        Me.btnAddNote.Location = New System.Drawing.Point(3, 3)
        Me.btnAddNote.Name = "btnAddNote"
        Me.btnAddNote.Size = New System.Drawing.Size(93, 25)
        Me.btnAddNote.TabIndex = 0
        Me.btnAddNote.Text = "Add"
        Me.btnAddNote.UseVisualStyleBackColor = True
        '
        'btnDeleteNote
        '
        Me.btnDeleteNote.AutoSize = True
        Me.btnDeleteNote.Location = New System.Drawing.Point(102, 3)
        Me.btnDeleteNote.Name = "btnDeleteNote"
        Me.btnDeleteNote.Size = New System.Drawing.Size(93, 25)
        Me.btnDeleteNote.TabIndex = 1
        Me.btnDeleteNote.Text = "Delete"
        Me.btnDeleteNote.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.AutoSize = True
        Me.btnInsert.Location = New System.Drawing.Point(201, 3)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(93, 25)
        Me.btnInsert.TabIndex = 2
        Me.btnInsert.Text = "Insert"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(152, 280)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 6, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 14)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Current Exploded Note:"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.Controls.Add(Me.btnNext)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnPrevious)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnUpdate)
        Me.FlowLayoutPanel3.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(316, 360)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(303, 30)
        Me.FlowLayoutPanel3.TabIndex = 21
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.AutoSize = True
        Me.btnNext.Location = New System.Drawing.Point(207, 3)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(93, 24)
        Me.btnNext.TabIndex = 21
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.AutoSize = True
        Me.btnPrevious.Location = New System.Drawing.Point(108, 3)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(93, 24)
        Me.btnPrevious.TabIndex = 22
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.AutoSize = True
        Me.btnUpdate.Location = New System.Drawing.Point(9, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(93, 24)
        Me.btnUpdate.TabIndex = 20
        Me.btnUpdate.Text = "Save"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.noteContents})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(316, 30)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(303, 200)
        Me.DataGridView1.TabIndex = 22
        '
        'noteContents
        '
        Me.noteContents.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.Font = New System.Drawing.Font("DRARIVIA GDT NOFRMS", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noteContents.DefaultCellStyle = DataGridViewCellStyle3
        Me.noteContents.HeaderText = ""
        Me.noteContents.Name = "noteContents"
        Me.noteContents.ReadOnly = True
        Me.noteContents.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.noteContents.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ExtNoteExplosionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(615, 472)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ExtNoteExplosionForm"
        Me.Text = "DrariVia® Note Explode"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.contextMenuCADSymbols.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents txtOriginalContents As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentNote As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnAddNote As System.Windows.Forms.Button
    Friend WithEvents btnDeleteNote As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Private WithEvents contextMenuCADSymbols As System.Windows.Forms.ContextMenuStrip
    Private WithEvents toolStripMenuCut As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemCopy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemPaste As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuPasteP22 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents toolStripMenuItemInsertSymbolsHeader As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripInsertCADSymbolsSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents toolStripMenuItemFormSymbols As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemStraightness As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemFlatness As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemCircularity As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemCylindricity As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemGeneralSymbols As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemDiameter As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemPlusMinus As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemDegree As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemAllAround As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemHoleSymbols As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemCounterbore As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemCountersink As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemDepth As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemLocationSymbols As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemPosition As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemConcentricity As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemSymmetry As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemOrientationSymbols As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemAngularity As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemPerpendicularity As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemParallelism As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemProfileSymbols As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemLineProfile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemSurfaceProfile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemRunoutSymbols As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemLineRunout As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItemTotalRunout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents noteContents As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
