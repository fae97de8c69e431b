''' <summary>The countdown: setting its time, start, pause, stop, reset and the end.</summary>
Public Class CountdownTests
    ''' <summary>
    ''' Each test opens the countdown panel first.
    ''' </summary>
    Public Sub New()
        UI.Start()
        Run(Sub() Fire(fMain, "picBtnCountdown_Click"))
    End Sub

    ''' <summary>
    ''' The set-timer button stays disabled while the dialog is open. frmCountdownSettings_Closing
    ''' enables it again after both OK and Cancel.
    ''' </summary>
    Private Function OpenSettings() As frmCountdownSettings
        Post(Sub() Fire(fCountdown, "picBtnSetTimer_Click"))
        Dim s As frmCountdownSettings = WaitFor(Of frmCountdownSettings)()
        Assert.False(Run(Function() fCountdown.picBtnSetTimer.Enabled))
        Return s
    End Function

    <Fact>
    Public Sub ThreeSecondsSetAndRunDownToTimeIsUp()
        Dim s As frmCountdownSettings = OpenSettings()
        Run(Sub()
                ' btnOK_Click reads each field through TypedValue and writes it with the "0#"
                ' format, so 3 is stored as "03".
                s.nudHour.Value = 0 : s.nudMin.Value = 0 : s.nudSec.Value = 3
                s.txtReminder.Text = "tea is ready"
                s.btnOK.PerformClick()
            End Sub)
        Assert.Equal({"00", "00", "03", "tea is ready"}, {Countdown.Hour, Countdown.Min, Countdown.Sec, Countdown.Reminder})
        Assert.True(Run(Function() fCountdown.picBtnSetTimer.Enabled))
        ' The ticks are fired by hand, one per second of the countdown, so three ticks end a
        ' three-second countdown.
        Run(Sub()
                Fire(fCountdown, "picBtnStart_Click")
                For i As Integer = 1 To 3
                    Fire(fCountdown, "TimerCountdown_Tick")
                Next
            End Sub)
        Assert.Equal("Time is up", Run(Function() fCountdown.lblSec.Text))
        Assert.True(Run(Function() fCountdown.picBtnStart.Enabled AndAlso Not fCountdown.TimerCountdown.Enabled))
        Dim r As frmReminder = WaitFor(Of frmReminder)()
        Assert.Equal("Total Time: 00:00:03", Run(Function() r.lblTime.Text))
        Assert.Equal("tea is ready", Run(Function() r.txtReminder.Text))
        ' The countdown's reminder sets its bit of AlarmMode. For a window tagged "countdown",
        ' frmReminder_Closing clears that bit, which brings the mode back to Non.
        Assert.Equal(AlarmModes.Countdown, AlarmMode)
        Run(Sub() r.Close())
        Assert.Equal(AlarmModes.Non, AlarmMode)
    End Sub

    <Fact>
    Public Sub ATypedTimeIsWhatTheCountdownGetsOnTheFirstTryAndTheNext()
        ' Types into the text box inside the NumericUpDown, as a user does, so only its Text
        ' changes and TypedValue has to read it.
        Dim type As Action(Of NumericUpDown, String) = Sub(field, text) field.Controls.OfType(Of TextBox)().First().Text = text
        Dim s As frmCountdownSettings = OpenSettings()
        Run(Sub()
                ' This is the first edit in a new dialog, the case Mono leaves out of Value, yet
                ' "8" must still be stored as "08".
                type(s.nudSec, "8")
                s.btnOK.PerformClick()
            End Sub)
        Assert.Equal({"00", "00", "08"}, {Countdown.Hour, Countdown.Min, Countdown.Sec})
        ' A second dialog with two fields typed: minute 1 and second 5 are stored as "01" and
        ' "05".
        s = OpenSettings()
        Run(Sub()
                type(s.nudMin, "1")
                type(s.nudSec, "5")
                s.btnOK.PerformClick()
            End Sub)
        Assert.Equal({"00", "01", "05"}, {Countdown.Hour, Countdown.Min, Countdown.Sec})
    End Sub

    <Fact>
    Public Sub PauseKeepsTheRemainingTimeAndStopResetAndZeroTime()
        Dim label As Func(Of String) = Function() fCountdown.lblSec.Text
        Run(Sub()
                ' One minute; after five ticks, 60 - 5 = 55 seconds remain.
                Countdown.Hour = "00" : Countdown.Min = "01" : Countdown.Sec = "00"
                Fire(fCountdown, "picBtnStart_Click")
                For i As Integer = 1 To 5
                    Fire(fCountdown, "TimerCountdown_Tick")
                Next
                Fire(fCountdown, "picBtnPause_Click")
            End Sub)
        Assert.Equal("Pause", Run(label))
        Assert.False(Run(Function() fCountdown.TimerCountdown.Enabled))
        ' A second pause resumes the countdown and shows the remaining time. The next tick takes
        ' it to 54.
        Run(Sub() Fire(fCountdown, "picBtnPause_Click"))
        Assert.Equal("55 seconds", Run(label))
        Run(Sub() Fire(fCountdown, "TimerCountdown_Tick"))
        Assert.Equal("54 seconds", Run(label))
        Run(Sub() Fire(fCountdown, "picBtnStop_Click"))
        Assert.Equal("Stopped", Run(label))
        Assert.True(Run(Function() fCountdown.picBtnStart.Enabled))
        Run(Sub() Fire(fCountdown, "picBtnReset_Click"))
        Assert.Equal("Reset", Run(label))
        ' With all three parts "00", start leaves the timer off and the start button enabled.
        Run(Sub()
                Countdown.Min = "00"
                Fire(fCountdown, "picBtnStart_Click")
            End Sub)
        Assert.True(Run(Function() fCountdown.picBtnStart.Enabled AndAlso Not fCountdown.TimerCountdown.Enabled))
    End Sub

    <Fact>
    Public Sub CancelKeepsTheStoredTime()
        Run(Sub() Countdown.Sec = "07")
        Dim s As frmCountdownSettings = OpenSettings()
        Run(Sub()
                ' The changed value is thrown away, because only btnOK_Click writes Countdown, so
                ' Sec keeps "07".
                s.nudSec.Value = 42
                s.btnCancel.PerformClick()
            End Sub)
        Assert.Equal("07", Countdown.Sec)
        Assert.True(Run(Function() fCountdown.picBtnSetTimer.Enabled))
    End Sub

    <Fact>
    Public Sub ClosingWhileRunningAsksFirst()
        Run(Sub()
                Countdown.Hour = "00" : Countdown.Min = "01" : Countdown.Sec = "00"
                Fire(fCountdown, "picBtnStart_Click")
            End Sub)
        ' Closing while the countdown runs asks first. No keeps the panel shown and the timer
        ' running. Yes hides the panel, stops the timer and clears bfrmCountdown.
        Post(Sub() Fire(fCountdown, "picBtnClose_Click", fCountdown.picBtnClose))
        Assert.Equal("Close Countdown Panel", Answer(DialogResult.No))
        Assert.True(Run(Function() fCountdown.Visible AndAlso fCountdown.TimerCountdown.Enabled))
        Post(Sub() Fire(fCountdown, "picBtnClose_Click", fCountdown.picBtnClose))
        Assert.Equal("Close Countdown Panel", Answer(DialogResult.Yes))
        Assert.False(Run(Function() fCountdown.Visible OrElse fCountdown.TimerCountdown.Enabled))
        Assert.False(bfrmCountdown)
    End Sub
End Class
