''' <summary>Alarms firing: the reminder window, the alarm sound and what closing it ends.</summary>
Public Class ReminderTests
    ''' <summary>
    ''' UI.Start returns at once after its first call, so every test class shares one running
    ''' program and its globals; each test therefore sets the alarm slots it uses.
    ''' </summary>
    Public Sub New()
        UI.Start()
    End Sub

    ''' <summary>
    ''' Arms slot i as a one-time alarm at the current time: time on, date and recurrence off. The
    ''' first test shows such an alarm firing on the next main tick.
    ''' </summary>
    Private Sub SetAlarmNow(ByVal i As Integer, ByVal reminder As String)
        Alarm.aTime(i) = Now
        Alarm.bSetTime(i) = True
        Alarm.bSetDate(i) = False
        Alarm.bRecurrent(i) = False
        Alarm.Reminder(i) = reminder
    End Sub

    <Fact>
    Public Sub AlarmForThisMinuteFiresOnATickWithItsReminderAndSound()
        ' The setup and the tick both run inside Stderr, so the wav path that the tick writes to
        ' stderr ends up in sound.
        Dim sound As String = Stderr(Sub()
                                         SelWavFile = "Sound01.wav"
                                         SetAlarmNow(0, "water the plants")
                                         modMain.ShowIcon()
                                         Fire(fMain, "TimerMain_Tick")
                                     End Sub)
        ' The reminder window can appear after the tick returns, so WaitFor polls up to 300 times
        ' at 50 ms, about 15 seconds, before it throws.
        Dim r As frmReminder = WaitFor(Of frmReminder)()
        ' Slot 0 is headed Alarm 1, because the header numbers alarms from one.
        Assert.Equal("Alarm 1", Run(Function() r.lblHeader.Text))
        Assert.Equal("water the plants", Run(Function() r.txtReminder.Text))
        Assert.Equal(AlarmModes.Clock, AlarmMode)
        Assert.Contains("/wav/Sound01.wav", sound)
        ' A one-time alarm is disarmed once it has fired.
        Assert.False(Alarm.bSetTime(0))
        Assert.Equal("Done", Alarm.Status(0))
        Run(Sub() r.btnClose.PerformClick())
        ' Closing the only reminder clears the clock bit, and no other bit is set, so AlarmMode
        ' returns to Non.
        Assert.Equal(AlarmModes.Non, AlarmMode)
    End Sub

    <Fact>
    Public Sub SoundEndsWithTheLastAlarmReminderWhileTheCountdownOneKeepsItsPart()
        ' Both alarms and the countdown are set up in one UI-thread call, so the main tick opens
        ' the two alarm windows before the countdown tick adds its own.
        Run(Sub()
                SetAlarmNow(0, "")
                SetAlarmNow(1, "")
                modMain.ShowIcon()
                Fire(fMain, "TimerMain_Tick")
                Fire(fMain, "picBtnCountdown_Click")
                ' A countdown of 00:00:01 is chosen so that the single TimerCountdown_Tick fired
                ' next brings it to its end.
                Countdown.Hour = "00" : Countdown.Min = "00" : Countdown.Sec = "01"
                Fire(fCountdown, "picBtnStart_Click")
                Fire(fCountdown, "TimerCountdown_Tick")
            End Sub)
        ' Both means the clock bit and the countdown bit are set together, which is why the loop
        ' below tests the clock bit with And.
        Assert.Equal(AlarmModes.Both, AlarmMode)
        Dim reminders() As frmReminder = Run(Function() Application.OpenForms.OfType(Of frmReminder)().ToArray())
        ' There are three windows, one per alarm slot and one for the countdown, and they are told
        ' apart by their Tag strings.
        Assert.Equal(3, reminders.Length)
        ' An alarm without a reminder text says so, centred.
        Assert.Equal("No Reminder", Run(Function() reminders.First(Function(f) CStr(f.Tag) = "alarm").txtReminder.Text))
        For Each r As frmReminder In reminders.Where(Function(f) CStr(f.Tag) = "alarm")
            ' The clock bit stays set until the last alarm window closes, so closing the first of
            ' the two leaves the alarm sound going.
            Assert.NotEqual(AlarmModes.Non, AlarmMode And AlarmModes.Clock)
            Run(Sub() r.Close())
        Next
        ' Closing both alarm windows clears only the clock bit; the countdown bit remains until
        ' its own window closes.
        Assert.Equal(AlarmModes.Countdown, AlarmMode)
        Run(Sub() reminders.Single(Function(f) CStr(f.Tag) = "countdown").Close())
        Assert.Equal(AlarmModes.Non, AlarmMode)
        ' Closes the countdown window that this test opened, because the program stays running for
        ' the tests that follow.
        Run(Sub() Fire(fCountdown, "picBtnClose_Click"))
    End Sub

    <Fact>
    Public Sub AMissedAlarmAtStartShowsAMissedReminderWithoutSound()
        Dim report As String = Child("missed")
        ' The expected line joins the header, the time, yesterday's date in MMM dd yyyy form with
        ' the (Missed) tag, and the reminder text, separated by bars.
        Assert.Contains("Reminder=Alarm 1|07:30 am, " & Now.Date.AddDays(-1).ToString("MMM dd yyyy") & ", (Missed)|This alarm is missed. call home", report)
        Assert.Contains("AlarmMode=Non", report)
        ' No wav path in the report means that no sound was played for the missed alarm.
        Assert.DoesNotContain("/wav/", report)
    End Sub
End Class
