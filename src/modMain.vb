' Holds the application's shared state and its startup. Module fields carry one instance of each
' form and helper class, the user options, and fixed-size arrays for four world clocks, their DST
' rules and thirty alarm slots. Main allocates every array and only then runs the main form's
' message loop, so no indexed access works before it. ShowIcon derives the tray icon from the
' alarm slots, SelectFont fills DigitNums with image paths, and SaveSettings writes the options,
' world-clock choices and every alarm slot to the current user's registry. FileExists and AppEnd
' end the process outright.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.IO

Module modMain
#Region "Classes and Forms"
	Public AppPath As String=Application.StartupPath
	Public SOUNDS As New SoundClass
	Public MOVEFORM As New MoveFormClass
	Public REG As New RegClass
	Public SYNC As New classSync
	Public fMain As New frmMain
	Public fMainShadow As New frmMainShadow
	Public fWorldTime As New frmWorldTime
	Public fCountdown As New frmCountdown
	Public fAnalogClock As New frmAnalogClock
	Public fAlarm As New frmAlarm
#End Region
#Region "Options Variables"
	Public bSkip As Boolean
	Public bClickSound As Boolean
	Public bStartup As Boolean
	Public bStartupHidden As Boolean
	Public SelListView As Byte
	Public bIniViewList As Boolean
	Public bSwitch24 As Boolean
	Public bShowInTray As Boolean
	Public bKeepTop As Boolean
	Public SelFont As Byte
	Public SelWavFile As String
#End Region
#Region "FORMS State"
	Public bfrmCountdown As Boolean
	Public bfrmWorldTime As Boolean
	Public bfrmAlarmClock As Boolean
	Public bfrmAnalogClock As Boolean
#End Region
#Region "Countdown clock variables"
	''' <summary>
	''' Hour, Min and Sec are strings; SaveSettings joins them with dots into one registry value.
	''' </summary>
	Public Structure StructureCountdown
		Dim Hour As String
		Dim Min As String
		Dim Sec As String
		Dim hh As String
		Dim mm As String
		Dim ss As String
		Dim Reminder As String
	End Structure
	Public Countdown As StructureCountdown
#End Region
#Region "Colors"
	Public Structure StructureColor
		Dim Orange As Color
		Dim LiteGray As Color
	End Structure
	Public iColor As StructureColor
#End Region
#Region "Alarm variables"
	Public Structure StructureAlarm
		''' <summary>
		''' Count is the highest index, not the number of slots: each array is built as New
		''' X(Count), which gives 30 entries, 0 to 29.
		''' </summary>
		Const Count As Byte = 29
		Dim bSetTime() As Boolean
		Dim bSetDate() As Boolean
		Dim bRecurrent() As Boolean
		Dim RecurrentType() As Re
		Dim RecurrentDay() As Byte
		Dim bRecurrentReminder() As Boolean
		Dim aTime() As Date
		Dim aDate() As Date
		Dim Reminder() As String
		Dim Status() As String
		Dim bMain As Boolean
		Dim ReminderCount As Byte
		''' <summary>
		''' Max bounds the scan in ShowIcon, so it must stay at or below Count.
		''' </summary>
		Dim Max As Byte
	End Structure
	Public Alarm As StructureAlarm
	Public Enum AlarmModes As Byte
		Non = 0
		Countdown = 1
		Clock = 2
		Both = 3
	End Enum
	Public AlarmMode As AlarmModes = AlarmModes.Non
	''' <summary>
	''' Values 1 to 7 run Sunday to Saturday; SaveSettings writes a slot's value as its number, so
	''' Monthly is stored as 8.
	''' </summary>
	Public Enum Re As Byte
		Everyday = 0
		Sunday = 1
		Monday = 2
		Tuesday = 3
		Wednesday = 4
		Thursday = 5
		Friday = 6
		Saturday = 7
		Monthly = 8
	End Enum
