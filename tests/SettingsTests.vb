''' <summary>The settings dialog and its time sync.</summary>
Public Class SettingsTests
    ''' <summary>
    ''' Every test here works on the one program started by UI.Start, so a test restores the globals
    ''' it changes, as the first test does with the wav file at its end.
    ''' </summary>
    Public Sub New()
        UI.Start()
    End Sub

    ''' <summary>
    ''' Post is used rather than Run, because the click opens a modal dialog whose loop would block
    ''' Run's wait; WaitFor then finds the dialog once it is visible.
    ''' </summary>
    Private Function OpenSettings() As frmSettings
        Post(Sub() Fire(fMain, "picBtnSettings_Click"))
        Return WaitFor(Of frmSettings)()
    End Function

    ''' <summary>
    ''' Reads the startup entry that the Startup box writes under the current user's Run key.
    ''' </summary>
    Private Function RunValue() As Object
        Return Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("aClockPro")
    End Function

    <Fact>
    Public Sub OkAppliesEveryChoiceAndCancelKeepsThem()
        Run(Sub()
                ' Known starting values make each later assertion show a change made by the dialog
                ' itself.
                SelFont = 0 : bKeepTop = False : bClickSound = True : bShowInTray = True : bStartup = False
                SelWavFile = "Sound01.wav"
            End Sub)
        Dim s As frmSettings = OpenSettings()
        Dim sounds() As String = Run(Function() s.cboAlarm.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray())
        Assert.Equal("No Sound", sounds(0))
        ' Entry 0 is always No Sound. The other entries are sorted here, so the order in which the
        ' sound files are listed does not matter.
        Assert.Equal({"Sound01", "Sound02"}, sounds.Skip(1).OrderBy(Function(n) n))
        Assert.True(Run(Function() s.radioFont0.Checked AndAlso s.radioSystem.Checked AndAlso s.ckbClickSound.Checked AndAlso s.cboAlarm.Text = "Sound01"))
        ' The Test button plays the selected sound straight away, before OK, and that play appears
        ' in the captured stderr.
        Dim sound As String = Stderr(Sub()
                                         s.ckbKeepTop.Checked = True
                                         s.ckbClickSound.Checked = False
                                         s.ckbStartup.Checked = True
                                         s.radioBoth.Checked = True
                                         s.radioFont3.Checked = True
                                         s.cboAlarm.SelectedItem = "Sound02"
                                         s.btnAlarmTest.PerformClick()
                                     End Sub)
        Assert.Contains("/wav/Sound02.wav", sound)
        Run(Sub() s.btnclose.PerformClick())
        ' After OK, choosing radioBoth leaves bShowInTray False, while the other boxes map
        ' straight onto their flags.
        Assert.True(bKeepTop AndAlso Not bClickSound AndAlso Not bShowInTray AndAlso bStartup)
        Assert.Equal(3, SelFont)
        ' Font 3 selects the digit images whose names start with C; font 0, chosen later, gives
        ' S-prefixed ones.
        Assert.EndsWith("/data25/Cdigit0.jpg", DigitNums(0))
        Assert.Equal("Sound02.wav", SelWavFile)
        Assert.True(Run(Function() fMainShadow.TopMost AndAlso fMain.picBtnSettings.Enabled))
        ' Startup on is expected to write the quoted exe path under AppPath, followed by -m.
        Assert.Equal("""" & AppPath & "\aclockpro.exe"" -m", RunValue())

        s = OpenSettings()
        Run(Sub()
                s.radioFont1.Checked = True
                s.ckbStartup.Checked = False
                ' Cancel discards both the font change and the startup change made during this
                ' visit.
                s.btnCancel.PerformClick()
            End Sub)
        Assert.Equal(3, SelFont)
        Assert.True(bStartup)

        ' Another font, then the saved one again: the saved one stays.
        s = OpenSettings()
        Run(Sub()
                s.radioFont1.Checked = True
                s.radioFont3.Checked = True
                s.btnclose.PerformClick()
            End Sub)
        ' The font was changed and then changed back before OK, and SelFont still ends on 3.
        Assert.Equal(3, SelFont)

        s = OpenSettings()
        Run(Sub()
                s.ckbStartup.Checked = False
                s.radioFont0.Checked = True
                s.radioSystem.Checked = True
                s.ckbKeepTop.Checked = False
                s.ckbClickSound.Checked = True
                s.cboAlarm.SelectedIndex = 0
                s.btnclose.PerformClick()
            End Sub)
        ' Startup off is expected to write an empty string rather than delete the value: GetValue
        ' would return Nothing for a missing value, and this check would fail.
        Assert.Equal("", RunValue())
        Assert.Equal("No Sound", SelWavFile)
        Assert.True(bShowInTray AndAlso bClickSound AndAlso Not bKeepTop)
        Assert.EndsWith("/data25/Sdigit0.jpg", DigitNums(0))
        ' Puts the default sound back for the later tests that share this program.
        Run(Sub() SelWavFile = "Sound01.wav")
    End Sub

    <Fact>
    Public Sub SyncWithTheServerOfTheSettingSetsTheClockOrSaysConnectionFailure()
        ' The server thread is a background thread, so it never keeps the test process alive.
        Dim server As New Threading.Thread(Sub() Daytime.Main(New String() {})) With {.IsBackground = True}
        server.Start()
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\TelneNix\aClockPro", True)
        ' Points the program's time server setting at loopback; the Finally block removes the
        ' value however the test ends.
        key.SetValue("TimeServer", "127.0.0.1")
        Try
            Dim s As frmSettings = OpenSettings()
            Dim clock As String = Stderr(Sub()
                                             s.btnSync.PerformClick()
                                             ' TimerSync_Tick is fired within the same captured
                                             ' call, so the time set line it writes to stderr
                                             ' lands in clock.
                                             Fire(s, "TimerSync_Tick")
                                         End Sub)
            Dim status As String = Run(Function() s.txtStatus.Text)
            Assert.Contains("OK", status)
            Assert.Contains("successfully synchronized", status)
            Dim setTo As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(clock, "time set to (\d\d:\d\d:\d\d)")
            Assert.True(setTo.Success, clock)
            ' The time set must be within 5 seconds of now in either direction, because Duration
            ' makes the gap positive.
            Assert.InRange((Date.Parse(setTo.Groups(1).Value) - Now).Duration.TotalSeconds, 0, 5)

            ' A failing sync from the server of the setting, chosen anew: the box's caption and the status.
            Dim failed As Func(Of String, Integer, String()) = Function(address, index)
                                                                   key.SetValue("TimeServer", address)
                                                                   Run(Sub() s.cboServer.SelectedIndex = index)
                                                                   Post(Sub()
                                                                            s.btnSync.PerformClick()
                                                                            Fire(s, "TimerSync_Tick")
                                                                        End Sub)
                                                                   ' The sync is posted because it can open a message
                                                                   ' box. Answer finds that box, answers it and returns
                                                                   ' its caption, or throws after about 15 seconds if
                                                                   ' none opens.
                                                                   Return {Answer(), Run(Function() s.txtStatus.Text)}
                                                               End Function

            ' A healthy reply whose date cannot be read shows the failure, not a success.
            Dim bad As New Net.Sockets.TcpListener(Net.IPAddress.Parse("127.0.0.3"), 13)
            bad.Start()
            Dim reply As New Threading.Thread(Sub()
                                                  Using c As Net.Sockets.TcpClient = bad.AcceptTcpClient()
                                                      ' Swapping dashes for slashes leaves the connection
                                                      ' and the reply intact but breaks the date format
                                                      ' that the sync reads.
                                                      Dim b() As Byte = Text.Encoding.ASCII.GetBytes(Daytime.NistLine(Date.UtcNow).Replace("-", "/"))
                                                      c.GetStream().Write(b, 0, b.Length)
                                                  End Using
                                              End Sub) With {.IsBackground = True}
            reply.Start()
            ' Here the box has an empty caption, unlike the Connection Error box below, so the
            ' caption is what tells the two failures apart.
            Assert.Equal({"", "Connection Failure"}, failed("127.0.0.3", 2))
            bad.Stop()

            ' Nothing listens on this loopback address.
            Assert.Equal({"Connection Error", "Connection Failure"}, failed("127.0.0.2", 1))
            ' Cancel closes the dialog, so a later OpenSettings can find a fresh one.
            Run(Sub() s.btnCancel.PerformClick())
        Finally
            ' Removes the server value whether or not the assertions passed.
            key.DeleteValue("TimeServer")
        End Try
    End Sub
End Class
