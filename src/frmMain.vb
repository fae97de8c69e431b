' Runs the main clock window. At load it reads saved settings and alarms from the current user's
' registry, places picture boxes at fixed pixel positions, and loads their images from files under
' the application's data25 folder. On every TimerMain tick it redraws the date label and each
' clock digit as a separate image. It also walks the alarm table and opens a frmReminder for
' alarms that are due, recurring or already past. Each picBtn picture keeps normal, hover and
' pressed image paths in its Tag, and the mouse handlers swap between them. The window is owned by
' fMainShadow, which holds the minimized, restored and tray state, and the other tool windows are
' started as its children.
Option Explicit On 

Imports System.ComponentModel
Imports Microsoft.Win32

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Form Load "

    ''' <summary>
    ''' ReadRegistry must run first, because SelFont, bSwitch24, bKeepTop, bfrmAnalogClock and the
    ''' alarm table all come from it. SetInitial must run before ShowTime, because ShowTime indexes
    ''' the Tag arrays and images that SetInitial sets up.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim f As String
        Dim maxRight As Int16, maxBottom As Int16
        Dim byte1 As Byte

        ReadRegistry()
        SelectFont(SelFont)
        SetInitial()

        'determine BG picture based on OS
        f = AppPath

        ' The background file is chosen by OS major version. Both choices live in data25, and the
        ' form is sized to whichever image loads.
        If OSMajorVersion < 5 Then 'below win2k
            f &= "/data25/bg98.jpg"
            FileExists(f)
            BackgroundImage = Image.FromFile(f)
        Else 'win2k and up
            f &= "/data25/bg.bmp"
            FileExists(f)
            BackgroundImage = Image.FromFile(f)
        End If

        'size the form to the background image and keep it on the screen
        Size = New Size(BackgroundImage.Width, BackgroundImage.Height)
        ' The window is clamped between 0 and the primary screen's size minus the form's size. For
        ' example, a screen 1024 wide and a form 320 wide give maxRight 704, so a saved Left of
        ' 900 becomes 704 and a Left of -20 becomes 0.
        maxRight = CShort(Screen.PrimaryScreen.Bounds.Width - Width)
        maxBottom = CShort(Screen.PrimaryScreen.Bounds.Height - Height)
        If Left < 0 Then
            Left = 0
        ElseIf Left > maxRight Then
            Left = maxRight
        End If
        If Top < 0 Then
            Top = 0
        ElseIf Top > maxBottom Then
            Top = maxBottom
        End If

        REG.ImportCreationTime()
        ' The trial-day check runs only when the stored code did not pass in ReadRegistry.
        If Not REG.Pass Then
            REG.CheckTrialDays()
        End If

        'show only minimized
        f = Command()
        ' Command() returns the command-line arguments. The trimmed, upper-cased compare accepts
        ' the " -m" that ReadRegistry writes into the Run value, so a login start comes up
        ' minimized.
        If f.Trim.ToUpper = "-M" Then
            WindowState = FormWindowState.Minimized
            bStartupHidden = True
        Else
            ' On a -m start this branch is skipped, and ShowForm later does the shadow ownership
            ' step instead.
            If Not REG.Pass Then
                ShowAbout("start")
            End If
            Owner = fMainShadow
            fMainShadow.Show()
            If bfrmAnalogClock Then
                ' The flag is cleared first because picBtnAnalog_Click toggles it: with the flag
                ' still true, the click would hide the analog clock instead of opening it.
                bfrmAnalogClock = False
                picBtnAnalog_Click(Nothing, Nothing)
            End If
        End If

        ' This form itself is kept out of the taskbar; ShowForm turns ShowInTaskbar on for
        ' fMainShadow instead.
        ShowInTaskbar = False
        TopMost = bKeepTop
        SOUNDS.Click()
        ShowTime()
        ShowGuiTxt24AM()

        'alarm
        'show notifyicon
        modMain.ShowIcon()
        'show up frmReminder for past alarm
        For byte1 = 0 To Alarm.Max
            ' At startup an alarm with both a date and a time set counts as missed if its date is
            ' before today, or if it is today and its hour:minute is earlier than now. For
            ' example, an alarm today at 09:30 loaded at 09:45 has an equal hour and minute 30 <
            ' 45, so it is missed. Loaded at exactly 09:30 it is not missed, and TimerMain_Tick
            ' reports it as done instead. The loop runs 0 To Alarm.Max inclusive, so a Max of 9
            ' covers ten alarms.
            If Alarm.bSetDate(byte1) AndAlso Alarm.bSetTime(byte1) Then
                If Alarm.aDate(byte1).Date < Now.Date _
                OrElse (Alarm.aDate(byte1).Date = Now.Date _
                AndAlso (Alarm.aTime(byte1).Hour < Now.Hour _
                OrElse (Alarm.aTime(byte1).Hour = Now.Hour _
                AndAlso Alarm.aTime(byte1).Minute < Now.Minute))) Then
                    ShowReminder(byte1, aMissed, Color.Tomato)
                End If
            End If
        Next

    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Mono shows a form minimized in Load as a normal window and takes a new state only once
        ' Shown has run, so a "-m" start minimizes it again then; on Windows it is minimized already.
        If bStartupHidden Then BeginInvoke(New MethodInvoker(Sub() WindowState = FormWindowState.Minimized))
    End Sub