#End Region
#Region "World Clock variables"
	''' <summary>
	''' The arrays run in parallel, one entry per clock at indexes 0 to 3, matching SaveSettings'
	''' loop.
	''' </summary>
	Public WC As StructureWorldClock
	Public Structure StructureWorldClock
		Dim Country() As Byte
		Dim CountryFile() As String
		Dim City() As Short
		Dim Data() As String
		Public bDST() As Boolean
		Dim SelClock As Byte
	End Structure
	''' <summary>
	''' Ten entries whose index equals the digit shown; SelectFont fills them.
	''' </summary>
	Public DigitNums(9) As String
#End Region
#Region "DST variables"
	Public DST As DSTStructure
	Public Structure DSTStructure
		Dim Name() As String
		Dim StartMonth() As Byte
		Dim StartDay() As Byte
		Dim StartFlag() As String
		Dim StartWeekDay() As Byte
		Dim StartHour() As Byte
		Dim EndMonth() As Byte
		Dim EndDay() As Byte
		Dim EndFlag() As String
		Dim EndWeekDay() As Byte
		Dim EndHour() As Byte
		Dim Flag() As String
	End Structure
#End Region
#Region "vars"
	Public Const NoData As String = "no data"
	Public Const NoSound As String = "No Sound"
	Public Const aDone As String = "(Done)"
	Public Const aPast As String = "(Past)"
	Public Const aMissed As String = "(Missed)"
	Public Const aRecurrent As String = "(Recurrent)"
	Public OSMajorVersion As Byte=Environment.OSVersion.Version.Major
#End Region
	Sub Main()
		iColor.Orange = Color.FromArgb(255, 192, 128)
		iColor.LiteGray = Color.FromArgb(224, 224, 224)
		'initilize arrays
		WC.Country = New Byte(3) {}
		' Bound 3 gives four elements, one for each world clock.
		WC.CountryFile = New String(3) {}
		WC.City = New Short(3) {}
		WC.Data = New String(3) {}
		WC.bDST = New Boolean(3) {}
		' DST rule arrays likewise hold four entries.
		DST.EndDay = New Byte(3) {}
		DST.EndFlag = New String(3) {}
		DST.EndHour = New Byte(3) {}
		DST.EndMonth = New Byte(3) {}
		DST.EndWeekDay = New Byte(3) {}
		DST.Name = New String(3) {}
		DST.StartDay = New Byte(3) {}
		DST.StartFlag = New String(3) {}
		DST.StartHour = New Byte(3) {}
		DST.StartMonth = New Byte(3) {}
		DST.StartWeekDay = New Byte(3) {}
		DST.Flag = New String(3) {}
		' Until these lines the alarm arrays are Nothing, and ShowIcon and SaveSettings would fail
		' on their first index.
		Alarm.aDate = New Date(StructureAlarm.Count) {}
		Alarm.aTime = New Date(StructureAlarm.Count) {}
		Alarm.Status = New String(StructureAlarm.Count) {}
		Alarm.bSetDate = New Boolean(StructureAlarm.Count) {}
		Alarm.bSetTime = New Boolean(StructureAlarm.Count) {}
		Alarm.Reminder = New String(StructureAlarm.Count) {}
		Alarm.bRecurrent = New Boolean(StructureAlarm.Count) {}
		Alarm.RecurrentType = New Re(StructureAlarm.Count) {}
		Alarm.RecurrentDay = New Byte(StructureAlarm.Count) {}
		Alarm.bRecurrentReminder = New Boolean(StructureAlarm.Count) {}
		' Blocks until the main form closes, so nothing placed after it runs during the session.
		Application.Run(fMain)
	End Sub
	''' <summary>
	''' Returns quietly when the file is present; otherwise it reports and calls AppEnd, which ends
	''' the process, so a caller never continues past a missing file.
	''' </summary>
	Public Sub FileExists(ByVal filename As String)
		If File.Exists(filename) Then Exit Sub
		MessageBox.Show("Data file(s) not found. Please uninstall and reinstall aClock Pro    ", "Data file(s) not found", MessageBoxButtons.OK, MessageBoxIcon.Information)
		AppEnd()
	End Sub
	Public Sub Destroy(ByVal pb As PictureBox)
		' The PictureBox must have an image set. It is detached before it is disposed, so no
		' layout measures a disposed image.
		Dim img As Image = pb.Image
		pb.Image = Nothing
		img.Dispose()
	End Sub
	''' <summary>
	''' Picks the tray icon from alarm state: the alarm indicator is on when any slot from 0 to Max
	''' has a time set.
	''' </summary>
	Public Sub ShowIcon()
		' The old icon is released before a new one is loaded from disk, since each call creates a
		' fresh Icon.
		fMain.NotifyIcon.Icon.Dispose()
		Alarm.bMain = False
		For i As Byte = 0 To Alarm.Max
			If Alarm.bSetTime(i) Then
				Alarm.bMain = True
				Exit For
			End If
		Next
		If Alarm.bMain Then
			fMain.picIMGAlarmOn.Visible = True
			fMain.NotifyIcon.Icon = New Icon(AppPath & "\data25\clockon.ico")
		Else
			fMain.picIMGAlarmOn.Visible = False
			fMain.NotifyIcon.Icon = New Icon(AppPath & "\data25\clockoff.ico")
		End If
		' On OS major versions below 5 a third icon replaces whichever one was chosen above.
		If OSMajorVersion<5 Then fMain.NotifyIcon.Icon = New Icon(AppPath & "\data25\aclock.ico")
		fMain.Refresh()
	End Sub
	''' <summary>
	''' Indexes 0 to 4 choose the image-set prefix S, A, B, C or D; any other index leaves DigitNums
	''' as it was.
	''' </summary>
	Public Sub SelectFont(ByVal fontIndex As Byte)
		Select Case fontIndex
			Case 0
				DigitNums = New String() {AppPath & "/data25/Sdigit0.jpg", _
				 AppPath & "/data25/Sdigit1.jpg", _
				 AppPath & "/data25/Sdigit2.jpg", _
				 AppPath & "/data25/Sdigit3.jpg", _
				 AppPath & "/data25/Sdigit4.jpg", _
				 AppPath & "/data25/Sdigit5.jpg", _
				 AppPath & "/data25/Sdigit6.jpg", _
				 AppPath & "/data25/Sdigit7.jpg", _
				 AppPath & "/data25/Sdigit8.jpg", _
				 AppPath & "/data25/Sdigit9.jpg"}
			Case 1
				DigitNums = New String() {AppPath & "/data25/Adigit0.jpg", _
				 AppPath & "/data25/Adigit1.jpg", _
				 AppPath & "/data25/Adigit2.jpg", _
				 AppPath & "/data25/Adigit3.jpg", _
				 AppPath & "/data25/Adigit4.jpg", _
				 AppPath & "/data25/Adigit5.jpg", _
				 AppPath & "/data25/Adigit6.jpg", _
				 AppPath & "/data25/Adigit7.jpg", _
				 AppPath & "/data25/Adigit8.jpg", _
				 AppPath & "/data25/Adigit9.jpg"}
			Case 2
				DigitNums = New String() {AppPath & "/data25/Bdigit0.jpg", _
				 AppPath & "/data25/Bdigit1.jpg", _
				 AppPath & "/data25/Bdigit2.jpg", _
				 AppPath & "/data25/Bdigit3.jpg", _
				 AppPath & "/data25/Bdigit4.jpg", _
				 AppPath & "/data25/Bdigit5.jpg", _
				 AppPath & "/data25/Bdigit6.jpg", _
				 AppPath & "/data25/Bdigit7.jpg", _
				 AppPath & "/data25/Bdigit8.jpg", _
				 AppPath & "/data25/Bdigit9.jpg"}
			Case 3
				DigitNums = New String() {AppPath & "/data25/Cdigit0.jpg", _
				 AppPath & "/data25/Cdigit1.jpg", _
				 AppPath & "/data25/Cdigit2.jpg", _
				 AppPath & "/data25/Cdigit3.jpg", _
				 AppPath & "/data25/Cdigit4.jpg", _
				 AppPath & "/data25/Cdigit5.jpg", _
				 AppPath & "/data25/Cdigit6.jpg", _
				 AppPath & "/data25/Cdigit7.jpg", _
				 AppPath & "/data25/Cdigit8.jpg", _
				 AppPath & "/data25/Cdigit9.jpg"}
			Case 4
				DigitNums = New String() {AppPath & "/data25/Ddigit0.jpg", _
				 AppPath & "/data25/Ddigit1.jpg", _
				 AppPath & "/data25/Ddigit2.jpg", _
				 AppPath & "/data25/Ddigit3.jpg", _
				 AppPath & "/data25/Ddigit4.jpg", _
				 AppPath & "/data25/Ddigit5.jpg", _
				 AppPath & "/data25/Ddigit6.jpg", _
				 AppPath & "/data25/Ddigit7.jpg", _
				 AppPath & "/data25/Ddigit8.jpg", _
				 AppPath & "/data25/Ddigit9.jpg"}
		End Select
	End Sub
	''' <summary>
	''' The tray icon is disposed first so it leaves the notification area before End stops the
	''' process at once.
	''' </summary>
	Public Sub AppEnd()
		fMain.NotifyIcon.Dispose()
		fMain.Close()
		End
	End Sub
	''' <summary>
	''' Writes every option and all 30 alarm slots, not just those up to Max, so unused slots are
	''' saved too.
	''' </summary>
	Public Sub SaveSettings()
		Dim i As Byte
		Dim rk As RegistryKey
		Dim rk2 As RegistryKey
		' OpenSubKey does not create keys, so the key and its Alarm subkey must already exist.
		rk = Registry.CurrentUser.OpenSubKey("Software\TelneNix\aClockPro", True)
		rk.SetValue("AppPath", AppPath)
		rk.SetValue("LocationX", fMain.Location.X)
		rk.SetValue("LocationY", fMain.Location.Y)
		rk.SetValue("SelectedFont", SelFont)
		rk.SetValue("SelectedListView", SelListView)
		rk.SetValue("SelectedWavFile", SelWavFile)
		rk.SetValue("ShowInTray", bShowInTray)
		rk.SetValue("ClickSound", bClickSound)
		rk.SetValue("Switch24", bSwitch24)
		rk.SetValue("FormAnalog", bfrmAnalogClock)
		rk.SetValue("AlwaysOnTop", bKeepTop)
		rk.SetValue("CountdownReminder", Countdown.Reminder)
		' Stored as one dotted string, for example Hour "1", Min "30", Sec "0" gives "1.30.0".
		rk.SetValue("CountdownTime", Countdown.Hour & "." & Countdown.Min & "." & Countdown.Sec)
		For i = 0 To 3
			rk.SetValue("WorldClockListIndex" & i, WC.Country(i))
			rk.SetValue("WorldClockListIndexFileName" & i, WC.CountryFile(i))
			rk.SetValue("WorldClockListSubIndex" & i, WC.City(i))
			rk.SetValue("WorldClockString" & i, WC.Data(i))
			rk.SetValue("WorldClockDST" & i, WC.bDST(i))
		Next
		rk.Close()
		rk = Nothing
		rk2 = Registry.CurrentUser.OpenSubKey("Software\TelneNix\aClockPro\Alarm", True)
		rk2.SetValue("AlarmMax", Alarm.Max)
		For i = 0 To StructureAlarm.Count
			rk2.SetValue("AlarmSetTime" & i, Alarm.bSetTime(i))
			rk2.SetValue("AlarmSetDate" & i, Alarm.bSetDate(i))
			rk2.SetValue("AlarmSetRecurrent" & i, Alarm.bRecurrent(i))
			' GetHashCode yields the enum's underlying number, so the type is saved as an integer.
			rk2.SetValue("AlarmRecurrentType" & i, Alarm.RecurrentType(i).GetHashCode)
			rk2.SetValue("AlarmRecurrentDay" & i, Alarm.RecurrentDay(i))
			' Saved in 24-hour form without seconds, for example 7:05 PM becomes "19:05".
			rk2.SetValue("AlarmTime" & i, Alarm.aTime(i).ToString("HH:mm"))
			' Only the date part is kept, with the time of day zeroed.
			rk2.SetValue("AlarmDate" & i, Alarm.aDate(i).Date)
			rk2.SetValue("AlarmReminder" & i, Alarm.Reminder(i))
			rk2.SetValue("AlarmStatus" & i, Alarm.Status(i))
		Next
		rk2.Close()
		rk2 = Nothing
		Registry.CurrentUser.Close()
	End Sub
	''' <summary>
	''' A monthly alarm's day with its ordinal: 2 gives "2nd day", 5 "5th day" and 21 "21st day".
	''' </summary>
	Public Function DayOrdinal(ByVal day As Byte) As String
		' Switch returns Nothing when no condition holds, which happens only for 0, and CStr of
		' Nothing is empty, so 0 gives "0 day"; 11, 12 and 13 fall to day > 3 and end in "th".
		Return CStr(day) & CStr(Switch(day = 1 OrElse day = 21 OrElse day = 31, "st", day = 2 OrElse day = 22, "nd", day = 3 OrElse day = 23, "rd", day > 3, "th")) & " day"
	End Function
End Module
