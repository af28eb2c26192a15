' Stand-in for DevExpress.XtraEditors (DevExpress is not served by any package registry here): a
' label control painted with GDI+, and the repository items that tell the property grid which
' Windows Forms editor each row uses.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    ''' <summary>
    ''' A label that paints its Appearance: back colour, font, fore colour, horizontal alignment,
    ''' and a one-pixel border when BorderStyle is Simple.
    ''' </summary>
    Public Class LabelControl
        Inherits Control

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode
        Public Property BorderStyle As BorderStyles = BorderStyles.Default

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim back As Color = If(Appearance.BackColor.IsEmpty, BackColor, Appearance.BackColor)
            Using brush As New SolidBrush(back)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
            Dim textFont As Font = If(Appearance.Font, Font)
            Using brush As New SolidBrush(If(Appearance.ForeColor.IsEmpty, ForeColor, Appearance.ForeColor))
                e.Graphics.DrawString(Text, textFont, brush, ClientRectangle, Appearance.GetStringFormat())
            End Using
            If BorderStyle = BorderStyles.Simple Then
                e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
    End Enum

    Public Enum ButtonPredefines
        Combo
        Ellipsis
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public ReadOnly Property Kind As ButtonPredefines

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class ComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)

        Public Sub AddRange(ByVal items As ICollection)
            For Each item As Object In items
                Add(item)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' Settings of the editor a grid row edits with.
    ''' </summary>
    Public Class RepositoryItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItem
    End Class

    ''' <summary>
    ''' Its KeyPress handlers see each key typed into the editor before the editor takes it.
    ''' </summary>
    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public Event KeyPress As KeyPressEventHandler

        Friend Sub RaiseKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public Property TextEditStyle As TextEditStyles = TextEditStyles.Standard
        Public Property ValidateOnEnterKey As Boolean
    End Class

End Namespace
