' Queues text messages separately for each registered fading panel, so that a panel shows only one
' message at a time. AddPanel and RemovePanel keep two parallel lists in step: the panel at
' position i owns the queue at position i. SendMessage shows a message at once when its panel is
' idle and queues it otherwise. Each FaderFinished event from a panel pulls its next queued
' message back through SendMessage.
Option Explicit On
Option Strict On
Option Infer On

Public Class FadeMessageQueueManager

    ''' <summary>
    ''' Index i here pairs with index i in lstMsgQueues, so every add or remove must touch both
    ''' lists at the same position.
    ''' </summary>
    Private WithEvents lstFadePanels As New List(Of FadingLabelPanel)
    Private WithEvents lstMsgQueues As New List(Of Queue(Of FadeMessage))

    Public Sub AddPanel(ByRef p As FadingLabelPanel)

        AddHandler p.FaderFinished, AddressOf Me.SendMessageNextInQueue

        lstFadePanels.Add(p)
        lstMsgQueues.Add(New Queue(Of FadeMessage))

    End Sub

    Public Sub RemovePanel(ByVal panel As FadingLabelPanel)

        Dim index As Integer = lstFadePanels.FindIndex(Function(p) p.Equals(panel))
        If index <> -1 Then

            ' The handler is detached before the entries are removed, so a removed panel's later
            ' finish events no longer reach this manager.
            RemoveHandler lstFadePanels(index).FaderFinished, AddressOf Me.SendMessageNextInQueue

            lstFadePanels.RemoveAt(index)
            lstMsgQueues.RemoveAt(index)

        End If

    End Sub

    ' Sends the next message in the fader's queue (if any)
    Private Sub SendMessageNextInQueue(ByVal sender As Object, ByVal auto As Boolean)

        ' The sender is matched against the registered panels. An unknown sender or an empty queue
        ' does nothing. Only one message is dequeued per finish event, so a queue drains one fade
        ' cycle at a time.
        Dim index As Integer = lstFadePanels.FindIndex(Function(p) p.Equals(sender))
        Dim m As FadeMessage = Nothing
        If index <> -1 AndAlso lstMsgQueues(index).Count > 0 Then

            m = lstMsgQueues(index).Dequeue()
            SendMessage(DirectCast(sender, FadingLabelPanel), m.Message, m.isError, m.AutoFade)

        End If

    End Sub

    Public Sub SendMessage(ByVal panel As FadingLabelPanel, ByVal m As String, Optional ByVal isError As Boolean = False, Optional ByVal autof As Boolean = True)
        Dim index As Integer = lstFadePanels.FindIndex(Function(p) p.Equals(panel))
        If index <> -1 Then

            ' Any status other than IDLE means the panel is busy, so the message waits in FIFO
            ' order. Messages sent to unregistered panels are silently dropped.
            If lstFadePanels(index).Status <> FadingLabelPanel.FadeFlag.IDLE Then
                lstMsgQueues(index).Enqueue(New FadeMessage(m, isError, autof))
            Else
                lstFadePanels(index).Label = m
                If isError Then
                    lstFadePanels(index).ForeColor = lstFadePanels(index).ErrorTextColor
                Else
                    lstFadePanels(index).ForeColor = lstFadePanels(index).DefaultTextColor
                End If
                lstFadePanels(index).AutoFade = autof
                lstFadePanels(index).Fade()
            End If

        End If
    End Sub

End Class
