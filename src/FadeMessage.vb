Option Explicit On
Option Strict On
Option Infer On

''' <summary>
''' One queued message: its text, whether it is drawn in the error colour, and whether it fades
''' out by itself.
''' </summary>
Public Class FadeMessage

    Public Property Message As String
    Public Property isError As Boolean = False
    Public Property AutoFade As Boolean = True

    ''' <summary>
    ''' AutoFade keeps its initial value, True.
    ''' </summary>
    Public Sub New()
        Message = ""
        isError = False
    End Sub

    ''' <summary>
    ''' Creates a fader queue message.
    ''' </summary>
    ''' <param name="m">Text to display.</param>
    ''' <param name="bError">Show the message as an error message.</param>
    Public Sub New(ByVal m As String, Optional ByVal bError As Boolean = False, Optional ByVal autof As Boolean = True)
        Message = m
        isError = bError
        AutoFade = autof
    End Sub

End Class
