Option Explicit On
Option Strict On
Option Infer On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

''' <summary>
''' A panel that shows a one-line label fading in and out. Fade fades the label in, holds it and,
''' with AutoFade, fades it out again; FadeIn and FadeOut run one half each. A fade shows the panel
''' and brings it in front; with AutoHide the panel hides again when the label has faded out.
''' </summary>
Public Class FadingLabelPanel
    Inherits Panel

#Region "Enums and events"

    ''' <summary>
    ''' The fader's state: IDLE while nothing runs, FADEIN while the label grows opaque, PAUSED
    ''' while it is fully shown and holds, FADEOUT while it fades away.
    ''' </summary>
    Public Enum FadeFlag
        IDLE
        FADEIN
        PAUSED
        FADEOUT
    End Enum

    ''' <summary>
    ''' String format flags for the label; the values are those of StringFormatFlags.
    ''' </summary>
    <Flags>
    Public Enum StringFormats
        None = 0
        DirectionRightToLeft = StringFormatFlags.DirectionRightToLeft
        DirectionVertical = StringFormatFlags.DirectionVertical
        FitBlackBox = StringFormatFlags.FitBlackBox
        DisplayFormatControl = StringFormatFlags.DisplayFormatControl
        NoFontFallback = StringFormatFlags.NoFontFallback
        MeasureTrailingSpaces = StringFormatFlags.MeasureTrailingSpaces
        NoWrap = StringFormatFlags.NoWrap
        LineLimit = StringFormatFlags.LineLimit
        NoClip = StringFormatFlags.NoClip
    End Enum

    ''' <summary>
    ''' Raised when a fade begins from IDLE.
    ''' </summary>
    Public Event FaderStarted(ByVal sender As Object, ByVal autofade As Boolean)
    ''' <summary>
    ''' Raised when the label is fully shown and holds (Status PAUSED).
    ''' </summary>
    Public Event FaderPaused(ByVal sender As Object, ByVal autofade As Boolean)
    ''' <summary>
    ''' Raised when the fade-out of a running fade begins, after the hold or on FadeOut.
    ''' </summary>
    Public Event FaderContinued(ByVal sender As Object, ByVal autofade As Boolean)
    ''' <summary>
    ''' Raised when the fade-out ends; Status is IDLE again and, with AutoHide, the panel hidden.
    ''' </summary>
    Public Event FaderFinished(ByVal sender As Object, ByVal autofade As Boolean)

#End Region

