Imports FontTool

''' <summary>
''' The fading message panel, its queue manager and its tool strip host. Fades run with a 1 ms
''' Interval and a StepSize of 255, so each half takes a tick or two.
''' </summary>
Public Class FadingLabelPanelTests

    ''' <summary>
    ''' Runs the message loop until done returns True, or returns False after ms milliseconds, which
    ''' the Assert.True around it turns into a failure; Pump(Function() False, n) is a plain n ms
    ''' wait that still handles messages.
    ''' </summary>
    Private Shared Function Pump(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 2000) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do Until done()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
        Return True
    End Function

    Private Shared Function NewPanel(ByVal f As Form) As FadingLabelPanel
        ' Red and Yellow let the colour test tell an error message from a default one.
        Dim p As New FadingLabelPanel With {.Interval = 1, .StepSize = 255,
            .DefaultTextColor = Color.Yellow, .ErrorTextColor = Color.Red}
        f.Controls.Add(p)
        f.Show()
        Return p
    End Function

    ' Records each event as its name, the sender and the Status at that moment.
    Private Shared Function Record(ByVal p As FadingLabelPanel) As List(Of String)
        Dim log As New List(Of String)
        ' A sender other than the panel adds "?" after the name, and Status is read as the event
        ' is raised, so the log checks both sender and state, e.g. "Paused:PAUSED".
        Dim add = Sub(n As String, s As Object) log.Add(n & If(s Is p, "", "?") & ":" & p.Status.ToString())
        AddHandler p.FaderStarted, Sub(s, a) add("Started", s)
        AddHandler p.FaderPaused, Sub(s, a) add("Paused", s)
        AddHandler p.FaderContinued, Sub(s, a) add("Continued", s)
        AddHandler p.FaderFinished, Sub(s, a) add("Finished:" & p.Label, s)
        Return log
    End Function

    <Fact>
    Public Sub QueuedMessageFollowsOnceTheFirstHasFinished()
        Using f As New Form
            Dim p = NewPanel(f), mgr As New FadeMessageQueueManager, log = Record(p)
            ' A panel of the same bounds covers p, which is then sent back and hidden, so the
            ' checks below show SendMessage making p visible and bringing it to the front.
            f.Controls.Add(New Panel With {.Bounds = p.Bounds})
            p.SendToBack()
            p.Visible = False
            mgr.AddPanel(p)
            mgr.SendMessage(p, "one")
            mgr.SendMessage(p, "two")
            ' Right after both sends the label is "one": the first message starts at once and the
            ' second waits.
            Assert.Equal("one", p.Label)
            Assert.True(p.Visible)
            Assert.Equal(0, f.Controls.GetChildIndex(p))
            ' Eight entries are four events for each message, and the second Started comes only
            ' after "one" has finished; at the end the panel is hidden again.
            Assert.True(Pump(Function() log.Count = 8))
            Assert.Equal({"Started:FADEIN", "Paused:PAUSED", "Continued:FADEOUT", "Finished:one:IDLE",
                          "Started:FADEIN", "Paused:PAUSED", "Continued:FADEOUT", "Finished:two:IDLE"}, log)
            Assert.False(p.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ErrorMessageTakesTheErrorColour()
        Using f As New Form
            Dim p = NewPanel(f), mgr As New FadeMessageQueueManager
            mgr.AddPanel(p)
            mgr.SendMessage(p, "bad", True)
            Assert.Equal(Color.Red, p.ForeColor)
            ' Abort ends "bad" at once, so "fine" is shown straight away rather than queued, and
            ' its default colour can be checked without pumping.
            p.Abort()
            mgr.SendMessage(p, "fine")
            Assert.Equal(Color.Yellow, p.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub RemovedPanelDropsItsQueue()
        Using f As New Form
            Dim p = NewPanel(f), mgr As New FadeMessageQueueManager
            mgr.AddPanel(p)
            mgr.SendMessage(p, "one")
            mgr.SendMessage(p, "two")
            mgr.RemovePanel(p)
            ' The message already showing runs to its end, but "two" never starts: the label is
            ' still "one" and the panel idle after a further 100 ms wait.
            Assert.True(Pump(Function() p.Status = FadingLabelPanel.FadeFlag.IDLE))
            Pump(Function() False, 100)
            Assert.Equal("one", p.Label)
            Assert.Equal(FadingLabelPanel.FadeFlag.IDLE, p.Status)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutAutoFadeTheLabelHoldsUntilFadeOut()
        Using f As New Form
            Dim p = NewPanel(f), log = Record(p)
            ' With AutoFade off the fade stops at PAUSED and stays there through the 300 ms wait
            ' until FadeOut; no label was set, so Finished logs an empty label.
            p.AutoFade = False
            p.Fade()
            Assert.True(Pump(Function() p.Status = FadingLabelPanel.FadeFlag.PAUSED))
            Pump(Function() False, 300)
            Assert.Equal(FadingLabelPanel.FadeFlag.PAUSED, p.Status)
            p.FadeOut()
            Assert.True(Pump(Function() p.Status = FadingLabelPanel.FadeFlag.IDLE))
            Assert.Equal({"Started:FADEIN", "Paused:PAUSED", "Continued:FADEOUT", "Finished::IDLE"}, log)
        End Using
    End Sub

    <Fact>
    Public Sub AbortStopsAtOnce()
        Using f As New Form
            Dim p = NewPanel(f), log = Record(p)
            p.Fade()
            Assert.True(Pump(Function() p.Status = FadingLabelPanel.FadeFlag.PAUSED))
            p.Abort()
            ' Abort takes effect with no pumping, and neither Continued nor Finished follows
            ' during the wait.
            Assert.Equal(FadingLabelPanel.FadeFlag.IDLE, p.Status)
            Assert.False(p.Visible)
            Pump(Function() False, 300)
            Assert.Equal({"Started:FADEIN", "Paused:PAUSED"}, log)
        End Using
    End Sub

    <Fact>
    Public Sub ToolStripItemPassesFadeAndEventsThrough()
        Using f As New Form
            Dim item As New FadingLabelPanelItem, ts As New ToolStrip, log As New List(Of String)
            ' The item hosts the panel, so the fade timing is set on it directly, and each event
            ' raised through the item must carry the panel as sender, else "?" is logged.
            Dim p = DirectCast(item.Control, FadingLabelPanel)
            p.Interval = 1
            p.StepSize = 255
            item.Size = New Size(300, 22)
            ts.Items.Add(item)
            f.Controls.Add(ts)
            f.Show()
            Assert.Equal(300, item.Bounds.Width)
            AddHandler item.FaderStart, Sub(s, a) log.Add("Start" & If(s Is p, "", "?"))
            AddHandler item.FaderPause, Sub(s, a) log.Add("Pause" & If(s Is p, "", "?"))
            AddHandler item.FaderContinue, Sub(s, a) log.Add("Continue" & If(s Is p, "", "?"))
            AddHandler item.FaderFinish, Sub(s, a) log.Add("Finish" & If(s Is p, "", "?"))
            item.Fade()
            Assert.True(Pump(Function() log.Count = 4))
            Assert.Equal({"Start", "Pause", "Continue", "Finish"}, log)
        End Using
    End Sub

End Class
