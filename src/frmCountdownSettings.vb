''' <summary>
''' Countdown time and reminder. The parts are stored as two-digit strings, because ShowTimer
''' reads two characters of each and SaveSettings joins them with dots.
''' </summary>
Public Class frmCountdownSettings

    Private Sub frmCountdownSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nudHour.Value = Val(Countdown.Hour)
        nudMin.Value = Val(Countdown.Min)
        nudSec.Value = Val(Countdown.Sec)
        txtReminder.Text = Countdown.Reminder
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Countdown.Hour = TypedValue(nudHour).ToString("0#")
        Countdown.Min = TypedValue(nudMin).ToString("0#")
        Countdown.Sec = TypedValue(nudSec).ToString("0#")
        Countdown.Reminder = txtReminder.Text
        fCountdown.ShowTimer(Countdown.Hour, Countdown.Min, Countdown.Sec)
        SaveSettings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' What the field shows, kept within its range as its Value would be. Mono's NumericUpDown
    ''' leaves the first typed edit out of Value.
    ''' </summary>
    Private Function TypedValue(ByVal nud As NumericUpDown) As Decimal
        Return Math.Max(nud.Minimum, Math.Min(nud.Maximum, CDec(Val(nud.Text))))
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmCountdownSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        fCountdown.picBtnSetTimer.Enabled = True
        fCountdown.pb_MouseLeave(fCountdown.picBtnSetTimer, Nothing)
    End Sub
End Class
