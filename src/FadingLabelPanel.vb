Public Class FadingLabelPanel
    Inherits Panel
    Public Enum FadeFlag
        IDLE
    End Enum
    Public Enum StringFormats
        FitBlackBox = StringFormatFlags.FitBlackBox
    End Enum
    Public Event FaderStarted(ByVal sender As Object, ByVal autofade As Boolean)
    Public Event FaderPaused(ByVal sender As Object, ByVal autofade As Boolean)
    Public Event FaderContinued(ByVal sender As Object, ByVal autofade As Boolean)
    Public Event FaderFinished(ByVal sender As Object, ByVal autofade As Boolean)
    Public Property Label As String
    Public Property DefaultTextColor As Color
    Public Property ErrorTextColor As Color
    Public Property TextAlign As ContentAlignment
    Public Property AutoEllipsis As Boolean
    Public Property Borderwidth As Integer
    Public Property HotKeyPrefix As System.Drawing.Text.HotkeyPrefix
    Public Property InterpolationMode As System.Drawing.Drawing2D.InterpolationMode
    Public Property SmoothingMode As System.Drawing.Drawing2D.SmoothingMode
    Public Property TextRenderingHint As System.Drawing.Text.TextRenderingHint
    Public Property ShowFocus As Boolean
    Public Property StringFormat As StringFormats
    Public Property Interval As Integer
    Public Property StepSize As Integer
    Public Property AutoFade As Boolean
    Public Property AutoHide As Boolean
    Public Property Status As FadeFlag
    Public Sub Fade()
    End Sub
    Public Sub FadeIn()
    End Sub
    Public Sub FadeOut()
    End Sub
    Public Sub Abort()
    End Sub
End Class
