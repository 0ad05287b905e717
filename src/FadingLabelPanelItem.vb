' Lets a FadingLabelPanel sit inside a tool strip by hosting it as a ToolStripControlHost. The
' constructor creates the panel, gives it default settings and subscribes to its four fader
' events. Each of those events is re-raised as an event of this item with the same sender and
' flag. Properties and methods pass straight through to the hosted panel.
Option Explicit On
Option Strict On
Option Infer On

Public Class FadingLabelPanelItem
    Inherits ToolStripControlHost

#Region "Constructors"

    Public Sub New()

        MyBase.New(New FadingLabelPanel())

        ' Me.Control returns the control passed to MyBase.New, so this cast yields the panel
        ' created on the line above.
        FadingLabelPanel = TryCast(Me.Control, FadingLabelPanel)

        With FadingLabelPanel

            .AutoFade = True
            .AutoHide = True
            .AutoEllipsis = False
            .StepSize = 8
            .TextAlign = ContentAlignment.MiddleLeft
            .Font = New Font("Arial Narrow", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            .Location = New Point(0, 0)
            ' This sets the panel's starting size directly; later resizes of the item reach the
            ' panel through the Size override.
            .Size = New Size(185, 24)
            AddHandler .FaderContinued, AddressOf me_FaderContinued
            AddHandler .FaderStarted, AddressOf me_FaderStart
            AddHandler .FaderFinished, AddressOf me_FaderFinish
            AddHandler .FaderPaused, AddressOf me_FaderPause

        End With

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' The field is assigned only after MyBase.New returns, so code that runs before that point
    ''' sees Nothing here.
    ''' </summary>
    Private WithEvents FadingLabelPanel As FadingLabelPanel

    Public Event FaderStart(ByVal myself As Object, ByVal bAutoFade As Boolean)
    Public Event FaderFinish(ByVal myself As Object, ByVal bAutoFade As Boolean)
    Public Event FaderPause(ByVal myself As Object, ByVal bAutoFade As Boolean)
    Public Event FaderContinue(ByVal myself As Object, ByVal bAutoFade As Boolean)

    ''' <summary>
    ''' The forwarded sender is the inner panel, not this item. A listener that compares the sender
    ''' against items will not find a match, but one that compares it against the hosted panel will.
    ''' </summary>
    Private Sub me_FaderContinued(ByVal sender As Object, ByVal autofade As Boolean)
        RaiseEvent FaderContinue(sender, autofade)
    End Sub

    Private Sub me_FaderStart(ByVal sender As Object, ByVal autofade As Boolean)
        RaiseEvent FaderStart(sender, autofade)
    End Sub

    Private Sub me_FaderFinish(ByVal sender As Object, ByVal autofade As Boolean)
        RaiseEvent FaderFinish(sender, autofade)
    End Sub

    Private Sub me_FaderPause(ByVal sender As Object, ByVal autofade As Boolean)
        RaiseEvent FaderPause(sender, autofade)
    End Sub

#End Region

#Region "Properties"

    Public Property Label As String
        Get
            Return FadingLabelPanel.Label
        End Get
        Set(ByVal value As String)
            FadingLabelPanel.Label = value
        End Set
    End Property

    Public Property AutoFade As Boolean
        Get
            Return FadingLabelPanel.AutoFade
        End Get
        Set(ByVal value As Boolean)
            FadingLabelPanel.AutoFade = value
        End Set
    End Property

    ''' <summary>
    ''' The status is read-only at this level; it changes only through the panel's own fade methods.
    ''' </summary>
    Public ReadOnly Property Status As FadingLabelPanel.FadeFlag
        Get
            Return FadingLabelPanel.Status
        End Get
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Fade, Abort, FadeOut and FadeIn only delegate; timing and state changes happen in the hosted
    ''' panel.
    ''' </summary>
    Public Sub Fade()
        FadingLabelPanel.Fade()
    End Sub

    Public Sub Abort()
        FadingLabelPanel.Abort()
    End Sub

    ' Label methods

    Public Sub FadeOut()
        FadingLabelPanel.FadeOut()
    End Sub

    Public Sub FadeIn()
        FadingLabelPanel.FadeIn()
    End Sub

    Public Property TextAlign As ContentAlignment
        Get
            Return FadingLabelPanel.TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            FadingLabelPanel.TextAlign = value
        End Set
    End Property


    Public Overrides Property [Size] As Size
        Get
            Return MyBase.Size
        End Get
        Set(value As Size)
            MyBase.Size = value

            ' The guard skips the panel while the field is still unset during construction. After
            ' that, the item and the panel are kept at the same size.
            If Me.FadingLabelPanel IsNot Nothing Then
                FadingLabelPanel.Size = value
            End If
        End Set
    End Property

#End Region

End Class
