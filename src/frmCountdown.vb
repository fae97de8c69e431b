''' <summary>
''' Runs a skinned countdown panel in which picture boxes act as buttons, and each button's Tag
''' holds an array of image paths for its normal, hover and pressed looks. Start turns the
''' configured Countdown.Hour, Min and Sec into a total of seconds in R. Each timer tick adds one to
''' RVerify and redraws the digits from R minus RVerify. At zero the panel stops, updates AlarmMode
''' and opens a reminder form. Closing hides the panel rather than disposing it, and hands control
''' back to fMain's countdown button.
''' </summary>
Public Class frmCountdown

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' R is the run length in seconds, set by Start. RVerify counts ticks since Start and is reset
    ''' only there, so Pause and Stop keep the remaining time R - RVerify.
    ''' </summary>
    Private R, RVerify As Integer

    ''' <summary>
    ''' SetInitial must run first, because ShowTimer passes the digit boxes through Destroy and
    ''' expects them to already hold images.
    ''' </summary>
    Private Sub frmCountdown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetInitial()

        Dim appPicCountdown As String = AppPath
        If OSMajorVersion < 5 Then
            appPicCountdown &= "/data25/countdown/bg98Countdown.jpg"
        Else
            appPicCountdown &= "/data25/countdown/bgCountdown.bmp"
        End If
        FileExists(appPicCountdown)
        Me.BackgroundImage = Image.FromFile(appPicCountdown)
        ' The form takes the background's size before SetLocation, which positions it using
        ' Me.Width and Me.Height.
        Me.Size = New Size(Me.BackgroundImage.Width, Me.BackgroundImage.Height)

        Call SetLocation()
        Me.TopMost = bKeepTop
        Call ShowTimer(Countdown.Hour, Countdown.Min, Countdown.Sec)
    End Sub

    ''' <summary>
    ''' Tag arrays are indexed 0 = normal, 1 = hover, 2 = pressed by the pb_ handlers. picTxtPause
    ''' has only two entries (0 = normal, 1 = pressed), so it is driven only through pb_MouseEnter
    ''' and pb_MouseUp.
    ''' </summary>
    Private Sub SetInitial()
        lblSec.Location = New Point(135, 99)
        picBtnClose.Location = New Point(274, 18)

        picBtnMini.Location = New Point(256, 18)

        picTxtHrs1.Location = New Point(168, 60)
        picTxtHrs10.Location = New Point(153, 60)
        picTxtMin1.Location = New Point(213, 60)
        picTxtMin10.Location = New Point(198, 60)

        picTxtSec1.Location = New Point(258, 60)
        picTxtSec10.Location = New Point(243, 60)
        picTxtDot1.Location = New Point(183, 60)
        picTxtDot2.Location = New Point(228, 60)

        picBtnSetTimer.Location = New Point(21, 51)
        picBtnStart.Location = New Point(132, 138)
        picBtnStop.Location = New Point(21, 138)
        picBtnPause.Location = New Point(246, 135)
        picTxtPause.Location = New Point(234, 120)
        picBtnReset.Location = New Point(21, 81)

        Dim AppPic25 As String = AppPath & "/data25/"
        Dim AppPicCountdown As String = AppPath & "/data25/countdown/"
        picBtnSetTimer.Tag = New String() {AppPicCountdown & "btnSetTimer.jpg", AppPicCountdown & "btnSetTimerHover.jpg", AppPicCountdown & "btnSetTimerDown.jpg"}
        picBtnReset.Tag = New String() {AppPicCountdown & "btnResetTimer.jpg", AppPicCountdown & "btnResetTimerHover.jpg", AppPicCountdown & "btnResetTimerDown.jpg"}
        picBtnStart.Tag = New String() {AppPicCountdown & "btnStart.jpg", AppPicCountdown & "btnStartHover.jpg", AppPicCountdown & "btnStartDown.jpg"}
        picBtnStop.Tag = New String() {AppPicCountdown & "btnStop.jpg", AppPicCountdown & "btnStopHover.jpg", AppPicCountdown & "btnStopDown.jpg"}

        picBtnClose.Tag = New String() {AppPic25 & "btnclose.jpg", AppPic25 & "btnclosehover.jpg", AppPic25 & "btnclosedown.jpg"}
        picBtnMini.Tag = New String() {AppPic25 & "btnmini.jpg", AppPic25 & "btnminihover.jpg", AppPic25 & "btnminidown.jpg"}
        picBtnPause.Tag = New String() {AppPic25 & "btnCircle.jpg", AppPic25 & "btnCircleHover.jpg", AppPic25 & "btnCircleDown.jpg"}
        picTxtPause.Tag = New String() {AppPicCountdown & "digitPause.jpg", AppPicCountdown & "digitPauseDown.jpg"}

        picBtnSetTimer.Image = Image.FromFile(picBtnSetTimer.Tag(0))
        picBtnReset.Image = Image.FromFile(picBtnReset.Tag(0))
        picBtnStart.Image = Image.FromFile(picBtnStart.Tag(0))
        picBtnStop.Image = Image.FromFile(picBtnStop.Tag(0))
        picBtnClose.Image = Image.FromFile(picBtnClose.Tag(0))
        picBtnMini.Image = Image.FromFile(picBtnMini.Tag(0))
        picBtnPause.Image = Image.FromFile(picBtnPause.Tag(0))
        picTxtPause.Image = Image.FromFile(picTxtPause.Tag(0))

        ' Every digit box starts on DigitNums(0), so the display reads 00:00:00 until ShowTimer
        ' runs.
        picTxtHrs10.Image = Image.FromFile(DigitNums(0))
        picTxtHrs1.Image = Image.FromFile(DigitNums(0))
        picTxtMin10.Image = Image.FromFile(DigitNums(0))
        picTxtMin1.Image = Image.FromFile(DigitNums(0))
        picTxtSec10.Image = Image.FromFile(DigitNums(0))
        picTxtSec1.Image = Image.FromFile(DigitNums(0))
        picTxtDot1.Image = Image.FromFile(AppPic25 & "SdigitDot.jpg")
        picTxtDot2.Image = Image.FromFile(AppPic25 & "SdigitDot.jpg")
    End Sub

    ''' <summary>
    ''' Each argument must be at least two characters long, and only its first two characters are
    ''' read. Each character becomes an index into DigitNums; for example, Min "05" shows
    ''' DigitNums(0) and DigitNums(5).
    ''' </summary>
    Public Sub ShowTimer(ByVal Hour As String, ByVal Min As String, ByVal Sec As String)
        Destroy(picTxtHrs10)
        Destroy(picTxtHrs1)
        Destroy(picTxtMin10)
        Destroy(picTxtMin1)
        Destroy(picTxtSec10)
        Destroy(picTxtSec1)

        picTxtHrs10.Image = Image.FromFile(DigitNums(Hour.Substring(0, 1)))
        picTxtHrs1.Image = Image.FromFile(DigitNums(Hour.Substring(1, 1)))
        picTxtMin10.Image = Image.FromFile(DigitNums(Min.Substring(0, 1)))
        picTxtMin1.Image = Image.FromFile(DigitNums(Min.Substring(1, 1)))
        picTxtSec10.Image = Image.FromFile(DigitNums(Sec.Substring(0, 1)))
        picTxtSec1.Image = Image.FromFile(DigitNums(Sec.Substring(1, 1)))
    End Sub

    Sub SetLocation()
        ' The panel is centred under fMain and overlaps its bottom edge by 10 px. For example,
        ' with fMain.Top 500, fMain.Height 300, Me.Height 200 and a screen height of 900, TopY
        ' becomes 790. Because 990 > 900, the panel moves above fMain to 500 - 200 + 10 = 310.
        Dim LeftX As Integer = (fMain.Left + fMain.Width / 2 - Me.Width / 2)
        Dim TopY As Integer = fMain.Top + fMain.Height - 10
        If (TopY + Me.Height) > Screen.PrimaryScreen.Bounds.Height Then
            TopY = fMain.Top - Me.Height + 10
        End If
        Me.Location = New Point(LeftX, TopY)
    End Sub

    Private Sub frmCountdown_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key presses go to fMain's handler, so this panel gets the same key handling as the main
        ' window.
        fMain.DisableAltF4(sender, e)
    End Sub

    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Dragging is delegated to MoveForm, which receives Down, Move and Up in that order.
        MoveForm.Move(Me, e)
    End Sub

    Private Sub Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        MoveForm.UP(Me)
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        MoveForm.Down(Me, e)
    End Sub

    ''' <summary>
    ''' Each tick counts as one elapsed second.
    ''' </summary>
    Private Sub TimerCountdown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCountdown.Tick
        RVerify += 1
        Dim Diff As Integer = R - RVerify

        ' For example, Diff = 3725 gives hh = Fix(1.03) = "01", mm = 62 Mod 60 = "02" and ss =
        ' 3725 Mod 60 = "05". These values are stored in Countdown even while the form is
        ' minimized.
        Countdown.hh = Fix(Diff / 3600).ToString("0#")
        Countdown.mm = (Fix(Diff / 60) Mod 60).ToString("0#")
        Countdown.ss = (Diff Mod 60).ToString("0#")
        Me.lblSec.Text = Diff & " seconds"

        ' While the form is minimized the digit images are not redrawn, but lblSec and Countdown
        ' keep updating.
        If MyBase.WindowState <> FormWindowState.Minimized Then
            Call ShowTimer(Countdown.hh, Countdown.mm, Countdown.ss)
        End If

        If Diff <= 0 Then
            ' Clock becomes Both, and Non becomes Countdown, which also brings the main form up.
            ' Any other mode is left as it is.
            If AlarmMode = AlarmModes.Clock Then
                AlarmMode = AlarmModes.Both
            ElseIf AlarmMode = AlarmModes.Non Then
                AlarmMode = AlarmModes.Countdown
                fMain.ShowForm()
            End If

            ' Start is disabled during a run, so Stop turns the timer off here and this block runs
            ' once.
            Call picBtnStop_Click(Nothing, Nothing)
            Me.lblSec.Text = "Time is up"

            Dim f As New frmReminder
            With f
                ' The total is formatted from R, so R = 3725 shows "Total Time: 01:02:05".
                .lblTime.Text = "Total Time: " & Fix(R / 3600).ToString("0#:") & (Fix(R / 60) Mod 60).ToString("0#:") & (R Mod 60).ToString("0#")
                .lblHeader.Text = "Countdown"
                .lblHeader.BackColor = Color.PaleGreen
                .txtReminder.Text = IIf(Countdown.Reminder = "", "Time is up!", Countdown.Reminder)
                .Tag = "countdown"
                .Owner = fMain
                .Show()
            End With
        End If
    End Sub

    Private Sub frmCountdown_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Declining keeps the form open. Otherwise the close-button path runs with a Nothing
        ' sender, so the user is not asked a second time.
        If Not ConfirmExit() Then
            e.Cancel = True
        Else
            Call picBtnClose_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub picBtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnClose.Click
        ' Only a real click on the close button asks for confirmation, because internal calls pass
        ' Nothing.
        If sender Is picBtnClose Then
            If Not ConfirmExit() Then
                Exit Sub
            End If
        End If
        ' The panel is hidden rather than closed. fMain's countdown button is re-enabled and
        ' redrawn so the panel can be shown again.
        bfrmCountdown = False
        MyBase.Hide()
        With fMain
            .picBtnCountdown.Enabled = True
            .picBtnRedraw(.picBtnCountdown, Nothing)
            .Activate()
        End With
    End Sub

    Private Function ConfirmExit() As Boolean
        ' The question is asked only while the timer is enabled. A paused countdown has its timer
        ' off, so it closes without asking. Answering Yes resets the countdown before returning
        ' True.
        If TimerCountdown.Enabled Then
            If MessageBox.Show("Countdown timer is still running. Do you want to close it anyway?    ", "Close Countdown Panel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Return False
            Else
                Call picBtnReset_Click(Nothing, Nothing)
            End If
        End If
        Return True
    End Function

    Private Sub picBtnSetTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnSetTimer.Click
        ' The button is disabled before the modal settings dialog opens, and the dialog is
        ' disposed as soon as ShowDialog returns.
        picBtnSetTimer.Enabled = False

        Dim SetCountdown As New frmCountdownSettings
        SetCountdown.ShowDialog()
        SetCountdown.Dispose()
    End Sub

    Private Sub pb_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnSetTimer.MouseEnter, picBtnStart.MouseEnter, picBtnStop.MouseEnter, picBtnClose.MouseEnter, picBtnMini.MouseEnter, picBtnReset.MouseEnter, picBtnPause.MouseEnter
        Dim TmpPicBox As PictureBox = CType(sender, PictureBox)
        Destroy(TmpPicBox)
        ' Shows the hover image, Tag(1).
        TmpPicBox.Image = Image.FromFile(TmpPicBox.Tag(1))
    End Sub

    Public Sub pb_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnSetTimer.MouseLeave, picBtnStart.MouseLeave, picBtnStop.MouseLeave, picBtnClose.MouseLeave, picBtnMini.MouseLeave, picBtnReset.MouseLeave, picBtnPause.MouseLeave
        Dim TmpPicBox As PictureBox = CType(sender, PictureBox)
        Destroy(TmpPicBox)
        ' Enabled buttons return to Tag(0), while disabled ones keep the pressed Tag(2). Start and
        ' Stop call this directly to repaint picBtnStart after changing its Enabled state.
        TmpPicBox.Image = Image.FromFile(IIf(TmpPicBox.Enabled, TmpPicBox.Tag(0), TmpPicBox.Tag(2)))
    End Sub

    ''' <summary>
    ''' picBtnSetTimer and picBtnStart are not in this list, so they stay pressed after a click
    ''' until MouseLeave repaints them.
    ''' </summary>
    Private Sub pb_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBtnStop.MouseUp, picBtnClose.MouseUp, picBtnMini.MouseUp, picBtnPause.MouseUp, picBtnReset.MouseUp
        Dim TmpPicBox As PictureBox = CType(sender, PictureBox)
        Destroy(TmpPicBox)
        TmpPicBox.Image = Image.FromFile(TmpPicBox.Tag(0))
    End Sub

    Private Sub pb_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBtnSetTimer.MouseDown, picBtnStart.MouseDown, picBtnStop.MouseDown, picBtnClose.MouseDown, picBtnMini.MouseDown, picBtnPause.MouseDown, picBtnReset.MouseDown
        Dim TmpPicBox As PictureBox = CType(sender, PictureBox)
        ' A click sound plays before the pressed image is shown.
        SOUNDS.Click()
        Destroy(TmpPicBox)
        TmpPicBox.Image = Image.FromFile(TmpPicBox.Tag(2))
    End Sub


    Private Sub picBtnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnStart.Click
        ' The timer is turned off first so that a recalculation never overlaps a running tick
        ' sequence.
        TimerCountdown.Enabled = False
        ' Val reads leading digits, so "01", "02" and "05" give 3600 + 120 + 5 = 3725. A total of
        ' zero leaves everything unchanged.
        R = Val(Countdown.Hour) * 3600 + Val(Countdown.Min) * 60 + Val(Countdown.Sec)
        If R <> 0 Then
            RVerify = 0
            Call ShowTimer(Countdown.Hour, Countdown.Min, Countdown.Sec)
            Me.lblSec.Text = R & " seconds"
            ' A disabled Start button is the "countdown active" flag that Stop and Pause test.
            picBtnStart.Enabled = False
            Call pb_MouseLeave(picBtnStart, Nothing)
            TimerCountdown.Enabled = True
        End If
    End Sub

    Private Sub picBtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnStop.Click
        ' Stop acts only on an active countdown. It re-enables Start and restores the normal pause
        ' indicator, but leaves R and RVerify as they are.
        If picBtnStart.Enabled = False Then
            TimerCountdown.Enabled = False
            Me.lblSec.Text = "Stopped"
            picBtnStart.Enabled = True
            Call pb_MouseLeave(picBtnStart, Nothing)
            Call pb_MouseUp(picTxtPause, Nothing)
        End If
    End Sub

    Private Sub picBtnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnPause.Click
        ' Pause toggles. A running timer pauses and shows the pressed indicator. A paused active
        ' countdown resumes from R - RVerify. An idle panel does nothing.
        If TimerCountdown.Enabled = True Then
            Me.lblSec.Text = "Pause"
            Call pb_MouseEnter(picTxtPause, Nothing)
            TimerCountdown.Enabled = False
        Else
            If picBtnStart.Enabled = False Then
                Me.lblSec.Text = (R - RVerify) & " seconds"
                Call pb_MouseUp(picTxtPause, Nothing)
                TimerCountdown.Enabled = True
            End If
        End If
    End Sub

    Private Sub picBtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnReset.Click
        ' Reset stops the run and shows the configured time again. R is recomputed only on the
        ' next Start.
        Call picBtnStop_Click(Nothing, Nothing)
        Call ShowTimer(Countdown.Hour, Countdown.Min, Countdown.Sec)
        Me.lblSec.Text = "Reset"
    End Sub

    Private Sub picBtnMini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBtnMini.Click
        ' Minimizing is delegated to fMain's minimize handler.
        fMain.picBtnMini_Click(Nothing, Nothing)
    End Sub
End Class
