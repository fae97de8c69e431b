''' <summary>The alarm list and the alarm settings dialog.</summary>
Public Class AlarmTests
    ''' <summary>
    ''' Each test opens the alarm panel first. Rows are zero-based while titles and labels count
    ''' from 1, so row 2 is "Set Alarm 3" and row 6 is "Alarm 7".
    ''' </summary>
    Public Sub New()
        UI.Start()
        Run(Sub() Fire(fMain, "picBtnAlarm_Click"))
    End Sub

    ''' <summary>
    ''' Clears the selection before selecting, so only the given rows end up selected.
    ''' </summary>
    Private Sub SelectRows(ByVal ParamArray rows() As Integer)
        Run(Sub()
                fAlarm.view.SelectedItems.Clear()
                For Each r As Integer In rows
                    fAlarm.view.Items(r).Selected = True
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' Joins the row's text and image index with "|". In these tests image 0 is an alarm that is
    ''' off, 1 a one-time alarm that is on, and 2 a recurrent alarm.
    ''' </summary>
    Private Function RowText(ByVal row As Integer) As String
        Return Run(Function() fAlarm.view.Items(row).Text & "|" & fAlarm.view.Items(row).ImageIndex)
    End Function

    Private Function OpenAlarmSettings(ByVal row As Integer) As frmAlarmSettings
        SelectRows(row)
        Post(Sub() Fire(fAlarm, "btnSetAlarmTime_Click"))
        Return WaitFor(Of frmAlarmSettings)()
    End Function

    <Fact>
    Public Sub TenRowsInTheTrialAndAOneTimeAlarmWithADate()
        Assert.Equal(10, Run(Function() fAlarm.view.Items.Count))
        ' A date thirty days ahead is never in the past, so it cannot raise the "Alarm Date"
        ' warning that APastDateWarns checks.
        Dim day As Date = Now.Date.AddDays(30)
        Dim f As frmAlarmSettings = OpenAlarmSettings(2)
        Assert.Equal("Set Alarm 3", Run(Function() f.Text))
        Run(Sub()
                f.dtpAlarmTime.Value = day.AddHours(19).AddMinutes(5)
                f.checkboxAlarmDate.Checked = True
                f.dtpAlarmDate.Value = day
                f.btnOK.PerformClick()
            End Sub)
        ' 19:05 shows in 12-hour form as "07:05 pm", followed by the date in MMM dd yyyy form.
        Assert.Equal("07:05 pm, " & day.ToString("MMM dd yyyy") & "|1", RowText(2))
        Assert.Equal("07:05 pm, " & day.ToString("MMM dd yyyy"), Run(Function() fAlarm.lblTime.Text))
        Assert.True(Alarm.bSetTime(2) AndAlso Alarm.bSetDate(2))
    End Sub

    <Fact>
    Public Sub WeeklyAndMonthlyRecurrentAlarms()
        Dim f As frmAlarmSettings = OpenAlarmSettings(3)
        Run(Sub()
                f.dtpAlarmTime.Value = Now.Date.AddHours(8)
                f.radioRecurrent.Checked = True
                ' Type index 1 gives a weekly alarm, and detail index 5 comes out as Friday.
                f.cboReType.SelectedIndex = 1
                f.cboReDetails.SelectedIndex = 5
                f.btnOK.PerformClick()
            End Sub)
        Assert.Equal("08:00 am, Friday|2", RowText(3))
        Assert.Equal(Re.Friday, Alarm.RecurrentType(3))
        f = OpenAlarmSettings(4)
        Run(Sub()
                f.radioRecurrent.Checked = True
                ' Type index 2 gives a monthly alarm, and detail index 1 comes out as the "2nd
                ' day", so the stored day is the index plus one.
                f.cboReType.SelectedIndex = 2
                f.cboReDetails.SelectedIndex = 1
                f.btnOK.PerformClick()
            End Sub)
        Assert.EndsWith(", 2nd day|2", RowText(4))
        Assert.Equal({Re.Monthly, CType(2, Re)}, {Alarm.RecurrentType(4), CType(Alarm.RecurrentDay(4), Re)})
    End Sub

    <Fact>
    Public Sub APastDateWarns()
        Dim f As frmAlarmSettings = OpenAlarmSettings(5)
        ' Posted, because setting a date three days back raises a message box before the call
        ' returns.
        Post(Sub()
                 f.checkboxAlarmDate.Checked = True
                 f.dtpAlarmDate.Value = Now.Date.AddDays(-3)
             End Sub)
        Assert.Equal("Alarm Date", Answer())
        ' Cancel leaves alarm 6 as it was.
        Run(Sub() f.btnCancel.PerformClick())
    End Sub

    <Fact>
    Public Sub OnOffForOneAndManyReminderTextAndClear()
        SelectRows(6)
        ' With one row selected, the label names that alarm; with several, it lists their numbers,
        ' as "Alarm 7, 8" shows below.
        Run(Sub() fAlarm.btnActive.PerformClick())
        Assert.Equal("Alarm 7 ON", Run(Function() fAlarm.lblAlarm.Text))
        Assert.EndsWith("|1", RowText(6))
        Run(Sub() fAlarm.btnDeactive.PerformClick())
        Assert.Equal("Alarm 7 OFF", Run(Function() fAlarm.lblAlarm.Text))
        Assert.EndsWith("|0", RowText(6))
        ' The full two-line text is stored, while the list column shows only its first line.
        Run(Sub() fAlarm.txtReminder.Text = "dentist" & vbCrLf & "at nine")
        Assert.Equal("dentist" & vbCrLf & "at nine", Alarm.Reminder(6))
        Assert.Equal("dentist", Run(Function() fAlarm.view.Items(6).SubItems(1).Text))
        SelectRows(6, 7)
        Assert.Equal("Alarm 7, 8", Run(Function() fAlarm.lblAlarm.Text))
        Run(Sub() fAlarm.btnActive.PerformClick())
        ' Turning the selected alarms on also sets bMain.
        Assert.True(Alarm.bSetTime(6) AndAlso Alarm.bSetTime(7) AndAlso Alarm.bMain)
        Run(Sub() fAlarm.btnClear.PerformClick())
        Assert.False(Alarm.bSetTime(6) OrElse Alarm.bSetTime(7))
        Assert.Equal("", Alarm.Reminder(6))
    End Sub

    <Fact>
    Public Sub UpSwapsEveryFieldWithTheRowAbove()
        Run(Sub()
                ' Rows 8 and 9 are made to differ in each field checked below, so the swap shows
                ' in every one of them.
                Alarm.Reminder(8) = "a" : Alarm.bSetTime(8) = False : Alarm.aTime(8) = #1/1/2000 8:00:00 AM#
                Alarm.Reminder(9) = "b" : Alarm.bSetTime(9) = True : Alarm.aTime(9) = #1/1/2000 9:00:00 AM#
            End Sub)
        SelectRows(9)
        Run(Sub() fAlarm.btnUp.PerformClick())
        Assert.Equal({"b", "a"}, {Alarm.Reminder(8), Alarm.Reminder(9)})
        Assert.True(Alarm.bSetTime(8) AndAlso Not Alarm.bSetTime(9))
        Assert.Equal(9, Alarm.aTime(8).Hour)
        ' The current index follows the moved alarm up to row 8.
        Assert.Equal(8, CInt(fAlarm.qIndex))
        Assert.Equal("09:00 am|1", RowText(8))
    End Sub

    <Fact>
    Public Sub ViewModesAndMoreAlarmsRefusedInTheTrial()
        ' i Mod 3 for i = 1 to 3 gives the indices 1, 2 and 0, which select small icons, large
        ' icons and details, in that order.
        Dim views() As View = Run(Function()
                                      Dim seen As New List(Of View)
                                      For i As Integer = 1 To 3
                                          fAlarm.cboView.SelectedIndex = i Mod 3
                                          seen.Add(fAlarm.view.View)
                                      Next
                                      Return seen.ToArray()
                                  End Function)
        Assert.Equal({View.SmallIcon, View.LargeIcon, View.Details}, views)
        ' Asking for more alarms in the trial is refused. The list keeps its 10 rows, and
        ' Alarm.Max stays 9, the highest row index.
        Post(Sub() fAlarm.cboMaxAlarm.SelectedIndex = 1)
        Assert.Equal("Trail Version", Answer())
        Assert.Equal(10, Run(Function() fAlarm.view.Items.Count))
        Assert.Equal(9, CInt(Alarm.Max))
    End Sub
End Class
