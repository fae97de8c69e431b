' Edits the alarm slot chosen by fAlarm.qIndex. Load copies that slot's time, date and recurrence
' from the Alarm arrays into the controls. OK writes them back, refreshes the main form's fields,
' calls its active-button handler and saves settings. bSkip is held True during Load so that
' filling the date picker in code raises no past-date warning. The recurrence-type combo decides
' what the details combo holds: weekday names, day ordinals, or nothing.
Option Strict On
Option Explicit On 

Public Class frmAlarmSettings
    ''' <summary>
    ''' The order matters: btnOK turns the selected index plus one into Re, and the weekly case
    ''' selects an item by the Re member's name, so these strings must match the weekday member
    ''' names.
    ''' </summary>
    Dim aWeekly() As String = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}

    Private Sub frmAlarmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Set Alarm " & CStr(fAlarm.qIndex + 1)
        bSkip = True
        dtpAlarmTime.Value = Alarm.aTime(fAlarm.qIndex)
        If Alarm.bSetDate(fAlarm.qIndex) = False Then
            ' A slot with no fixed date gets today, so the hidden picker starts on today.
            Alarm.aDate(fAlarm.qIndex) = Now.Date
        End If
        dtpAlarmDate.Value = Alarm.aDate(fAlarm.qIndex)
        checkboxAlarmDate.Checked = Alarm.bSetDate(fAlarm.qIndex)
        dtpAlarmDate.Visible = checkboxAlarmDate.Checked
        ' Setting Checked here can raise radioRecurrent_CheckedChanged, which clears the date
        ' checkbox and resets cboReType to 0 before the Select below picks the real type.
        radioRecurrent.Checked = Alarm.bRecurrent(fAlarm.qIndex)
        cboReType.Enabled = Alarm.bRecurrent(fAlarm.qIndex)
        If Alarm.bRecurrent(fAlarm.qIndex) = True Then
            Select Case Alarm.RecurrentType(fAlarm.qIndex)
                Case Re.Everyday
                    cboReType.SelectedIndex = 0
                ' All seven weekdays share the weekly entry; cboReType_SelectedIndexChanged then
                ' picks the day itself.
                Case Re.Sunday, Re.Monday, Re.Tuesday, _
                    Re.Wednesday, Re.Thursday, Re.Friday, Re.Saturday
                    cboReType.SelectedIndex = 1
                Case Re.Monthly
                    cboReType.SelectedIndex = 2
            End Select
        Else
            cboReType.SelectedIndex = -1
            ' Setting SelectedIndex to -1 when it is already -1 raises no event, so the handler is
            ' called directly to disable and clear the details combo.
            cboReType_SelectedIndexChanged(Nothing, Nothing)
        End If
        bSkip = False
    End Sub

    Private Sub dtpAlarmDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAlarmDate.ValueChanged
        If bSkip Then Exit Sub
        If dtpAlarmDate.Value.Date < Now.Date Then
            MessageBox.Show("The alarm date is past.     ", "Alarm Date", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub checkboxAlarmDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkboxAlarmDate.CheckedChanged
        dtpAlarmDate.Visible = checkboxAlarmDate.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With fAlarm
            Alarm.aTime(.qIndex) = dtpAlarmTime.Value
            Alarm.bRecurrent(.qIndex) = radioRecurrent.Checked
            If Alarm.bRecurrent(.qIndex) Then
                ' A recurrent alarm gives up its fixed date.
                Alarm.bSetDate(.qIndex) = False
                Select Case cboReType.SelectedIndex
                    Case 0
                        Alarm.RecurrentType(.qIndex) = Re.Everyday
                    Case 1
                        ' For example, Monday at index 1 becomes CType(2, Re).
                        Alarm.RecurrentType(.qIndex) = CType(cboReDetails.SelectedIndex + 1, Re)
                    Case 2
                        Alarm.RecurrentType(.qIndex) = Re.Monthly
                        ' Index 0 stores day 1, and index 30 stores day 31.
                        Alarm.RecurrentDay(.qIndex) = CByte(cboReDetails.SelectedIndex + 1)
                End Select
            Else
                ' DateSerial keeps only the calendar date and drops the picker's time part.
                Alarm.aDate(.qIndex) = DateSerial(dtpAlarmDate.Value.Year, dtpAlarmDate.Value.Month, dtpAlarmDate.Value.Day)
                Alarm.bSetDate(.qIndex) = checkboxAlarmDate.Checked
            End If
            .ShowFieldTime(CByte(fAlarm.qIndex))
            .ShowFieldImage(fAlarm.qIndex)
        End With
        fAlarm.btnActive_Click(fAlarm.btnActive, Nothing)
        SaveSettings()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub radioRecurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioRecurrent.CheckedChanged
        checkboxAlarmDate.Enabled = Not radioRecurrent.Checked
        checkboxAlarmDate.Checked = False
        cboReType.Enabled = radioRecurrent.Checked
        If Not cboReType.Enabled Then
            cboReType.SelectedIndex = -1
        Else
            cboReType.SelectedIndex = 0
        End If
    End Sub

    Private Sub cboReType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReType.SelectedIndexChanged
        Select Case cboReType.SelectedIndex
            Case -1, 0
                cboReDetails.Enabled = False
                cboReDetails.SelectedIndex = -1
            Case 1
                cboReDetails.Enabled = True
                cboReDetails.Items.Clear()
                cboReDetails.Items.AddRange(aWeekly)
                ' A stored Everyday or Monthly type names no weekday, so the first entry, Sunday,
                ' is shown.
                If Alarm.RecurrentType(fAlarm.qIndex) = Re.Everyday OrElse Alarm.RecurrentType(fAlarm.qIndex) = Re.Monthly Then
                    cboReDetails.SelectedIndex = 0
                Else
                    cboReDetails.SelectedItem = Alarm.RecurrentType(fAlarm.qIndex).ToString
                End If
            Case 2
                cboReDetails.Enabled = True
                cboReDetails.Items.Clear()
                For i As Byte = 1 To 31
                    cboReDetails.Items.Add(DayOrdinal(i))
                Next
                ' A stored day of 1 to 31 maps to index 0 to 30. A stored 0 gives -1, which means
                ' no selection.
                cboReDetails.SelectedIndex = CInt(Alarm.RecurrentDay(fAlarm.qIndex)) - 1
        End Select
    End Sub

End Class
