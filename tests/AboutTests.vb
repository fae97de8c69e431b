''' <summary>The about box, the registration dialog and the trial.</summary>
Public Class AboutTests
    Public Sub New()
        UI.Start()
    End Sub

    Private Function OpenAbout() As frmAbout
        ' Posted rather than run, because the click opens a window; WaitFor then returns the about
        ' box once it is open.
        Post(Sub() Fire(fMain, "picBtnAbout_Click"))
        Return WaitFor(Of frmAbout)()
    End Function

    <Fact>
    Public Sub AboutShowsTrialDaysLeftAndTheUser()
        ' The trial start is kept so that the Finally block can put it back even if an assert
        ' fails, leaving later tests the same trial.
        Dim stored As Date = REG.CreationTime
        Try
            ' The trial lasts 21 days, as the expired start's message shows. A trial begun 5 days
            ' ago leaves 21 - 5 = 16 days. One begun 20 days ago is on its last day.
            For Each back As Integer In {5, 20}
                Run(Sub() REG.CreationTime = Now.Date.AddDays(-back))
                Dim a As frmAbout = OpenAbout()
                Assert.EndsWith(If(back = 5, ", 16 Days Left", ", Last Day"), Run(Function() a.lblVersion.Text))
                Assert.EndsWith(Environment.UserName.ToUpper, Run(Function() a.lblUser.Text))
                Run(Sub() a.btnOK.PerformClick())
            Next
        Finally
            Run(Sub() REG.CreationTime = stored)
        End Try
    End Sub

    <Fact>
    Public Sub TheLinksReachTheDesktopOpenerWithTheirTargets()
        ' The targets are read back from this file under HOME. Deleting it first keeps lines from
        ' an earlier run out of the count of four.
        Dim log As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        File.Delete(log)
        Dim a As frmAbout = OpenAbout()
        Run(Sub()
                Fire(a, "supportemail_LinkClicked")
                Fire(a, "lnkURL_LinkClicked")
                Fire(a, "btnBuy_Click")
                Fire(a, "LinkReadMe_LinkClicked")
                a.btnOK.PerformClick()
            End Sub)
        Dim lines As String() = {}
        ' Polls up to 100 times, 50 ms apart, so for about five seconds, until all four targets
        ' are in.
        For i As Integer = 1 To 100
            If File.Exists(log) Then lines = File.ReadAllLines(log)
            If lines.Length = 4 Then Exit For
            Thread.Sleep(50)
        Next
        ' Each opener runs on its own, so the lines come in any order.
        Dim targets As String() = {"mailto:support@clockworx.example?subject=About aClock.Pro - Build Version " & Application.ProductVersion,
            "http://www.clockworx.example", "http://www.clockworx.example/purchase.htm", Path.Combine(AppPath, "html", "index.htm")}
        Assert.Equal(targets.OrderBy(Function(t) t), lines.OrderBy(Function(t) t))
    End Sub

    <Fact>
    Public Sub WrongRegistrationCodesAreRefusedAndNothingIsWritten()
        Dim a As frmAbout = OpenAbout()
        Post(Sub() a.btnEnterReg.PerformClick())
        Dim r As frmReg = WaitFor(Of frmReg)()
        ' Fifteen characters, then sixteen with a forbidden letter.
        For Each code As String() In {New String() {"ABCDE", "FGHJK", "MNPQR", ""}, New String() {"ABCDE", "FGHJK", "MNPQO", "H"}}
            Run(Sub()
                    r.txtReg1.Text = code(0) : r.txtReg2.Text = code(1) : r.txtReg3.Text = code(2) : r.txtReg4.Text = code(3)
                End Sub)
            Post(Sub() Fire(r, "btnReg_Click"))
            ' Both codes must bring up the same refusal.
            Assert.Equal("Wrong Registration Code", Answer())
        Next
        ' The beta test box takes the code with three dashes; with fewer, the click fails as the code has it.
        Run(Sub() r.txtTest.Text = "ABCDE-FGHJK-MNPQR-S")
        Post(Sub() Fire(r, "Button1_Click"))
        Assert.Equal("Wrong Registration Code", Answer())
        Run(Sub() r.txtTest.Text = "ABCDE-FGHJK")
        ' The fault arrives wrapped twice on its way to the test, so its type is checked two
        ' levels in.
        Dim fault As Exception = Assert.ThrowsAny(Of Exception)(Sub() Run(Sub() Fire(r, "Button1_Click")))
        Assert.IsType(Of IndexOutOfRangeException)(fault.InnerException.InnerException)
        Run(Sub()
                r.btnClose.PerformClick()
                a.btnOK.PerformClick()
            End Sub)
        ' After the refusals the program is still unregistered and the stored code is still empty.
        Assert.False(REG.Pass)
        Assert.Equal("", Registry.CurrentUser.OpenSubKey("Software\TelneNix\RegCode").GetValue("aClockPro15", ""))
    End Sub

    <Fact>
    Public Sub AStartTwentyFiveDaysAfterTheTrialBeganIsRefused()
        ' Child runs the Probe scenario that writes a trial start 25 days back, past the 21 days,
        ' in a registry of its own. A refused start ends before Probe prints "loaded".
        Dim output As String = Child("expired")
        Assert.Contains("message: 21-day Trial Check", output)
        Assert.DoesNotContain("loaded", output)
    End Sub
End Class
