' Hosts a label and a combo box side by side in a single tool strip item. The constructor builds
' an auto-sizing panel holding both controls and wraps it. OnBoundsChanged resizes the panel to
' its preferred size, and the two properties let callers fill the list, change the caption and
' handle events.
Imports System.Windows.Forms
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ToolStripItemLabelComboBox
    Inherits ToolStripControlHost

    Public Sub New(ByVal labelText As String)
        MyBase.New(New FlowLayoutPanel)

        Dim flp As FlowLayoutPanel = CType(Me.Control, FlowLayoutPanel)
        mLabel = New Label()
        mLabel.Text = labelText
        mLabel.BackColor = Color.Transparent
        mLabel.Size = New Point(80, mLabel.Size.Height)
        mLabel.TextAlign = ContentAlignment.MiddleLeft
        mLabel.AutoSize = True

        mComboBox = New ComboBox
        flp.BackColor = Color.Transparent
        flp.Controls.Add(mLabel)
        flp.Controls.Add(mComboBox)
        ' GrowOnly lets the panel widen to fit its contents but never shrink. Turning off wrapping
        ' keeps the combo box on the same line as the label.
        flp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        flp.AutoSize = True
        flp.WrapContents = False
    End Sub
    Protected Overrides Sub OnBoundsChanged()
        ' The menu does not lay out the panel it hosts, so the panel takes its preferred size
        ' here, once its label has the menu's font.
        Me.Control.Size = Me.Control.PreferredSize
        MyBase.OnBoundsChanged()
    End Sub
    Private WithEvents mComboBox As ComboBox
    Private mLabel As Label
    Public ReadOnly Property Label() As Label
        Get
            Return mLabel
        End Get

    End Property
    Public ReadOnly Property ComboBox() As System.Windows.Forms.ComboBox
        Get
            Return Me.mComboBox
        End Get
    End Property
End Class