#End Region

#Region " SetInitial / Read/Save Registry "
    ''' <summary>
    ''' Coordinates are pixel offsets on the background image. The hour, minute and second digits
    ''' sit 16 pixels apart, with the two dot pictures between the pairs.
    ''' </summary>
    Private Sub SetInitial()
        Dim p As String

        'set location
        lblDate.Location = New Point(20, 18)
        picBtnSettings.Location = New Point(224, 112)
        picBtnWorldClock.Location = New Point(24, 154)
        picBtnClose.Location = New Point(282, 16)
        picBtnMini.Location = New Point(264, 16)
        picBtnAMPM.Location = New Point(42, 112)
        picTxtHourMode.Location = New Point(250, 60)
        picBtn24hrs.Location = New Point(92, 112)
        picBtnAnalog.Location = New Point(158, 112)
        picTxtWeekday.Location = New Point(38, 60)
        picBtnCountdown.Location = New Point(124, 154)
        picBtnAlarm.Location = New Point(224, 154)
        picIMGAlarmOn.Location = New Point(278, 60)
        picTxtAnalog.Location = New Point(150, 98)
        picTxt24Hrs.Location = New Point(80, 98)
        picTxtAMPM.Location = New Point(28, 98)
        picBtnAbout.Location = New Point(300, 16)
        picTxtDot2.Location = New Point(200, 58)
        picTxtDot1.Location = New Point(154, 58)
        picTxtSec10.Location = New Point(214, 58)
        picTxtSec1.Location = New Point(230, 58)
        picTxtMin10.Location = New Point(170, 58)
        picTxtMin1.Location = New Point(186, 58)
        picTxtHrs1.Location = New Point(140, 58)
        picTxtHrs10.Location = New Point(124, 58)

        'set tag
        p = AppPath & "/data25/"
        picBtnSettings.Tag = New String() {p & "btnsettings.jpg", p & "btnsettingshover.jpg", p & "btnsettingsdown.jpg"}
        picBtnWorldClock.Tag = New String() {p & "btnworldtime.jpg", p & "btnworldtimehover.jpg", p & "btnworldtimedown.jpg"}
        picBtnCountdown.Tag = New String() {p & "btncountdown.jpg", p & "btncountdownhover.jpg", p & "btncountdowndown.jpg"}
        picBtnAlarm.Tag = New String() {p & "btnalarmclock.jpg", p & "btnalarmclockhover.jpg", p & "btnalarmclockdown.jpg"}
        picBtnClose.Tag = New String() {p & "btnclose.jpg", p & "btnclosehover.jpg", p & "btnclosedown.jpg"}
        picBtnAbout.Tag = New String() {p & "btnAbout.jpg", p & "btnAboutHover.jpg", p & "btnAboutDown.jpg"}
        picBtnMini.Tag = New String() {p & "btnmini.jpg", p & "btnminihover.jpg", p & "btnminidown.jpg"}
        ' The three round mode buttons share one set of circle images.
        picBtnAMPM.Tag = New String() {p & "btnCircle.jpg", p & "btnCircleHover.jpg", p & "btnCircleDown.jpg"}
        picBtn24hrs.Tag = New String() {p & "btnCircle.jpg", p & "btnCircleHover.jpg", p & "btnCircleDown.jpg"}
        picBtnAnalog.Tag = New String() {p & "btnCircle.jpg", p & "btnCircleHover.jpg", p & "btnCircleDown.jpg"}

        picTxtWeekday.Tag = New String() {p & "digitweekday0.jpg", p & "digitweekday1.jpg", p & "digitweekday2.jpg", _
            p & "digitweekday3.jpg", p & "digitweekday4.jpg", p & "digitweekday5.jpg", p & "digitweekday6.jpg"}
        picTxtHourMode.Tag = New String() {p & "digitam.jpg", p & "digitpm.jpg", p & "digit24.jpg"}
        picTxtAnalog.Tag = New String() {p & "digitanalog.jpg", p & "digitanalogon.jpg"}
        picTxt24Hrs.Tag = New String() {p & "digit24hrs.jpg", p & "digit24hrson.jpg"}
        picTxtAMPM.Tag = New String() {p & "digitampm.jpg", p & "digitampmon.jpg"}

        'set image
        picTxtDot1.Image = Image.FromFile(p & "SdigitDot.jpg")
        picTxtDot2.Image = Image.FromFile(p & "SdigitDot.jpg")
        picIMGAlarmOn.Image = Image.FromFile(p & "digitalarmon.jpg")

        'set image
        picTxtWeekday.Image = Image.FromFile(CStr(picTxtWeekday.Tag(0)))
        picTxtHourMode.Image = Image.FromFile(CStr(picTxtHourMode.Tag(0)))
        picTxtAnalog.Image = Image.FromFile(CStr(picTxtAnalog.Tag(0)))
        picTxt24Hrs.Image = Image.FromFile(CStr(picTxt24Hrs.Tag(0)))
        picTxtAMPM.Image = Image.FromFile(CStr(picTxtAMPM.Tag(0)))
        picBtnAnalog.Image = Image.FromFile(CStr(picBtnAnalog.Tag(0)))
        picBtn24hrs.Image = Image.FromFile(CStr(picBtn24hrs.Tag(0)))
        picBtnAMPM.Image = Image.FromFile(CStr(picBtnAMPM.Tag(0)))
        picBtnMini.Image = Image.FromFile(CStr(picBtnMini.Tag(0)))
        picBtnAbout.Image = Image.FromFile(CStr(picBtnAbout.Tag(0)))
        picBtnClose.Image = Image.FromFile(CStr(picBtnClose.Tag(0)))
        picBtnAlarm.Image = Image.FromFile(CStr(picBtnAlarm.Tag(0)))
        picBtnCountdown.Image = Image.FromFile(CStr(picBtnCountdown.Tag(0)))
        picBtnWorldClock.Image = Image.FromFile(CStr(picBtnWorldClock.Tag(0)))
        picBtnSettings.Image = Image.FromFile(CStr(picBtnSettings.Tag(0)))

        'set image
        picTxtHrs10.Image = Image.FromFile(DigitNums(0))
        picTxtHrs1.Image = Image.FromFile(DigitNums(0))
        picTxtMin10.Image = Image.FromFile(DigitNums(0))
        picTxtMin1.Image = Image.FromFile(DigitNums(0))
        picTxtSec10.Image = Image.FromFile(DigitNums(0))
        picTxtSec1.Image = Image.FromFile(DigitNums(0))
    End Sub
    ''' <summary>
    ''' Reads the startup entry, the stored code, the general settings, the world-clock slots and
    ''' every alarm slot, in that order. Each CreateSubKey ensures the key exists before it is
    ''' opened writable, and every GetValue supplies a default for missing values.
    ''' </summary>
    Private Sub ReadRegistry()
        Dim k As String, s As String
        Dim byte1 As Byte
        Dim iniX As Integer
        Dim iniY As Integer
        Dim alarmKey As RegistryKey

        k = "Software\Microsoft\Windows\CurrentVersion\Run"
        Registry.CurrentUser.CreateSubKey(k)
        s = CStr(Registry.CurrentUser.OpenSubKey(k, True).GetValue("aClockPro", NoData))
        ' When the Run value is absent, GetValue returns NoData and bStartup is left unchanged. A
        ' value of "initial" is rewritten to the quoted executable path plus " -m". Any non-empty
        ' value sets bStartup.
        If s <> NoData Then
            If s = "initial" Then
                Registry.CurrentUser.OpenSubKey(k, True).SetValue("aClockPro", """" & AppPath & "\aclockpro.exe" & """" & " -m")
            End If
            If s <> "" Then
                bStartup = True
            End If
        End If

        k = "Software\TelneNix\RegCode"
        Registry.CurrentUser.CreateSubKey(k)
        REG.Code = CStr(Registry.CurrentUser.OpenSubKey(k, True).GetValue("aClockPro15", ""))
        ' An empty or whitespace-only code makes Pass false directly; otherwise CheckCode decides.
        If REG.Code.Trim = "" Then
            REG.Pass = False
        Else
            REG.CheckCode(REG.Code)
        End If

        'aclock pro settings
        k = "Software\TelneNix\aClockPro"
        Registry.CurrentUser.CreateSubKey(k)
        With Registry.CurrentUser.OpenSubKey(k, True)
            SelFont = CByte(.GetValue("SelectedFont", 0))
            SelListView = CByte(.GetValue("SelectedListView", 0))
            SelWavFile = CStr(.GetValue("SelectedWavFile", "Sound01.wav"))
            bClickSound = CBool(.GetValue("ClickSound", True))
            bSwitch24 = CBool(.GetValue("Switch24", False))
            bKeepTop = CBool(.GetValue("AlwaysOnTop", False))
            bShowInTray = CBool(.GetValue("ShowInTray", True))
            bfrmAnalogClock = CBool(.GetValue("FormAnalog", False))

            'Countdown settings
            s = CStr(.GetValue("CountdownTime", "00.00.00"))
            Countdown.Hour = s.Split(CChar("."))(0)
            Countdown.Min = s.Split(CChar("."))(1)
            Countdown.Sec = s.Split(CChar("."))(2)
            Countdown.Reminder = CStr(.GetValue("CountdownReminder", ""))

            'world clock
            For byte1 = 0 To 3
                WC.Country(byte1) = CByte(.GetValue("WorldClockListIndex" & byte1, 7))
                WC.CountryFile(byte1) = CStr(.GetValue("WorldClockListIndexFileName" & byte1, "australia.cities"))
                WC.City(byte1) = CShort(.GetValue("WorldClockListSubIndex" & byte1, 0))
                WC.Data(byte1) = CStr(.GetValue("WorldClockString" & byte1, "Canberra *,|au%GMT+10:00"))
                WC.bDST(byte1) = CBool(.GetValue("WorldClockDST" & byte1, True))
            Next

            ' The saved location is applied here, before the form has its final size; frmMain_Load
            ' clamps it to the screen once the background image has set that size.
            iniX = CInt(.GetValue("LocationX", "100"))
            iniY = CInt(.GetValue("LocationY", "100"))
            Location = New Point(iniX, iniY)
        End With

        'END aclock pro settings
        'start alarm registry
        k = "Software\TelneNix\aClockPro\Alarm"
        Registry.CurrentUser.CreateSubKey(k)
        alarmKey = Registry.CurrentUser.OpenSubKey(k, True)

        'AlarmMax
        'If REG.Pass = False, default AlarmMax = 9 and the user can't change it
        If REG.Pass = False Then
            Alarm.Max = 9
        Else
            Alarm.Max = CByte(alarmKey.GetValue("AlarmMax", 9))
            If Alarm.Max > StructureAlarm.Count Then Alarm.Max = StructureAlarm.Count
        End If

        'Alarm Settings
        For byte1 = 0 To StructureAlarm.Count
            s = CStr(alarmKey.GetValue("AlarmTime" & byte1, NoData))
            ' A missing AlarmTime defaults to midnight plus the slot index in hours, so slot 3
            ' gets 03:00. Stored times are parsed behind a fixed date, so only their hour and
            ' minute matter to the tick checks.
            If s = NoData Then
                Alarm.aTime(byte1) = CDate("1/1/2000 ").AddHours(byte1)
            Else
                Alarm.aTime(byte1) = CDate("1/1/2000 " & s)
            End If
            ' A missing AlarmDate defaults to today.
            Alarm.aDate(byte1) = CDate(alarmKey.GetValue("AlarmDate" & byte1, Now.Date))
            Alarm.Status(byte1) = CStr(alarmKey.GetValue("AlarmStatus" & byte1, ""))
            Alarm.Reminder(byte1) = CStr(alarmKey.GetValue("AlarmReminder" & byte1, ""))
            Alarm.bRecurrent(byte1) = CBool(alarmKey.GetValue("AlarmSetRecurrent" & byte1, False))
            Alarm.RecurrentType(byte1) = CType(alarmKey.GetValue("AlarmRecurrentType" & byte1, Re.Everyday), Re)
            Alarm.RecurrentDay(byte1) = CByte(alarmKey.GetValue("AlarmRecurrentDay" & byte1, 1))
            Alarm.bSetTime(byte1) = CBool(alarmKey.GetValue("AlarmSetTime" & byte1, False))
            Alarm.bSetDate(byte1) = CBool(alarmKey.GetValue("AlarmSetDate" & byte1, False))
        Next
        'END alarm registry
        alarmKey = Nothing
        Registry.CurrentUser.Close()

    End Sub
#End Region

#Region " Show Form / Dialog Form / Start Form / PicBtnMini "

    ''' <summary>
    ''' Owning a tool window by fMainShadow makes it minimize, restore and stay above together with
    ''' the shadow, as WinForms does for owned forms.
    ''' </summary>
    Private Sub StartForm(ByVal f As Form)
        f.Owner = fMainShadow
        f.Show()

    End Sub

    ''' <summary>
    ''' Shows the About dialog modally. The "start" flag relabels its OK button for the trial start.
    ''' The form is disposed explicitly because a form closed from ShowDialog is not disposed
    ''' automatically.
    ''' </summary>
    Public Sub ShowAbout(ByVal flag As String)
        Dim frm As New frmAbout
        If flag = "start" Then
            frm.btnOK.Text = "&Use Trial Version"
        End If
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Public Sub ShowForm()
        ' The first restore after a -m start performs the ownership and shadow-show step that Load
        ' skipped. It then clears bStartupHidden, so later calls take the Else path.
        If bStartupHidden Then
            Owner = fMainShadow
            fMainShadow.Show()
            ' Restored after the shadow is shown, so the clock comes up above the window that owns it.
            WindowState = FormWindowState.Normal
            bStartupHidden = False
        Else
            ' Mono reports a hidden (tray) window as Normal, so a hidden one counts as minimized.
            If fMainShadow.WindowState = FormWindowState.Minimized OrElse Not fMainShadow.Visible Then
                ' Restoring the shadow also refreshes the countdown display when its timer is
                ' running, and redraws the clock at once instead of waiting for the next tick.
                fMainShadow.ShowInTaskbar = True
                fMainShadow.Visible = True
                fMainShadow.WindowState = FormWindowState.Normal
                If fCountdown.TimerCountdown.Enabled Then
                    fCountdown.ShowTimer(Countdown.hh, Countdown.mm, Countdown.ss)
                End If
                ShowTime()
                Refresh()
            End If
            fMainShadow.Activate()
        End If

    End Sub

    Public Sub picBtnMini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBtnMini.Click
        ' With tray mode on, the shadow then hides itself entirely once minimized, and only the
        ' NotifyIcon click brings it back via ShowForm.
        fMainShadow.bHideWhenMinimized = bShowInTray
        fMainShadow.WindowState = FormWindowState.Minimized

    End Sub
