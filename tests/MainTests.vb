''' <summary>The main clock window: start, 12/24 hours, analog clock, minimize, moving, tray text.</summary>
Public Class MainTests
    Public Sub New()
        UI.Start()
    End Sub

    <Fact>
    Public Sub StartShowsTheTrialNoticeThenTodaysClockTicking()
        Assert.Equal("&Use Trial Version", TrialNotice)
        ' Load runs once, so the notice shows once.
        Assert.Equal(1, TrialNotices)
        ' Both the clock and its shadow window are shown after start.
        Assert.True(Run(Function() fMain.Visible AndAlso fMainShadow.Visible))
        ' The date label shows today in MMM dd, yyyy form.
        Assert.Equal(Now.ToString("MMM dd, yyyy"), Run(Function() fMain.lblDate.Text))
        ' Each tick replaces the digit images (Destroy, then a new one) without a layout fault.
        Dim before As Image = Run(Function() fMain.picTxtSec1.Image)
        Run(Sub() Fire(fMain, "TimerMain_Tick"))
        Assert.NotSame(before, Run(Function() fMain.picTxtSec1.Image))
        Assert.True(Run(Function() fMain.TimerMain.Enabled))
    End Sub

    <Fact>
    Public Sub TwentyFourHourSwitchChangesModeOnlyFromTheOtherMode()
        Run(Sub() bSwitch24 = False)
        ' The handler acts on its sender: picBtn24hrs switches to 24 hours, and picBtnAMPM
        ' switches to 12 hours. A click for the mode already set leaves it unchanged.
        Run(Sub() Fire(fMain, "picBtn24AMPM_Click", fMain.picBtn24hrs))
        Assert.True(bSwitch24)
        Run(Sub() Fire(fMain, "picBtn24AMPM_Click", fMain.picBtn24hrs))
        Assert.True(bSwitch24)
        Run(Sub() Fire(fMain, "picBtn24AMPM_Click", fMain.picBtnAMPM))
        Assert.False(bSwitch24)
    End Sub

    <Fact>
    Public Sub AnalogClockOpensWithTheMinuteHandDrawnAndCloses()
        ' Showing the analog clock sets bfrmAnalogClock; the same click again hides the clock and
        ' clears the flag.
        Run(Sub() Fire(fMain, "picBtnAnalog_Click"))
        Assert.True(bfrmAnalogClock)
        Dim pixel As Color = Run(Function()
                                     fAnalogClock.TimerAnalog()
                                     ' The minute hand's angle, in degrees from three o'clock, is
                                     ' 6 per minute less 90. At minute 15 it is 0, so the checked
                                     ' pixel lies 60 from the centre (100, 100), at (160, 100). A
                                     ' red value under 128 means the pixel is dark.
                                     Dim a As Double = (-90 + Now.Minute * 6) * Math.PI / 180
                                     Return CType(fAnalogClock.picAnalog.Image, Bitmap).GetPixel(CInt(100 + 60 * Math.Cos(a)), CInt(100 + 60 * Math.Sin(a)))
                                 End Function)
        Assert.True(pixel.R < 128, "no hand at the minute's angle: " & pixel.ToString)
        Assert.True(Run(Function() fAnalogClock.Visible))
        Run(Sub() Fire(fMain, "picBtnAnalog_Click"))
        Assert.False(bfrmAnalogClock)
        Assert.False(Run(Function() fAnalogClock.Visible))
    End Sub

    <Fact>
    Public Sub MinimizeToTheTrayTakesTheWindowsOffAndTheTrayIconBringsThemBack()
        Run(Sub()
                ' With the tray option on, minimizing hides the shadow, and the tray icon brings
                ' the windows back.
                bShowInTray = True
                Fire(fMain, "picBtnAnalog_Click")
                fMain.picBtnMini_Click(Nothing, Nothing)
            End Sub)
        ' The window manager minimizes the clock and the analog clock with the shadow that owns them.
        Assert.True(WaitUntil(Function() fMain.WindowState = FormWindowState.Minimized AndAlso fAnalogClock.WindowState = FormWindowState.Minimized))
        Assert.False(Run(Function() fMainShadow.Visible))
        Run(Sub() Fire(fMain, "NotifyIcon_Click"))
        Assert.True(WaitUntil(Function() fMain.WindowState = FormWindowState.Normal AndAlso fAnalogClock.WindowState = FormWindowState.Normal))
        Assert.True(Run(Function() fMainShadow.Visible AndAlso fMainShadow.WindowState = FormWindowState.Normal))
        ' Hides the analog clock again, so later tests find it closed.
        Run(Sub() Fire(fMain, "picBtnAnalog_Click"))
    End Sub

    <Fact>
    Public Sub StartWithMinusMIsMinimizedWithoutTheNoticeUntilTheTrayIconBringsTheClockBack()
        ' A child process started with -m reports its state, and Probe prints these three lines
        ' for it.
        Dim report As String = Child("-m")
        Assert.Contains("minimized=True", report)
        Assert.Contains("restored=Normal|True|True", report)
        Assert.Contains("Notices=0", report)
    End Sub

    <Fact>
    Public Sub DragMovesTheWindowWithItsShadowAndAltF4IsBlocked()
        Dim moved As Point = Run(Function()
                                     Dim start As Point = fMain.Location
                                     ' The press is at (10, 10) and the move goes to (30, 25), so
                                     ' the window follows by (20, 15).
                                     MOVEFORM.Down(fMain, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                                     MOVEFORM.Move(fMain, New MouseEventArgs(MouseButtons.Left, 0, 30, 25, 0))
                                     MOVEFORM.UP(fMain)
                                     Application.DoEvents()
                                     Return New Point(fMain.Left - start.X, fMain.Top - start.Y)
                                 End Function)
        Assert.Equal(New Point(20, 15), moved)
        ' The shadow sits 50 to the right of the clock and 50 below it.
        Assert.Equal(Run(Function() New Point(fMain.Left + 50, fMain.Top + 50)), Run(Function() fMainShadow.Location))
        ' Alt+F4 must come back marked as handled, so the key does not close the clock.
        Dim altF4 As New KeyEventArgs(Keys.Alt Or Keys.F4)
        Run(Sub() Fire(fMain, "frmMain_KeyDown", fMain, altF4))
        Assert.True(altF4.Handled)
    End Sub

    <Fact>
    Public Sub TrayTooltipTellsAlarmsAndCountdown()
        ' The tray tooltip text is checked right after a fired mouse move over the tray icon.
        Dim text As Func(Of String) = Function()
                                          Fire(fMain, "NotifyIcon_MouseMove")
                                          Return fMain.NotifyIcon.Text
                                      End Function
        Run(Sub() Alarm.bMain = False)
        Assert.Equal("aClock.Pro" & vbCrLf & "All Alarms Off", Run(text))
        Run(Sub()
                Alarm.bMain = True
                bfrmCountdown = True
            End Sub)
        Assert.Equal("aClock.Pro" & vbCrLf & "Alarm(s) On" & vbCrLf & "Countdown Disabled", Run(text))
        ' Puts the countdown flag back and refreshes the icon for the tests that follow.
        Run(Sub()
                bfrmCountdown = False
                modMain.ShowIcon()
            End Sub)
    End Sub
End Class
