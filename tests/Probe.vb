''' <summary>
''' The test program's own start, for the tests that need a new process of the clock: given a
''' scenario, it starts the clock in the HOME and MONO_REGISTRY_PATH that the test gives it and
''' prints what the clock then holds.
''' </summary>
Module Probe
    Sub Main(ByVal args() As String)
        Select Case args(0)
            Case "missed"
                With Registry.CurrentUser.CreateSubKey("Software\TelneNix\aClockPro\Alarm")
                    .SetValue("AlarmSetTime0", True)
                    .SetValue("AlarmSetDate0", True)
                    .SetValue("AlarmDate0", Now.Date.AddDays(-1))
                    .SetValue("AlarmTime0", "07:30")
                    .SetValue("AlarmReminder0", "call home")
                End With
            Case "expired"
                Registry.LocalMachine.CreateSubKey("Software\CommonATRShare").SetValue("ATR100", New RegClass().xEncrypt(Now.AddDays(-25).ToString))
        End Select
        UI.Start()
        Console.WriteLine("loaded")
        If args(0) = "change" Then
            Change()
            ' Drags the clock 20 right and 15 down, then closes it by its close picture, as a user
            ' does; closing ends the program, which then writes its registry as it ends.
            Dim spot As Point = Run(Function() fMain.PointToScreen(New Point(10, 10)))
            ' The focus click, then the press after a wait: under a window manager Mono takes the
            ' first click on a window as focus.
            Xdo("mousemove " & spot.X & " " & spot.Y & " click 1")
            Xdo("mousedown 1")
            Xdo("mousemove_relative 20 15")
            Xdo("mouseup 1")
            Dim close As Point = Run(Function() fMain.picBtnClose.PointToScreen(New Point(5, 5)))
            Xdo("mousemove " & close.X & " " & close.Y & " click 1")
            For i As Integer = 1 To 100
                If fMain.IsDisposed Then Exit For
                Threading.Thread.Sleep(50)
            Next
            Return
        ElseIf args(0) = "-m" Then
            ' Started minimized; the window manager iconifies the clock once it is shown.
            Console.WriteLine("minimized=" & WaitUntil(Function() fMain.WindowState = FormWindowState.Minimized))
            Run(Sub() Fire(fMain, "NotifyIcon_Click"))
            WaitUntil(Function() fMain.WindowState = FormWindowState.Normal)
            Console.WriteLine(Run(Function() "restored=" & fMain.WindowState.ToString & "|" & fMain.Visible & "|" & fMainShadow.Visible))
            Console.WriteLine(Run(AddressOf Report))
        Else
            If args(0) = "world" Then Run(Sub() Fire(fMain, "picBtnWorldClock_Click"))
            ' One tick of TimerMain, which plays the alarm sound while an alarm is sounding.
            Threading.Thread.Sleep(1500)
            Console.WriteLine(Run(AddressOf Report))
        End If
        Environment.Exit(0)
    End Sub

    Private Sub Change()
        Run(Sub()
                SelFont = 2
                bSwitch24 = True
                bKeepTop = True
                Alarm.aTime(0) = #1/1/2000 7:05:40 PM#
                Alarm.aDate(0) = #3/4/2027#
                Alarm.bSetTime(0) = True
                Alarm.bSetDate(0) = True
                Alarm.Reminder(0) = "dentist"
                Alarm.bRecurrent(1) = True
                Alarm.RecurrentType(1) = Re.Monthly
                Alarm.RecurrentDay(1) = 15
                Countdown.Hour = "01" : Countdown.Min = "30" : Countdown.Sec = "05"
                Countdown.Reminder = "tea"
                ' The analog clock shown and hidden again, so its Closing runs as the program ends.
                Fire(fMain, "picBtnAnalog_Click")
                Fire(fMain, "picBtnAnalog_Click")
                Fire(fMain, "picBtnWorldClock_Click")
            End Sub)
        Post(Sub() Fire(fWorldTime, "btnselect_Click"))
        Dim f As frmWorldTimeSettings = WaitFor(Of frmWorldTimeSettings)()
        Run(Sub()
                f.cboClock.SelectedIndex = 2
                f.lstCountry.SelectedItem = "india"
                f.lstCity.SelectedIndex = 1
                f.ckbDST.Checked = False
                f.btnOK.PerformClick()
            End Sub)
    End Sub

    Private Function Report() As String
        Dim lines As New List(Of String) From {
            "SelFont=" & SelFont, "Switch24=" & bSwitch24, "KeepTop=" & bKeepTop,
            "ShowInTray=" & bShowInTray, "ClickSound=" & bClickSound, "Wav=" & SelWavFile,
            "Countdown=" & Countdown.Hour & "." & Countdown.Min & "." & Countdown.Sec & "|" & Countdown.Reminder,
            "World0=" & WC.Data(0) & "|" & WC.Country(0) & "|" & WC.City(0) & "|" & WC.bDST(0),
            "World2=" & WC.Data(2) & "|" & WC.CountryFile(2) & "|" & WC.City(2) & "|" & WC.bDST(2),
            "AlarmMode=" & AlarmMode.ToString, "Location=" & fMain.Location.X & "," & fMain.Location.Y,
            "Notices=" & TrialNotices, "WorldHead0=" & fWorldTime.lblLocation.Text}
        For i As Integer = 0 To 1
            lines.Add("Alarm" & i & "=" & Alarm.aTime(i).ToString("HH:mm") & "|" & Alarm.aDate(i).ToString("yyyy-MM-dd") & "|" &
                Alarm.bSetTime(i) & "|" & Alarm.bSetDate(i) & "|" & Alarm.bRecurrent(i) & "|" & Alarm.RecurrentType(i).ToString & "|" &
                Alarm.RecurrentDay(i) & "|" & Alarm.Reminder(i))
        Next
        For Each r As frmReminder In Application.OpenForms.OfType(Of frmReminder)()
            lines.Add("Reminder=" & r.lblHeader.Text & "|" & r.lblTime.Text & "|" & r.txtReminder.Text.Replace(vbNewLine, " "))
        Next
        Return String.Join(vbLf, lines)
    End Function

    ''' <summary>Runs xdotool with the given commands and waits for the clock to handle them.</summary>
    Private Sub Xdo(ByVal commands As String)
        Diagnostics.Process.Start("xdotool", commands).WaitForExit()
        Threading.Thread.Sleep(500)
    End Sub

    ''' <summary>A new, empty folder for a child's HOME and registry.</summary>
    Function NewHome() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Function

    ''' <summary>
    ''' Runs this program with a scenario in a registry of its own, and in the time zone given if
    ''' any; returns stdout, then stderr. It runs on a screen of its own without a window manager,
    ''' where no window of the test process takes its clicks and Mono keeps the clock's Location
    ''' (openbox, taking the window over on a busy machine, at times leaves Mono with 0,0). The
    ''' minimized start needs the window manager: it shares the test's screen and openbox.
    ''' </summary>
    Function Child(ByVal scenario As String, Optional ByVal home As String = Nothing, Optional ByVal timeZone As String = Nothing) As String
        If home Is Nothing Then home = NewHome()
        Dim info As New Diagnostics.ProcessStartInfo("mono", "aClock.Tests.exe " & scenario) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        If scenario <> "-m" Then
            ' -noreset: a server reset while Mono connects (seen on a busy machine) fails its start
            ' with "Could not open display".
            info.Arguments = "-a -s ""-screen 0 1024x768x24 -noreset"" mono " & info.Arguments
            info.FileName = "xvfb-run"
        End If
        info.EnvironmentVariables("HOME") = home
        info.EnvironmentVariables("MONO_REGISTRY_PATH") = home & "/machine"
        If timeZone IsNot Nothing Then info.EnvironmentVariables("TZ") = timeZone
        Using p As Diagnostics.Process = Diagnostics.Process.Start(info)
            Dim err As Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
            Dim out As String = p.StandardOutput.ReadToEnd()
            Assert.True(p.WaitForExit(60000), scenario & " did not end")
            Return out & vbLf & "stderr:" & vbLf & err.Result
        End Using
    End Function
End Module
