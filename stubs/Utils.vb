' Stand-in for DevExpress.Utils and DevExpress.LookAndFeel (DevExpress is not served by any
' package registry here): appearance objects that keep what is set on them, built on GDI+.

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    ''' <summary>
    ''' Colours, font and text options of one painted element. A colour left Empty or a font left
    ''' Nothing means the control's own is used.
    ''' </summary>
    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Function GetStringFormat() As StringFormat
            Dim format As New StringFormat
            format.Alignment = ToStringAlignment(TextOptions.HAlignment)
            format.LineAlignment = ToStringAlignment(CType(TextOptions.VAlignment, HorzAlignment))
            If TextOptions.WordWrap <> WordWrap.Wrap Then format.FormatFlags = StringFormatFlags.NoWrap
            format.Trimming = StringTrimming.EllipsisCharacter
            Return format
        End Function

        Private Shared Function ToStringAlignment(ByVal alignment As HorzAlignment) As StringAlignment
            Select Case alignment
                Case HorzAlignment.Center
                    Return StringAlignment.Center
                Case HorzAlignment.Far
                    Return StringAlignment.Far
                Case Else
                    Return StringAlignment.Near
            End Select
        End Function
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    ''' <summary>
    ''' Holds the application-wide skin name; the stand-in paints with the system colours.
    ''' </summary>
    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
