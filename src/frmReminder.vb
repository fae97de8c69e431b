''' <summary>
''' Reminder window opened by an alarm (Tag "alarm") or by the countdown (Tag "countdown"). The
''' alarm sound plays while AlarmMode is not AlarmModes.Non, so closing the window clears its part.
''' </summary>
Public Class frmReminder

    Private Sub frmReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = bKeepTop
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmReminder_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If CStr(Me.Tag) = "countdown" Then
            AlarmMode = AlarmMode And Not AlarmModes.Countdown
        Else
            ' Every alarm reminder counted ReminderCount up; the sound stops with the last one.
            Alarm.ReminderCount = CByte(Alarm.ReminderCount - 1)
            If Alarm.ReminderCount = 0 Then AlarmMode = AlarmMode And Not AlarmModes.Clock
        End If
    End Sub

    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, lblHeader.MouseMove
        MOVEFORM.Move(Me, e)
    End Sub
    Private Sub Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, lblHeader.MouseUp
        MOVEFORM.UP(Me)
    End Sub
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, lblHeader.MouseDown
        MOVEFORM.Down(Me, e)
    End Sub
End Class
