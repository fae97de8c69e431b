''' <summary>The world clock: choosing a city, the DST rules and the 12/24-hour format.</summary>
Public Class WorldTests
    ''' <summary>
    ''' Indexed by DayOfWeek, which counts from Sunday as 0.
    ''' </summary>
    Private ReadOnly Days() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with the 12-hour format and
    ''' the world clock window opened.
    ''' </summary>
    Public Sub New()
        UI.Start()
        Run(Sub()
                bSwitch24 = False
                Fire(fMain, "picBtnWorldClock_Click")
            End Sub)
    End Sub

    <Fact>
    Public Sub PickingACityShowsItsNameOffsetAndWeekday()
        ' Posted rather than run, because the select dialog is modal.
        Post(Sub() Fire(fWorldTime, "btnselect_Click"))
        Dim f As frmWorldTimeSettings = WaitFor(Of frmWorldTimeSettings)()
        ' The stored choice shows first; by default each clock is Canberra, australia being the 8th country.
        Run(Sub() f.cboClock.SelectedIndex = 1)
        Assert.Equal({"australia", "Canberra *, GMT+10:00"}, Run(Function() {CStr(f.lstCountry.SelectedItem), CStr(f.lstCity.SelectedItem)}))
        Run(Sub()
                f.lstCountry.SelectedItem = "japan"
                f.lstCity.SelectedIndex = 0
                f.btnOK.PerformClick()
            End Sub)
        ' The chosen city is stored as its name, a bar, its code, a % and its offset, with the
        ' country's list file kept beside it.
        Assert.Equal({"Tokyo *,|jp%GMT+09:00", "japan.cities"}, {WC.Data(1), WC.CountryFile(1)})
        Dim shown() As String = Run(Function()
                                        fWorldTime.ShowTime()
                                        ' Tokyo has no DST, so UTC plus nine hours is its time.
                                        ' The label shows am and pm in lowercase, hence ToLower.
                                        Dim tokyo As Date = Date.UtcNow.AddHours(9)
                                        Return {fWorldTime.lblTime2.Text, tokyo.ToString("hh:mm:ss tt").ToLower, fWorldTime.lblDate2.Text, Days(tokyo.DayOfWeek), fWorldTime.lblLocation2.Text}
                                    End Function)
        Assert.Equal(shown(1), shown(0))
        Assert.Equal(shown(3), shown(2))
        ' The gap is Tokyo's 540 minutes minus the local offset. At a local GMT+01:00, 540 - 60 =
        ' 480 gives +8:00 hrs, while a gap of one hour or less would read hr.
        Dim diff As Integer = 540 - CInt(TimeZoneInfo.Local.GetUtcOffset(Now).TotalMinutes)
        Assert.Equal("Tokyo *, " & If(diff >= 0, "+", "-") & Math.Abs(diff \ 60) & ":" & Math.Abs(diff Mod 60).ToString("00") & If(Math.Abs(diff \ 60) > 1, " hrs", " hr"), shown(4))
    End Sub

    ''' <summary>Sets clock 4 (GMT+0) to a rule of fixed days around now and returns its header and the hours it is ahead of UTC.</summary>
    Private Function WithRule(ByVal fromDays As Integer, ByVal toDays As Integer, ByVal flag As String, ByVal useDst As Boolean) As Object()
        ' Both dates are whole days from now, at hour 0. So -1 and 1 put now inside the period, 1
        ' and 2 put it before the period, and -2 and -1 put it after.
        Return Run(Function()
                       Dim s As Date = Now.AddDays(fromDays), e As Date = Now.AddDays(toDays)
                       WC.Data(3) = "London *,|gb%GMT+00:00"
                       WC.bDST(3) = useDst
                       fWorldTime.GetHourMin(3)
                       DST.StartMonth(3) = CByte(s.Month) : DST.StartDay(3) = CByte(s.Day) : DST.StartFlag(3) = "day" : DST.StartHour(3) = 0
                       DST.EndMonth(3) = CByte(e.Month) : DST.EndDay(3) = CByte(e.Day) : DST.EndFlag(3) = "day" : DST.EndHour(3) = 0
                       DST.Flag(3) = flag
                       fWorldTime.DiffTime(3)
                       Dim shown As Date = Date.Parse(fWorldTime.lblTime4.Text)
                       ' The hours ahead of UTC are rounded after adding 24, and Mod 24 then wraps
                       ' a shown time past midnight: 00:30 shown against 23:30 UTC gives -23 + 24
                       ' = 1.
                       Return New Object() {fWorldTime.lblLocation4.Text, Math.Round((shown.TimeOfDay - Date.UtcNow.TimeOfDay).TotalHours + 24) Mod 24}
                   End Function)
    End Function

    <Fact>
    Public Sub ADstRuleAddsAnHourExactlyInsideItsPeriod()
        ' Each flag value is run through the same three periods and is expected to give the same
        ' outcome.
        For Each flag As String In {"gmt", "local"}
            Dim inside() As Object = WithRule(-1, 1, flag, True)
            Assert.EndsWith(", DST", CStr(inside(0)))
            Assert.Equal(1.0, CDbl(inside(1)))
            Dim before() As Object = WithRule(1, 2, flag, True)
            Assert.DoesNotContain("DST", CStr(before(0)))
            Assert.Equal(0.0, CDbl(before(1)))
            Dim after() As Object = WithRule(-2, -1, flag, True)
            Assert.DoesNotContain("DST", CStr(after(0)))
        Next
        ' With its DST box off, a clock keeps standard time.
        Assert.Equal(0.0, CDbl(WithRule(-1, 1, "gmt", False)(1)))
    End Sub

    <Fact>
    Public Sub CanberraFollowsItsRealRule()
        ' The Sydney zone, which follows the same rule as Canberra, is the reference; the Id is
        ' the IANA form.
        Dim sydney As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Australia/Sydney")
        Dim header As String = Run(Function()
                                       WC.Data(0) = "Canberra *,|au%GMT+10:00"
                                       WC.bDST(0) = True
                                       ' ImportDST loads the clock's rule before GetHourMin builds
                                       ' the header that is read back.
                                       fWorldTime.ImportDST(0)
                                       fWorldTime.GetHourMin(0)
                                       Return fWorldTime.lblLocation.Text
                                   End Function)
        Assert.Equal(sydney.IsDaylightSavingTime(Date.UtcNow), header.EndsWith(", DST"))
    End Sub

    <Fact>
    Public Sub ALocalZoneBehindGmtByHoursAndMinutesGivesTheRightGap()
        ' St. John's is 3:30 behind GMT (2:30 in summer); each clock is Canberra, GMT+10:00 by default.
        Dim head As String = Child("world", timeZone:="America/St_Johns").Split(CChar(vbLf)).Single(Function(l) l.StartsWith("WorldHead0=")).Substring(11)
        Dim dst As Boolean = head.EndsWith(", DST")
        ' The gap is Canberra's 600 minutes, plus 60 when DST is shown, minus St. John's offset.
        ' In summer that offset is -150, so with Canberra on standard time 600 + 150 = 750, which
        ' gives +12:30 hrs.
        Dim gap As Integer = 600 + If(dst, 60, 0) - CInt(TimeZoneInfo.FindSystemTimeZoneById("America/St_Johns").GetUtcOffset(Date.UtcNow).TotalMinutes)
        Assert.Equal("Canberra *, +" & gap \ 60 & ":" & (gap Mod 60).ToString("00") & " hrs" & If(dst, ", DST", ""), head)
    End Sub

    <Fact>
    Public Sub TwelveTwentyFourSwitchChangesTheWorldClockFormat()
        ' The sender passed in is the button pressed, so the same handler is fired once for each
        ' format.
        Run(Sub() Fire(fMain, "picBtn24AMPM_Click", fMain.picBtn24hrs))
        Assert.Matches("^\d\d:\d\d:\d\d$", Run(Function() fWorldTime.lblTime.Text))
        Run(Sub() Fire(fMain, "picBtn24AMPM_Click", fMain.picBtnAMPM))
        Assert.Matches("^\d\d:\d\d:\d\d [ap]m$", Run(Function() fWorldTime.lblTime.Text))
    End Sub
End Class