#End Region

    ''' <summary>
    ''' Updates the open world-time and analog-clock windows first, then the date label, the weekday
    ''' image, the hours via ShowHour, and finally the minutes and seconds.
    ''' </summary>
    Public Sub ShowTime()
        Dim lngClock As Long

        If bfrmWorldTime Then
            fWorldTime.ShowTime()
        End If

        If bfrmAnalogClock Then
            fAnalogClock.TimerAnalog()
        End If

        lblDate.Text = Now.ToString("MMM dd, yyyy")

        Destroy(picTxtWeekday)
        ' The weekday Tag is indexed by DayOfWeek, Sunday 0 through Saturday 6, matching
        ' digitweekday0 to digitweekday6.
        picTxtWeekday.Image = Image.FromFile(CStr(picTxtWeekday.Tag(Now.DayOfWeek)))

        ShowHour()

        Destroy(picTxtMin10)
        Destroy(picTxtMin1)
        Destroy(picTxtSec10)
        Destroy(picTxtSec1)

        ' Each two-character minute or second string is split into its two digits. At 07:45:09,
        ' "45" gives 4 and 5 and "09" gives 0 and 9, each used as a DigitNums index.
        lngClock = CInt(Now.ToString("mm").Substring(0, 1))
        picTxtMin10.Image = Image.FromFile(DigitNums(lngClock))
        lngClock = CInt(Now.ToString("mm").Substring(1, 1))
        picTxtMin1.Image = Image.FromFile(DigitNums(lngClock))
        lngClock = CInt(Now.ToString("ss").Substring(0, 1))
        picTxtSec10.Image = Image.FromFile(DigitNums(lngClock))
        lngClock = CInt(Now.ToString("ss").Substring(1, 1))
        picTxtSec1.Image = Image.FromFile(DigitNums(lngClock))
    End Sub
    ''' <summary>
    ''' In 24-hour mode, "HH" (00 to 23) drives the digits and the indicator uses Tag(2). Otherwise
    ''' "hh" (01 to 12) drives the digits, and the indicator uses Tag(0) before 12:00 and Tag(1)
    ''' from 12:00. At 13:05 the 24-hour mode shows 1 and 3, while the 12-hour mode shows 0, 1 and
    ''' pm.
    ''' </summary>
    Public Sub ShowHour()
        Destroy(picTxtHrs10)
        Destroy(picTxtHrs1)
        Destroy(picTxtHourMode)

        If bSwitch24 Then
            '24 hours
            picTxtHrs10.Image = Image.FromFile(DigitNums(CInt(Now.ToString("HH").Substring(0, 1))))
            picTxtHrs1.Image = Image.FromFile(DigitNums(CInt(Now.ToString("HH").Substring(1, 1))))
            picTxtHourMode.Image = Image.FromFile(CStr(picTxtHourMode.Tag(2)))
        Else
            'am pm
            picTxtHrs10.Image = Image.FromFile(DigitNums(CInt(Now.ToString("hh").Substring(0, 1))))
            picTxtHrs1.Image = Image.FromFile(DigitNums(CInt(Now.ToString("hh").Substring(1, 1))))
            picTxtHourMode.Image = Image.FromFile(CStr(IIf(Val(Now.ToString("HH")) < 12, picTxtHourMode.Tag(0), picTxtHourMode.Tag(1))))
        End If

    End Sub

