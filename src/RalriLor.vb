' Declares part of a user control: its component container and Dispose, menu, toolbar and
' grid-editor members, the public events it exposes to its host, and the GDT font settings.
' Dispose releases the designer's component container before the base control. Both fonts are
' Shared, so every instance of the control uses the same two Font objects.
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraVerticalGrid.Events
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraVerticalGrid.ViewInfo
Imports DevExpress.XtraTreeList.ViewInfo
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RalriLor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the components throws.
        Try
            ' components stays Nothing when the designer added no components. disposing is False
            ' on the finalizer path, where managed components must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these members WithEvents lets Handles clauses attach to their events; assigning a
    ''' new object re-wires those handlers to it.
    ''' </summary>
    Friend WithEvents contextMenuItemQtyMerge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents contextMenuItemAcceptAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rowProcess As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents cboProcesses As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents btnSaveProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents memoEditValue As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents btnExportToNetInspect As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' The control raises these events so the hosting form can act on them; each event has its own
    ''' delegate type.
    ''' </summary>
    Public Event StartNewProject As StartNewProjectEventHandler
    Public Event Extract As ExtractEventHandler
    Public Event BalloonDocument As BalloonDocumentEventHandler
    Public Event ShowHelp As ShowHelpEventHandler
    Public Event ExportToExcel As ExportToExcelEventHandler
    Public Event ExportToNetInspect As ExportToNetInspectEventHandler
    Public Event ExpandAllEvent As ExpandAllEventEventHandler
    Public Event CollapseAllEvent As CollapseAllEventEventHandler
    Public Event ItemSelected As ItemSelectedEventHandler
    Public Event ItemDeleted As ItemDeletedEventHandler
    Public Event ItemAdded As ItemAddedEventHandler
    Public Event ItemMoved As ItemMovedEventHandler
    Public Event InspectionMethodsChanged As InspectionMethodsChangedEventHandler
    Public Event ProcessesChanged As ProcessesChangedEventHandler
    Public Event DataChanged As DataChangedEventHandler
    Public Event TreeNodesChanged As TreeNodesChangedEventHandler

    ''' <summary>
    ''' The constants are Public, so other code can build fonts that match the ones this control
    ''' uses.
    ''' </summary>
    Public Const GDT_FRAMES_FONT As String = "DRARIVIA GDT FRAMES"
    Public Const GDT_NOFRAMES_FONT As String = "DRARIVIA GDT NOFRMS"
    Public Const GDT_FONT_SIZE As Integer = 10
    ''' <summary>
    ''' One font of each family serves every cell and the value editor, so painting and selecting
    ''' make no new fonts.
    ''' </summary>
    Private Shared ReadOnly mGdtFramesFont As New Drawing.Font(GDT_FRAMES_FONT, GDT_FONT_SIZE, FontStyle.Regular)
    Private Shared ReadOnly mGdtNoFramesFont As New Drawing.Font(GDT_NOFRAMES_FONT, GDT_FONT_SIZE, FontStyle.Regular)

    ''' <summary>
    ''' These three ToolStripItemLabelComboBox items are kept as fields so code outside the designer
    ''' can reach them.
    ''' </summary>
    Private methodsToolStripMenuItem As ToolStripItemLabelComboBox
    Private classificationsToolStripMenuItem As ToolStripItemLabelComboBox
    Private aqlToolStripMenuItem As ToolStripItemLabelComboBox

    ''' <summary>
    ''' These are per-instance fields, unlike the Shared fonts above, so each control keeps its own
    ''' target node and split criteria.
    ''' </summary>
    Private mTargetNode As TreeListNode
    Private mNoteSplitCriteria As String

End Class
