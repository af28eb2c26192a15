' Stand-in for DevExpress.XtraBars (DevExpress is not served by any package registry here): dock
' panels laid out with Windows Forms docking, and the components the designer code creates.
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Class DockingAppearances
        Public ReadOnly Property PanelCaption As New AppearanceObject
        Public ReadOnly Property PanelCaptionActive As New AppearanceObject
    End Class

    ''' <summary>
    ''' Holds the docking appearances; a DockManager that has it as Controller paints captions
    ''' with them.
    ''' </summary>
    Public Class BarAndDockingController
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property AppearancesDocking As New DockingAppearances

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Alerter

    ''' <summary>
    ''' Alert windows; nothing in the library shows one.
    ''' </summary>
    Public Class AlertControl
        Inherits System.ComponentModel.Component

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking

    Public Enum DockingStyle
        Float
        Top
        Bottom
        Left
        Right
        Fill
    End Enum

    Public Class DockingOptions
        Public Property FloatOnDblClick As Boolean = True
        Public Property ShowAutoHideButton As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowMaximizeButton As Boolean = True
    End Class

    Public Class DockPanelOptions
        Inherits DockingOptions
        Public Property AllowDockBottom As Boolean = True
        Public Property AllowDockFill As Boolean = True
        Public Property AllowDockLeft As Boolean = True
        Public Property AllowDockRight As Boolean = True
        Public Property AllowFloating As Boolean = True
    End Class

    ''' <summary>
    ''' The panels a DockManager docks; the panels themselves are placed by Windows Forms docking
    ''' in the form they were added to.
    ''' </summary>
    Public Class DockManager
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Property Controller As BarAndDockingController
        Public Property Form As ContainerControl
        Public ReadOnly Property DockingOptions As New DockingOptions
        Public ReadOnly Property RootPanels As New List(Of DockPanel)
        Public ReadOnly Property TopZIndexControls As New System.Collections.Specialized.StringCollection

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Hands the controller's caption appearance to each root panel.
        ''' </summary>
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            If Controller Is Nothing Then Return
            For Each panel As DockPanel In RootPanels
                panel.CaptionAppearance = Controller.AppearancesDocking.PanelCaption
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A panel with a caption bar above its ControlContainer, docked as its DockingStyle says.
    ''' </summary>
    Public Class DockPanel
        Inherits Panel

        Private ReadOnly mCaption As New Label
        Private mDock As DockingStyle = DockingStyle.Float

        Public Property FloatVertical As Boolean
        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public ReadOnly Property Options As New DockPanelOptions

        Public Sub New()
            mCaption.Dock = DockStyle.Top
            mCaption.Height = 24
            mCaption.TextAlign = ContentAlignment.MiddleLeft
            mCaption.BackColor = SystemColors.ActiveCaption
            mCaption.ForeColor = SystemColors.ActiveCaptionText
            Controls.Add(mCaption)
        End Sub

        Public Shadows Property Dock As DockingStyle
            Get
                Return mDock
            End Get
            Set(ByVal value As DockingStyle)
                mDock = value
                Select Case value
                    Case DockingStyle.Top
                        MyBase.Dock = DockStyle.Top
                    Case DockingStyle.Fill
                        MyBase.Dock = DockStyle.Fill
                    Case Else
                        MyBase.Dock = DockStyle.None
                End Select
            End Set
        End Property

        Friend WriteOnly Property CaptionAppearance As AppearanceObject
            Set(ByVal value As AppearanceObject)
                If value.Font IsNot Nothing Then mCaption.Font = value.Font
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            mCaption.Text = Text
        End Sub

        ''' <summary>
        ''' The caption goes to the back so that docking places it first, above the container.
        ''' </summary>
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot mCaption Then
                e.Control.Dock = DockStyle.Fill
                mCaption.SendToBack()
            End If
        End Sub
    End Class

    Public Class ControlContainer
        Inherits Panel
    End Class

End Namespace