#Region " Form_KeyDown / DisableAltF4 / Form_MouseMove "
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        DisableAltF4(sender, e)
    End Sub
    ''' <summary>
    ''' Public so other forms can route their KeyDown here. Setting Handled for exactly Alt+F4 stops
    ''' that key combination from being acted on further.
    ''' </summary>
    Public Sub DisableAltF4(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        'only from frmSettings
        If e.KeyData = (Keys.Alt Or Keys.F4) Then e.Handled = True
    End Sub

    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Mouse press, move and release on the form's surface are passed to MOVEFORM in that
        ' order.
        MOVEFORM.Move(Me, e)
    End Sub
    Private Sub Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        MOVEFORM.UP(Me)
    End Sub
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        MOVEFORM.Down(Me, e)
    End Sub
#End Region

#Region " On Closing / On Click / On Tick "
    ''' <summary>
    ''' Settings are saved and the tray icon is disposed before the shadow form, which owns this
    ''' window, is closed.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        SaveSettings()
        NotifyIcon.Dispose()
        fMainShadow.Close()
    End Sub
    Private Sub NotifyIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click
        ShowForm()
    End Sub
    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick
        Dim byte1 As Byte

        ' The display is skipped while minimized, but the alarm checks below still run on every
        ' tick.
        If WindowState <> FormWindowState.Minimized Then
            ShowTime()
        End If
        'check alarms
        If Alarm.bMain Then
            For byte1 = 0 To Alarm.Max
                'check and set past time/date
                If Alarm.bSetTime(byte1) AndAlso Alarm.bSetDate(byte1) Then
                    If Alarm.aDate(byte1).Date < Now.Date Then
                        ShowReminder(byte1, aPast, Color.Tomato)
                    ElseIf Alarm.aDate(byte1).Date = Now.Date Then
                        If Alarm.aTime(byte1).Hour = Now.Hour Then
                            If Alarm.aTime(byte1).Minute = Now.Minute Then
                                ShowReminder(byte1, aDone, iColor.Orange)
                            ElseIf Alarm.aTime(byte1).Minute < Now.Minute Then
                                ShowReminder(byte1, aPast, Color.Tomato)
                            End If
                        ElseIf Alarm.aTime(byte1).Hour < Now.Hour Then
                            ShowReminder(byte1, aPast, Color.Tomato)
                        End If
                    End If
                End If
                'alarm(s) reminder
                If Alarm.aTime(byte1).Hour = Now.Hour _
                    AndAlso Alarm.aTime(byte1).Minute = Now.Minute _
                                AndAlso Alarm.bSetTime(byte1) _
                                        AndAlso Not Alarm.bSetDate(byte1) Then
                    ' This branch is entered only for time-only alarms (bSetTime set, bSetDate
                    ' not) whose hour and minute equal now. A recurrent one shows once per
                    ' matching minute through the bRecurrentReminder latch. A non-recurrent one
                    ' shows as done, and ShowReminder then clears its bSetTime, so later ticks in
                    ' the same minute skip it.
                    If Alarm.bRecurrent(byte1) Then
                        Select Case Alarm.RecurrentType(byte1)
                            Case Re.Everyday
                                If Not Alarm.bRecurrentReminder(byte1) Then
                                    Alarm.bRecurrentReminder(byte1) = True
                                    ShowReminder(byte1, Re.Everyday.ToString, iColor.Orange)
                                End If
                            Case Re.Monthly
                                If Now.Day = Alarm.RecurrentDay(byte1) _
                                    AndAlso Not Alarm.bRecurrentReminder(byte1) Then
                                    Alarm.bRecurrentReminder(byte1) = True
                                    ShowReminder(byte1, Alarm.RecurrentType(byte1).ToString, iColor.Orange)
                                End If
                            Case Else
                                ' Weekday(Now) returns 1 for Sunday through 7 for Saturday and is
                                ' compared with the numeric value of the recurrent type. Everyday
                                ' and Monthly are matched by the cases above this one.
                                If Weekday(Now) = CByte(Alarm.RecurrentType(byte1)) AndAlso Not Alarm.bRecurrentReminder(byte1) Then
                                    Alarm.bRecurrentReminder(byte1) = True
                                    ShowReminder(byte1, Alarm.RecurrentType(byte1).ToString, iColor.Orange)
                                End If
                        End Select
                    Else
                        ShowReminder(byte1, aDone, iColor.Orange)
                    End If
                Else
                    'to enable alarm reminder to be displayed since one minute recheck the specific alarm
                    If Alarm.bSetTime(byte1) AndAlso Alarm.bRecurrent(byte1) AndAlso Alarm.bRecurrentReminder(byte1) Then
                        Alarm.bRecurrentReminder(byte1) = False
                    End If
                End If
            Next
        End If
        'play alarm sound
        If AlarmMode <> AlarmModes.Non Then SOUNDS.Alarm(SelWavFile)

    End Sub
#End Region

#Region " Show Reminder / Notifyicon MouseMove "

    ''' <summary>
    ''' Only due prompts raise AlarmMode and bring the clock forward; past and missed prompts just
    ''' open the reminder window. The header shows a 1-based number, so index 0 reads "Alarm 1". The
    ''' time line is "hh:mm tt" in lower case, followed by the date when one is set. Then the
    ''' Monthly day ordinal or the prompt name is appended, as in "07:05 pm, Everyday"; a done
    ''' prompt appends nothing.
    ''' </summary>
    Private Sub ShowReminder(ByVal index As Byte, ByVal Prompt As String, ByVal HeaderColor As Color)
        If Not Alarm.bRecurrent(index) Then Alarm.bSetTime(index) = False
        modMain.ShowIcon()
        If Prompt <> aPast AndAlso Prompt <> aMissed Then
            If AlarmMode = AlarmModes.Countdown Then
                AlarmMode = AlarmModes.Both
            ElseIf AlarmMode = AlarmModes.Non Then
                AlarmMode = AlarmModes.Clock
            End If
            ShowForm()
        End If

        Dim f As New frmReminder
        Alarm.ReminderCount = CByte(Alarm.ReminderCount + 1)
        With f
            .lblHeader.BackColor = HeaderColor
            .lblHeader.Text = "Alarm " & index + 1
            .lblTime.Text = (Alarm.aTime(index).ToString("hh:mm tt").ToLower & _
                IIf(Alarm.bSetDate(index), Alarm.aDate(index).Date.ToString(", MMM dd yyyy"), "").ToString)
            If Prompt = Re.Monthly.ToString Then
                .lblTime.Text &= ", " & DayOrdinal(Alarm.RecurrentDay(index))
            ElseIf Prompt <> aDone Then
                .lblTime.Text &= ", " & Prompt
            End If
            ' Status becomes Missed, Past or Done. Recurring prompts fall into Case Else but leave
            ' Status unchanged.
            Select Case Prompt
                Case aMissed
                    .txtReminder.Text = "This alarm is missed." & vbNewLine & Alarm.Reminder(index)
                    Alarm.Status(index) = "Missed"
                Case aPast
                    .txtReminder.Text = "The alarm time is past." & vbNewLine & Alarm.Reminder(index)
                    Alarm.Status(index) = "Past"
                Case Else
                    If Alarm.Reminder(index) = "" Then
                        .txtReminder.Text = "No Reminder"
                        .txtReminder.TextAlign = HorizontalAlignment.Center
                    Else
                        .txtReminder.Text = Alarm.Reminder(index)
                    End If
                    If Prompt = aDone Then
                        ' just done, set status to Done
                        Alarm.Status(index) = "Done"
                    End If
            End Select

            .Tag = "alarm"
            .Owner = Me
            .Show()
        End With
        ' If the alarm window is open, the row for this alarm is refreshed to show its new state.
        If bfrmAlarmClock Then
            fAlarm.ShowFieldText(index)
            fAlarm.ShowFieldImage(index)
        End If

    End Sub

    Private Sub NotifyIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseMove
        ' On OS major versions above 4 the tooltip spans several lines and adds the countdown
        ' status while the countdown window is open; on older versions it is a single line.
        If OSMajorVersion > 4 Then
            NotifyIcon.Text = "aClock.Pro" & _
                    IIf(Alarm.bMain, vbCrLf & "Alarm(s) On", vbCrLf & "All Alarms Off").ToString

            If bfrmCountdown Then
                NotifyIcon.Text &= vbCrLf & _
                    IIf(fCountdown.TimerCountdown.Enabled, "Countdown: " & Countdown.hh & ":" & Countdown.mm & ":" & Countdown.ss, "Countdown Disabled").ToString
            End If
        Else
            NotifyIcon.Text = "aClock Pro: " & _
                IIf(Alarm.bMain, "Alarm(s) On", "All Alarms Off").ToString
        End If

    End Sub

#End Region

#Region " pic_moue (Enter/Leave/Up) / Redraw / On Click "

    ''' <summary>
    ''' Plays the click sound and shows the pressed image, Tag(2).
    ''' </summary>
    Private Sub pic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picBtnAbout.MouseDown, picBtnClose.MouseDown, picBtnMini.MouseDown, picBtnAMPM.MouseDown, _
        picBtn24hrs.MouseDown, picBtnAnalog.MouseDown, picBtnSettings.MouseDown, picBtnWorldClock.MouseDown, _
        picBtnCountdown.MouseDown, picBtnAlarm.MouseDown
        Dim p As PictureBox

        p = CType(sender, PictureBox)
        SOUNDS.Click()
        Destroy(p)
        p.Image = Image.FromFile(CStr(p.Tag(2)))

    End Sub
    Private Sub pic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles picBtnAbout.MouseEnter, picBtnClose.MouseEnter, picBtnMini.MouseEnter, picBtnAMPM.MouseEnter, _
        picBtn24hrs.MouseEnter, picBtnAnalog.MouseEnter, picBtnSettings.MouseEnter, picBtnWorldClock.MouseEnter, _
        picBtnCountdown.MouseEnter, picBtnAlarm.MouseEnter
        Dim p As PictureBox

        p = CType(sender, PictureBox)
        Destroy(p)
        p.Image = Image.FromFile(CStr(p.Tag(1)))

    End Sub
    ''' <summary>
    ''' On leave, an enabled button returns to Tag(0), while a disabled one keeps Tag(2). Buttons
    ''' disabled while their window is open therefore keep looking pressed.
    ''' </summary>
    Public Sub picBtnRedraw(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles picBtnAbout.MouseLeave, picBtnClose.MouseLeave, picBtnMini.MouseLeave, picBtnAMPM.MouseLeave, _
        picBtn24hrs.MouseLeave, picBtnAnalog.MouseLeave, picBtnSettings.MouseLeave, picBtnWorldClock.MouseLeave, _
        picBtnCountdown.MouseLeave, picBtnAlarm.MouseLeave
        Dim p As PictureBox

        p = CType(sender, PictureBox)
        Destroy(p)
        p.Image = Image.FromFile(CStr(IIf(p.Enabled, p.Tag(0), p.Tag(2))))

    End Sub
    ''' <summary>
    ''' The Settings, WorldClock, Countdown and Alarm buttons are not in this list, so they keep the
    ''' pressed image after release and then lose it in picBtnRedraw.
    ''' </summary>
    Private Sub pic_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picBtnAbout.MouseUp, picBtnClose.MouseUp, picBtnMini.MouseUp, picBtnAMPM.MouseUp, _
        picBtn24hrs.MouseUp, picBtnAnalog.MouseUp
        Dim p As PictureBox

        p = CType(sender, PictureBox)
        ' The close picture's Click has already closed and disposed the form by its MouseUp.
        If p.IsDisposed Then Exit Sub
        Destroy(p)
        p.Image = Image.FromFile(CStr(p.Tag(0)))

    End Sub

    Private Sub picBtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnClose.Click
        Close()
    End Sub
    Private Sub picBtn24AMPM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBtn24hrs.Click, picBtnAMPM.Click
        ' Each mode button only acts when it selects the other mode, so clicking the already
        ' active mode changes nothing.
        If sender Is picBtn24hrs Then
            If bSwitch24 Then
                Exit Sub
            End If
        ElseIf sender Is picBtnAMPM Then
            If Not bSwitch24 Then
                Exit Sub
            End If
        End If

        bSwitch24 = Not bSwitch24
        ShowGuiTxt24AM()
        ShowHour()

        If bfrmWorldTime Then
            fWorldTime.ShowTime()
        End If

    End Sub
    ''' <summary>
    ''' Exactly one of the two mode labels shows its on image, Tag(1): picTxt24Hrs in 24-hour mode
    ''' and picTxtAMPM otherwise.
    ''' </summary>
    Private Sub ShowGuiTxt24AM()
        Destroy(picTxt24Hrs)
        picTxt24Hrs.Image = Image.FromFile(CStr(IIf(bSwitch24, picTxt24Hrs.Tag(1), picTxt24Hrs.Tag(0))))

        Destroy(picTxtAMPM)
        picTxtAMPM.Image = Image.FromFile(CStr(IIf(bSwitch24, picTxtAMPM.Tag(0), picTxtAMPM.Tag(1))))
    End Sub
    Private Sub picBtnAnalog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBtnAnalog.Click
        If Not REG.Pass Then
            REG.CheckTrialDays()
        End If
        If bfrmAnalogClock = False Then
            ' picTxtAnalog has only two Tag entries, so the Tag(1) that pic_MouseEnter loads is
            ' its on image.
            pic_MouseEnter(picTxtAnalog, Nothing)
            bfrmAnalogClock = True
            fAnalogClock.SetLocation()
            StartForm(fAnalogClock)
            fAnalogClock.TimerAnalog()
        Else
            ' The second click hides the analog clock and calls its closing handler directly,
            ' instead of closing the form.
            fAnalogClock.Hide()
            fAnalogClock.frmAnalogClock_Closing(Nothing, Nothing)
        End If

    End Sub
    Private Sub picBtnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBtnSettings.Click
        ' Disabled before the modal dialog opens, so picBtnRedraw draws it with its pressed image.
        picBtnSettings.Enabled = False
        With New frmSettings
            .ShowDialog()
        End With

    End Sub
    Private Sub picBtnWorldClock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBtnWorldClock.Click
        If Not REG.Pass Then
            REG.CheckTrialDays()
        End If
        ' Setting bfrmWorldTime makes ShowTime and picBtn24AMPM_Click refresh this window too.
        picBtnWorldClock.Enabled = False
        bfrmWorldTime = True
        fWorldTime.SetLocation()
        StartForm(fWorldTime)
    End Sub
    Private Sub picBtnCountdown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBtnCountdown.Click
        If Not REG.Pass Then
            REG.CheckTrialDays()
        End If
        picBtnCountdown.Enabled = False
        ' bfrmCountdown makes the tray tooltip include the countdown status.
        bfrmCountdown = True
        fCountdown.SetLocation()
        StartForm(fCountdown)
    End Sub

    Private Sub picBtnAlarm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBtnAlarm.Click
        If Not REG.Pass Then
            REG.CheckTrialDays()
        End If
        picBtnAlarm.Enabled = False
        ' bfrmAlarmClock makes ShowReminder refresh the alarm window's row for each reminder.
        bfrmAlarmClock = True
        fAlarm.SetLocation()
        StartForm(fAlarm)

    End Sub
    Private Sub picBtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnAbout.Click
        ' An empty flag keeps the About dialog's default button label.
        ShowAbout("")
    End Sub

#End Region

End Class
