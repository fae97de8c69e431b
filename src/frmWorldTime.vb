' Shows the current time in four world cities beside the local zone and UTC, rebuilding each
' city's time from UTC whenever ShowTime runs. On load it parses the local UTC offset, then for
' each slot 0 to 3 reads a daylight-saving rule file (ImportDST) and the city's offset from
' WC.Data (GetHourMin), keeping the results in parallel arrays indexed by slot. DiffTime adds the
' offset to UTC, applies one hour of daylight saving through DaylightTime when a rule is loaded
' and WC.bDST is set, and fills that slot's time, weekday and heading labels. ImportDST must run
' before GetHourMin for a slot, because GetHourMin ends by calling DiffTime, which reads the DST
' rule.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic

Friend Class frmWorldTime
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' City UTC offset per slot, split into hours and minutes; the minutes carry the same sign as
    ''' the hours.
    ''' </summary>
    Private WorldHour(3) As Short
    Private WorldMin(3) As Short
	''' <summary>
	''' City offset minus local offset, in minutes, per slot; used only for the heading text.
	''' </summary>
	Private DiffMin(3) As Short
    Private LocalHour, LocalMin As Short
    ''' <summary>
    ''' Most recently computed city time per slot; DaylightTime reads it to decide whether daylight
    ''' saving applies.
    ''' </summary>
    Private InterTime(3) As Date
    Private LocalTime As String


	Private Sub frmWorldTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Height = Me.PanelMain.Height

        SetLocation()

        ' The daylight name is shown only when daylight saving is in effect locally right now.
        Dim zonename As String = IIf(TimeZone.CurrentTimeZone.IsDaylightSavingTime(Now), TimeZone.CurrentTimeZone.DaylightName, TimeZone.CurrentTimeZone.StandardName)
        LocalTime = Date.Now.ToString("zzz")
        ' The "zzz" format gives the offset as "+05:30". Characters 0-2 hold the signed hour
        ' ("+05" gives 5) and characters 4-5 hold the minutes ("30"), which take the hour's sign.
        LocalHour = Val(LocalTime.Substring(0, 3))
        LocalMin = Val(LocalTime.Substring(4, 2))
        If LocalHour < 0 Then LocalMin = -LocalMin
        lblLocalTimeZone.Text = "Local Time Zone: " & zonename & " GMT" & LocalTime

		' Import the rule first, since GetHourMin displays the slot at once and that display reads
		' the rule.
		For i As Byte = 0 To 3
			ImportDST(i)
			GetHourMin(i)
		Next
        Me.TopMost = bKeepTop

        If REG.Pass = True Then
            lnkBuy.Text = ""
        End If
	End Sub
    Public Sub SetLocation()
        ' Places the form to the left of the main window, overlapping it by 10 pixels and 20
        ' pixels below its top; x is clamped so a main window near the left edge (X 100, this form
        ' 300 wide gives -190) pins it at 0.
        Dim x As Integer = fMain.Location.X - Me.Size.Width + 10
        Dim y As Integer = fMain.Location.Y + 20
        If x < 0 Then
            x = 0
        End If
        Me.Location = New Point(x, y)

        If REG.Pass = False Then REG.ShowTrialDays(lnkBuy)
    End Sub


	Public Sub ShowTime()
		' UTC is always shown in 12-hour form, whatever bSwitch24 says.
		lblGMT.Text = Date.UtcNow.ToString("hh:mm:ss tt, ddd, MMM dd yyyy")
		For i As Byte = 0 To 3
			DiffTime(i)
		Next
	End Sub

	Public Sub GetHourMin(ByVal i As Short)
		' Each WC.Data entry ends with an offset like "+05:30": the three characters six from the
		' end give the signed hour and the last two the minutes.
		Dim temp As String = WC.Data(i).Trim

		WorldHour(i) = Val(temp.Substring(temp.Length - 6, 3))
		WorldMin(i) = Val(temp.Substring(temp.Length - 2, 2))

		' Gives the minutes the hour's sign, so "-03:30" becomes -3 and -30.
		If WorldHour(i) < 0 Then WorldMin(i) = -WorldMin(i)


		Dim dt1, dt2 As Date

		' Both dates start from the same base so DateDiff yields only the offset difference; local
		' +01:00 and city +05:30 give 330 - 60 = 270 minutes.
		dt1 = #1/1/2000#
		dt2 = #1/1/2000#
		dt1 = dt1.AddHours(LocalHour)
		dt1 = dt1.AddMinutes(LocalMin)

		dt2 = dt2.AddHours(WorldHour(i))
		dt2 = dt2.AddMinutes(WorldMin(i))

		DiffMin(i) = DateDiff(DateInterval.Minute, dt1, dt2)
		DiffTime(i)
	End Sub

	Public Sub DiffTime(ByVal i As Short)
		' City standard time is UTC plus the city offset; daylight saving is added afterwards.
		InterTime(i) = Date.UtcNow
		InterTime(i) = InterTime(i).AddHours(WorldHour(i))
		InterTime(i) = InterTime(i).AddMinutes(WorldMin(i))

		' The rule is applied only when a start month was loaded and the city's flag is set;
		' otherwise the heading is shown without DST.
		If DST.StartMonth(i) <> Nothing AndAlso WC.bDST(i) Then
            InterTime(i) = DaylightTime(i, DST.StartMonth(i), DST.StartDay(i), DST.StartFlag(i), DST.StartWeekDay(i), DST.StartHour(i), DST.EndMonth(i), DST.EndDay(i), DST.EndFlag(i), DST.EndWeekDay(i), DST.EndHour(i), DST.Flag(i))
		Else
			ShowHeadText(False, i, DiffMin(i))
		End If

		Select Case i
			Case 0
                ' ToLower turns the AM/PM marker into am/pm; the 24-hour form has none.
                lblTime.Text = IIf(bSwitch24, InterTime(i).ToString("HH:mm:ss").ToLower, InterTime(i).ToString("hh:mm:ss tt").ToLower)
				' Weekday numbers Sunday as 1, so Choose maps 1 to 7 onto Sun to Sat.
				lblDate.Text = Choose(Weekday(InterTime(i)), "Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat")
			Case 1
                lblTime2.Text = IIf(bSwitch24, InterTime(i).ToString("HH:mm:ss").ToLower, InterTime(i).ToString("hh:mm:ss tt").ToLower)
				lblDate2.Text = Choose(Weekday(InterTime(i)), "Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat")

			Case 2
                lblTime3.Text = IIf(bSwitch24, InterTime(i).ToString("HH:mm:ss").ToLower, InterTime(i).ToString("hh:mm:ss tt").ToLower)
				lblDate3.Text = Choose(Weekday(InterTime(i)), "Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat")

			Case 3
                lblTime4.Text = IIf(bSwitch24, InterTime(i).ToString("HH:mm:ss").ToLower, InterTime(i).ToString("hh:mm:ss tt").ToLower)
				lblDate4.Text = Choose(Weekday(InterTime(i)), "Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat")
		End Select

	End Sub

	Public Sub ImportDST(ByVal Index As Byte)

		' The rule file is named by the two characters after the first "|" in the entry, so
		' "…|AB…" gives "AB.dst".
		Dim dstFile As String = WC.Data(Index).Substring(WC.Data(Index).IndexOf("|") + 1, 2) & ".dst"

        FileExists(AppPath & "\timezone\dst\" & dstFile)
		
        Dim sr As New IO.StreamReader(AppPath & "\timezone\dst\" & dstFile)
        Dim lines As String() = sr.ReadToEnd.Split(vbNewLine)
		
        ' Only the fourth line of the file is used, split on "/": field 0 is ignored, fields 1-5
        ' describe the start, 6-10 the end, and 11 the flag "local" or "gmt" that DaylightTime
        ' switches on.
        Dim fields As String() = lines(3).Split("/")

		sr.close()

		DST.StartMonth(Index) = fields(1)
		DST.StartDay(Index) = fields(2)
		DST.StartFlag(Index) = fields(3)
		DST.StartWeekDay(Index) = fields(4)
		DST.StartHour(Index) = fields(5)

		DST.EndMonth(Index) = fields(6)
		DST.EndDay(Index) = fields(7)
		DST.EndFlag(Index) = fields(8)
		DST.EndWeekDay(Index) = fields(9)
		DST.EndHour(Index) = fields(10)

		DST.Flag(Index) = fields(11)
	End Sub

	Private Function DaylightTime(ByVal i As Short, ByVal SMonth As Byte, ByVal SDay As Byte, ByVal SFlag As String, ByVal SWeekday As Byte, ByVal SHour As Byte, ByVal EMonth As Byte, ByVal EDay As Byte, ByVal EFlag As String, ByVal EWeekday As Byte, ByVal EHour As Byte, ByVal Flag As String) As Date

		Dim StartDay, EndDay As Byte
		Dim StartTime, EndTime As Date

		' "day" means a fixed day of the month; any other flag names the nth weekday, found by
		' FindDay.
		If SFlag = "day" Then
			StartDay = SDay
		Else
			StartDay = FindDay(SMonth, SWeekday, SFlag)
		End If
		If EFlag = "day" Then
			EndDay = EDay
		Else
			EndDay = FindDay(EMonth, EWeekday, EFlag)
		End If

		' Rules are applied to the current year, each starting at its given hour.
		StartTime = DateSerial(Date.Now.Year, SMonth, StartDay)
		StartTime = StartTime.AddHours(SHour)
		EndTime = DateSerial(Date.Now.Year, EMonth, EndDay)
		EndTime = EndTime.AddHours(EHour)

		Select Case Flag
			' With "local" the city's standard time is tested and the window ends one hour before
			' EndTime; with an end at 03:00, a city time of 02:30 already falls outside.
			Case "local"
				If StartTime < EndTime Then
					If InterTime(i) > StartTime AndAlso InterTime(i) < EndTime.AddHours(-1) Then
						ShowHeadText(True, i, DiffMin(i))
						Return InterTime(i).AddHours(1)
					Else
						ShowHeadText(False, i, DiffMin(i))
						Return InterTime(i)
					End If
				Else
					If InterTime(i) > StartTime OrElse InterTime(i) < EndTime.AddHours(-1) Then
						ShowHeadText(True, i, DiffMin(i))
						Return InterTime(i).AddHours(1)
					Else
						ShowHeadText(False, i, DiffMin(i))
						Return InterTime(i)
					End If
				End If

			' With "gmt" the current UTC time is tested against the window instead, with no
			' one-hour shift at the end.
			Case "gmt"
				If StartTime < EndTime Then
					If Date.UtcNow > StartTime AndAlso Date.UtcNow < EndTime Then
						ShowHeadText(True, i, DiffMin(i))
						Return InterTime(i).AddHours(1)
					Else
						ShowHeadText(False, i, DiffMin(i))
						Return InterTime(i)
					End If
				Else
					If Date.UtcNow > StartTime OrElse Date.UtcNow < EndTime Then
						ShowHeadText(True, i, DiffMin(i))
						Return InterTime(i).AddHours(1)
					Else
						ShowHeadText(False, i, DiffMin(i))
						Return InterTime(i)
					End If
				End If
		End Select

		' An unrecognised flag leaves the time at standard time.
		ShowHeadText(False, i, DiffMin(i))
		Return InterTime(i)
	End Function

	''' <summary>
	''' searchWDay uses Weekday's numbering (Sunday = 1); "first", "second" and "third" scan days
	''' 1-7, 8-14 and 15-21, and "last" scans the final seven days, 25 to 31 in a 31-day month. Any
	''' other flag returns the Byte default 0.
	''' </summary>
	Private Function FindDay(ByVal searchMonth As Byte, ByVal searchWDay As Byte, ByVal Flag As String) As Byte
		Dim i, imax As Byte
		Dim tempTime As Date

		Select Case Flag
			Case "first"
				For i = 1 To 7
					tempTime = DateSerial(Now.Year, searchMonth, i)
					If Weekday(tempTime) = searchWDay Then

						Return i
					End If
				Next
			Case "second"
				For i = 8 To 14
					tempTime = DateSerial(Now.Year, searchMonth, i)
					If Weekday(tempTime) = searchWDay Then
						Return i
					End If
				Next
			Case "third"
				For i = 15 To 21
					tempTime = DateSerial(Now.Year, searchMonth, i)
					If Weekday(tempTime) = searchWDay Then
						Return i
					End If
				Next
			Case "last"
				imax = Date.DaysInMonth(Now.Year, searchMonth)

				For i = imax - 6 To imax
					tempTime = DateSerial(Now.Year, searchMonth, i)
					If Weekday(tempTime) = searchWDay Then
						Return i
					End If
				Next
		End Select
	End Function
    ''' <summary>
    ''' Heading is the text before the first comma in WC.Data, then the difference from local time
    ''' as signed hours and minutes; 270 minutes gives "+4:30 hrs" and -90 gives "-1:30 hr", since \
    ''' and Mod both keep the sign and only their absolute values are printed.
    ''' </summary>
    Private Sub ShowHeadText(ByVal bDST As Boolean, ByVal index As Byte, ByVal Diff As Short)

        Dim lbl As Label
        Select Case index
            Case 0
                lbl = lblLocation
            Case 1
                lbl = lblLocation2
            Case 2
                lbl = lblLocation3
            Case 3
                lbl = lblLocation4
        End Select

        ' During daylight saving the city is one hour further ahead of local time.
        If bDST = True Then Diff += 60
        Dim d As Byte = Math.Abs(Diff \ 60)

        lbl.Text = WC.Data(index).Substring(0, WC.Data(index).IndexOf(",")) & ", " & IIf(Diff >= 0, "+" & d, "-" & d) & ":" & Math.Abs(Diff Mod 60).ToString("0#") & IIf(d > 1, " hrs", " hr") & IIf(bDST = True, ", DST", "")

    End Sub
    ''' <summary>
    ''' Dragging the panel or header moves the form, with MOVEFORM tracking down, move and up.
    ''' </summary>
    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMain.MouseMove, lblHeader.MouseMove
        MOVEFORM.Move(Me, e)
    End Sub

    Private Sub Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMain.MouseUp, lblHeader.MouseUp
        MOVEFORM.Up(Me)
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMain.MouseDown, lblHeader.MouseDown
        MOVEFORM.Down(Me, e)
    End Sub
    Private Sub btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Trial status is checked before the settings dialog opens.
        If REG.Pass = False Then REG.CheckTrialDays()
        Dim a As New frmWorldTimeSettings
        a.ShowDialog()
    End Sub
    Private Sub SoundOfMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSelect.MouseDown, btnclose.MouseDown, btnMini.MouseDown
        SOUNDS.Click()
    End Sub
    Private Sub frmWorldTime_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing


        ' Clearing the flag and re-enabling the main window's world clock button lets that button
        ' open this form again.
        bfrmWorldTime = False

        With fMain
            .picBtnWorldClock.Enabled = True
            fMain.picBtnRedraw(.picBtnWorldClock, Nothing)

            .Activate()
        End With

    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Hide()
        ' Hiding does not raise Closing, so the same cleanup is run directly; it ignores both
        ' arguments.
        frmWorldTime_Closing(Nothing, Nothing)
    End Sub
	Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key presses go to the main window's handler, which receives this form's event arguments.
        fMain.DisableAltF4(sender, e)
	End Sub


    Private Sub lnkBuy_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuy.LinkClicked
        fMain.ShowAbout(String.Empty)
    End Sub

    Private Sub btnMini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMini.Click
        fMain.picBtnMini_Click(Nothing, Nothing)
    End Sub

    Private Sub lnkNote_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNote.LinkClicked
        MessageBox.Show("If you are seeing the incorrect time, it is possible that your computer's time zone is set incorrectly. You can set the proper time zone, using Date and Time icon in the Windows control panel." & vbCrLf & vbCrLf & "* If your computer's time zone is changed, you need to restart aClock Pro.", "Note")
    End Sub
End Class