#Region "Fields"

    ' A hold after an automatic fade-in lasts this many Intervals (1.5 s at 25 ms).
    Private Const HoldSteps As Integer = 60

    Private WithEvents fadeTimer As New System.Windows.Forms.Timer
    Private mStatus As FadeFlag = FadeFlag.IDLE
    Private mAlpha As Integer = 0
    ' Whether the running fade goes on from the hold to the fade-out by itself.
    Private mAuto As Boolean = False

    Private mLabel As String = ""
    Private mTextAlign As ContentAlignment = ContentAlignment.MiddleLeft
    Private mAutoEllipsis As Boolean = False
    Private mBorderwidth As Integer = 0
    Private mHotKeyPrefix As HotkeyPrefix = HotkeyPrefix.None
    Private mInterpolationMode As InterpolationMode = InterpolationMode.Default
    Private mSmoothingMode As SmoothingMode = SmoothingMode.Default
    Private mTextRenderingHint As TextRenderingHint = TextRenderingHint.SystemDefault
    Private mShowFocus As Boolean = False
    Private mStringFormat As StringFormats = StringFormats.None

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Creates an idle panel that paints itself double-buffered and allows a transparent
    ''' BackColor.
    ''' </summary>
    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or
                 ControlStyles.SupportsTransparentBackColor, True)
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' The text of the label.
    ''' </summary>
    Public Property Label As String
        Get
            Return mLabel
        End Get
        Set(ByVal value As String)
            SetAndRepaint(mLabel, value)
        End Set
    End Property

    ''' <summary>
    ''' The colour FadeMessageQueueManager gives ForeColor for an ordinary message.
    ''' </summary>
    Public Property DefaultTextColor As Color = Color.Black

    ''' <summary>
    ''' The colour FadeMessageQueueManager gives ForeColor for an error message.
    ''' </summary>
    Public Property ErrorTextColor As Color = Color.Red

    ''' <summary>
    ''' Where the label sits inside the padded area.
    ''' </summary>
    Public Property TextAlign As ContentAlignment
        Get
            Return mTextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            SetAndRepaint(mTextAlign, value)
        End Set
    End Property

    ''' <summary>
    ''' Ends a label too long for the panel with an ellipsis.
    ''' </summary>
    Public Property AutoEllipsis As Boolean
        Get
            Return mAutoEllipsis
        End Get
        Set(ByVal value As Boolean)
            SetAndRepaint(mAutoEllipsis, value)
        End Set
    End Property

    ''' <summary>
    ''' Width in pixels of a border drawn in the label's colour; 0 draws none.
    ''' </summary>
    Public Property Borderwidth As Integer
        Get
            Return mBorderwidth
        End Get
        Set(ByVal value As Integer)
            SetAndRepaint(mBorderwidth, value)
        End Set
    End Property

    ''' <summary>
    ''' How an ampersand in the label is drawn.
    ''' </summary>
    Public Property HotKeyPrefix As HotkeyPrefix
        Get
            Return mHotKeyPrefix
        End Get
        Set(ByVal value As HotkeyPrefix)
            SetAndRepaint(mHotKeyPrefix, value)
        End Set
    End Property

    ''' <summary>
    ''' The interpolation mode of the panel's Graphics.
    ''' </summary>
    Public Property InterpolationMode As InterpolationMode
        Get
            Return mInterpolationMode
        End Get
        Set(ByVal value As InterpolationMode)
            SetAndRepaint(mInterpolationMode, value)
        End Set
    End Property

    ''' <summary>
    ''' The smoothing mode the border is drawn with.
    ''' </summary>
    Public Property SmoothingMode As SmoothingMode
        Get
            Return mSmoothingMode
        End Get
        Set(ByVal value As SmoothingMode)
            SetAndRepaint(mSmoothingMode, value)
        End Set
    End Property

    ''' <summary>
    ''' The rendering hint the label is drawn with.
    ''' </summary>
    Public Property TextRenderingHint As TextRenderingHint
        Get
            Return mTextRenderingHint
        End Get
        Set(ByVal value As TextRenderingHint)
            SetAndRepaint(mTextRenderingHint, value)
        End Set
    End Property

    ''' <summary>
    ''' Draws a focus rectangle while the panel has the focus.
    ''' </summary>
    Public Property ShowFocus As Boolean
        Get
            Return mShowFocus
        End Get
        Set(ByVal value As Boolean)
            SetAndRepaint(mShowFocus, value)
        End Set
    End Property

    ''' <summary>
    ''' Format flags for the label; NoWrap is always added, the label being one line.
    ''' </summary>
    Public Property StringFormat As StringFormats
        Get
            Return mStringFormat
        End Get
        Set(ByVal value As StringFormats)
            SetAndRepaint(mStringFormat, value)
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds between two fade steps; a change takes effect at the next fade.
    ''' </summary>
    Public Property Interval As Integer = 25

    ''' <summary>
    ''' How much the label's alpha (0 to 255) changes a step.
    ''' </summary>
    Public Property StepSize As Integer = 15

    ''' <summary>
    ''' With True, Fade holds the label a moment and fades it out by itself; with False the label
    ''' stays until FadeOut.
    ''' </summary>
    Public Property AutoFade As Boolean = True

    ''' <summary>
    ''' With True, the panel hides itself when the label has faded out or the fade is aborted.
    ''' </summary>
    Public Property AutoHide As Boolean = True

    ''' <summary>
    ''' The fader's current state.
    ''' </summary>
    Public ReadOnly Property Status As FadeFlag
        Get
            Return mStatus
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Fades the label in; with AutoFade it then holds and fades out by itself.
    ''' </summary>
    Public Sub Fade()
        Run(FadeFlag.FADEIN, AutoFade)
    End Sub

    ''' <summary>
    ''' Fades the label in and holds it until FadeOut.
    ''' </summary>
    Public Sub FadeIn()
        Run(FadeFlag.FADEIN, False)
    End Sub

    ''' <summary>
    ''' Fades the label out from where it is; from IDLE it starts fully shown.
    ''' </summary>
    Public Sub FadeOut()
        Run(FadeFlag.FADEOUT, If(mStatus = FadeFlag.IDLE, AutoFade, mAuto))
    End Sub

    ''' <summary>
    ''' Stops at once: the timer stops, the label goes and Status is IDLE. No event is raised.
    ''' </summary>
    Public Sub Abort()
        fadeTimer.Stop()
        mStatus = FadeFlag.IDLE
        mAlpha = 0
        If AutoHide Then Visible = False
        Invalidate()
    End Sub

    ' Shows the panel in front and runs the fader in the given direction. From IDLE the label
    ' starts hidden (fade-in) or fully shown (fade-out) and FaderStarted is raised; a running
    ' fader turns from where it is, and turning to the fade-out raises FaderContinued.
    Private Sub Run(ByVal state As FadeFlag, ByVal auto As Boolean)
        mAuto = auto
        If mStatus = state Then Return
        Dim wasIdle As Boolean = (mStatus = FadeFlag.IDLE)
        If wasIdle Then mAlpha = If(state = FadeFlag.FADEIN, 0, 255)
        mStatus = state
        Visible = True
        BringToFront()
        fadeTimer.Interval = Interval
        fadeTimer.Start()
        Invalidate()
        If wasIdle Then
            RaiseEvent FaderStarted(Me, mAuto)
        ElseIf state = FadeFlag.FADEOUT Then
            RaiseEvent FaderContinued(Me, mAuto)
        End If
    End Sub

    ' One timer tick: a step of the fade, or the end of an automatic hold.
    Private Sub fadeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles fadeTimer.Tick
        Select Case mStatus
            Case FadeFlag.FADEIN
                mAlpha = Math.Min(255, mAlpha + StepSize)
                Invalidate()
                If mAlpha = 255 Then
                    mStatus = FadeFlag.PAUSED
                    If mAuto Then
                        fadeTimer.Interval = Interval * HoldSteps
                    Else
                        fadeTimer.Stop()
                    End If
                    RaiseEvent FaderPaused(Me, mAuto)
                End If
            Case FadeFlag.PAUSED
                fadeTimer.Interval = Interval
                mStatus = FadeFlag.FADEOUT
                RaiseEvent FaderContinued(Me, mAuto)
            Case FadeFlag.FADEOUT
                mAlpha = Math.Max(0, mAlpha - StepSize)
                Invalidate()
                If mAlpha = 0 Then
                    fadeTimer.Stop()
                    mStatus = FadeFlag.IDLE
                    If AutoHide Then Visible = False
                    RaiseEvent FaderFinished(Me, mAuto)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Prefers its own Size, so a tool strip that hosts the panel gives it that room.
    ''' </summary>
    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        Return Size
    End Function

    ' Stores a drawing property and repaints.
    Private Sub SetAndRepaint(Of T)(ByRef field As T, ByVal value As T)
        field = value
        Invalidate()
    End Sub

#End Region

#Region "Painting"

    ''' <summary>
    ''' Draws the label at the fader's alpha inside Padding and the border, then the border and
    ''' the focus rectangle.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = mSmoothingMode
        g.InterpolationMode = mInterpolationMode
        g.TextRenderingHint = mTextRenderingHint
        Dim bw As Integer = Math.Max(0, mBorderwidth)
        If mAlpha > 0 Then
            Dim c As Color = Color.FromArgb(mAlpha, ForeColor)
            Dim r As New Rectangle(Padding.Left + bw, Padding.Top + bw,
                                   ClientSize.Width - Padding.Horizontal - 2 * bw,
                                   ClientSize.Height - Padding.Vertical - 2 * bw)
            Using sf As New System.Drawing.StringFormat(CType(mStringFormat, StringFormatFlags) Or StringFormatFlags.NoWrap),
                  b As New SolidBrush(c)
                Dim a As Integer = CInt(mTextAlign)
                sf.Alignment = If((a And &H111) <> 0, StringAlignment.Near, If((a And &H222) <> 0, StringAlignment.Center, StringAlignment.Far))
                sf.LineAlignment = If((a And &H7) <> 0, StringAlignment.Near, If((a And &H70) <> 0, StringAlignment.Center, StringAlignment.Far))
                sf.Trimming = If(mAutoEllipsis, StringTrimming.EllipsisCharacter, StringTrimming.None)
                sf.HotkeyPrefix = mHotKeyPrefix
                g.DrawString(mLabel, Font, b, r, sf)
            End Using
            If bw > 0 Then
                Using p As New Pen(c, bw)
                    g.DrawRectangle(p, bw / 2.0F, bw / 2.0F, ClientSize.Width - bw, ClientSize.Height - bw)
                End Using
            End If
        End If
        If mShowFocus AndAlso Focused Then ControlPaint.DrawFocusRectangle(g, ClientRectangle)
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' Repaints for the focus rectangle.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Invalidate()
    End Sub

    ''' <summary>
    ''' Repaints to remove the focus rectangle.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)
        Invalidate()
    End Sub

    ''' <summary>
    ''' Stops and releases the timer with the panel.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then fadeTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
