Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TimerMain As System.Windows.Forms.Timer
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents picTxtAnalog As System.Windows.Forms.PictureBox
    Friend WithEvents picTxt24Hrs As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtAMPM As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtWeekday As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtHourMode As System.Windows.Forms.PictureBox
    Friend WithEvents picIMGAlarmOn As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnAbout As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnClose As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnMini As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnSettings As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnAMPM As System.Windows.Forms.PictureBox
    Friend WithEvents picBtn24hrs As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnAnalog As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnAlarm As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnCountdown As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnWorldClock As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtDot2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtDot1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtHrs10 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtMin10 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtSec10 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtHrs1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtMin1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtSec1 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.TimerMain = New System.Windows.Forms.Timer(Me.components)
        Me.lblDate = New System.Windows.Forms.Label
        Me.picBtnSettings = New System.Windows.Forms.PictureBox
        Me.picBtnWorldClock = New System.Windows.Forms.PictureBox
        Me.picBtnClose = New System.Windows.Forms.PictureBox
        Me.picBtnMini = New System.Windows.Forms.PictureBox
        Me.picBtnAMPM = New System.Windows.Forms.PictureBox
        Me.picTxtHourMode = New System.Windows.Forms.PictureBox
        Me.picBtn24hrs = New System.Windows.Forms.PictureBox
        Me.picBtnAnalog = New System.Windows.Forms.PictureBox
        Me.picTxtWeekday = New System.Windows.Forms.PictureBox
        Me.picBtnCountdown = New System.Windows.Forms.PictureBox
        Me.picBtnAlarm = New System.Windows.Forms.PictureBox
        Me.picIMGAlarmOn = New System.Windows.Forms.PictureBox
        Me.picTxtAnalog = New System.Windows.Forms.PictureBox
        Me.picTxtAMPM = New System.Windows.Forms.PictureBox
        Me.picBtnAbout = New System.Windows.Forms.PictureBox
        Me.picTxtDot2 = New System.Windows.Forms.PictureBox
        Me.picTxtSec10 = New System.Windows.Forms.PictureBox
        Me.picTxtSec1 = New System.Windows.Forms.PictureBox
        Me.picTxtMin10 = New System.Windows.Forms.PictureBox
        Me.picTxtMin1 = New System.Windows.Forms.PictureBox
        Me.picTxtHrs1 = New System.Windows.Forms.PictureBox
        Me.picTxtHrs10 = New System.Windows.Forms.PictureBox
        Me.picTxt24Hrs = New System.Windows.Forms.PictureBox
        Me.picTxtDot1 = New System.Windows.Forms.PictureBox
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SuspendLayout()
        '
        'TimerMain
        '
        Me.TimerMain.Enabled = True
        Me.TimerMain.Interval = 1000
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDate.ForeColor = System.Drawing.Color.White
        Me.lblDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDate.Location = New System.Drawing.Point(20, 18)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(71, 16)
        Me.lblDate.TabIndex = 4
        Me.lblDate.Text = "Dec 02, 2004"
        '
        'picBtnSettings
        '
        Me.picBtnSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnSettings.Location = New System.Drawing.Point(224, 112)
        Me.picBtnSettings.Name = "picBtnSettings"
        Me.picBtnSettings.Size = New System.Drawing.Size(100, 30)
        Me.picBtnSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnSettings.TabIndex = 21
        Me.picBtnSettings.TabStop = False
        '
        'picBtnWorldClock
        '
        Me.picBtnWorldClock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnWorldClock.Location = New System.Drawing.Point(24, 154)
        Me.picBtnWorldClock.Name = "picBtnWorldClock"
        Me.picBtnWorldClock.Size = New System.Drawing.Size(100, 30)
        Me.picBtnWorldClock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnWorldClock.TabIndex = 22
        Me.picBtnWorldClock.TabStop = False
        '
        'picBtnClose
        '
        Me.picBtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnClose.Location = New System.Drawing.Point(282, 16)
        Me.picBtnClose.Name = "picBtnClose"
        Me.picBtnClose.Size = New System.Drawing.Size(15, 15)
        Me.picBtnClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnClose.TabIndex = 23
        Me.picBtnClose.TabStop = False
        '
        'picBtnMini
        '
        Me.picBtnMini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnMini.Location = New System.Drawing.Point(264, 16)
        Me.picBtnMini.Name = "picBtnMini"
        Me.picBtnMini.Size = New System.Drawing.Size(15, 15)
        Me.picBtnMini.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnMini.TabIndex = 24
        Me.picBtnMini.TabStop = False
        '
        'picBtnAMPM
        '
        Me.picBtnAMPM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnAMPM.Location = New System.Drawing.Point(42, 112)
        Me.picBtnAMPM.Name = "picBtnAMPM"
        Me.picBtnAMPM.Size = New System.Drawing.Size(38, 36)
        Me.picBtnAMPM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnAMPM.TabIndex = 26
        Me.picBtnAMPM.TabStop = False
        '
        'picTxtHourMode
        '
        Me.picTxtHourMode.Enabled = False
        Me.picTxtHourMode.Location = New System.Drawing.Point(250, 60)
        Me.picTxtHourMode.Name = "picTxtHourMode"
        Me.picTxtHourMode.Size = New System.Drawing.Size(30, 16)
        Me.picTxtHourMode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtHourMode.TabIndex = 35
        Me.picTxtHourMode.TabStop = False
        '
        'picBtn24hrs
        '
        Me.picBtn24hrs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtn24hrs.Location = New System.Drawing.Point(92, 112)
        Me.picBtn24hrs.Name = "picBtn24hrs"
        Me.picBtn24hrs.Size = New System.Drawing.Size(38, 36)
        Me.picBtn24hrs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtn24hrs.TabIndex = 36
        Me.picBtn24hrs.TabStop = False
        '
        'picBtnAnalog
        '
        Me.picBtnAnalog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnAnalog.Location = New System.Drawing.Point(158, 112)
        Me.picBtnAnalog.Name = "picBtnAnalog"
        Me.picBtnAnalog.Size = New System.Drawing.Size(38, 36)
        Me.picBtnAnalog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnAnalog.TabIndex = 37
        Me.picBtnAnalog.TabStop = False
        '
        'picTxtWeekday
        '
        Me.picTxtWeekday.Enabled = False
        Me.picTxtWeekday.Location = New System.Drawing.Point(38, 60)
        Me.picTxtWeekday.Name = "picTxtWeekday"
        Me.picTxtWeekday.Size = New System.Drawing.Size(80, 15)
        Me.picTxtWeekday.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtWeekday.TabIndex = 38
        Me.picTxtWeekday.TabStop = False
        '
        'picBtnCountdown
        '
        Me.picBtnCountdown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnCountdown.Location = New System.Drawing.Point(124, 154)
        Me.picBtnCountdown.Name = "picBtnCountdown"
        Me.picBtnCountdown.Size = New System.Drawing.Size(100, 30)
        Me.picBtnCountdown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnCountdown.TabIndex = 39
        Me.picBtnCountdown.TabStop = False
        '
        'picBtnAlarm
        '
        Me.picBtnAlarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnAlarm.Location = New System.Drawing.Point(224, 154)
        Me.picBtnAlarm.Name = "picBtnAlarm"
        Me.picBtnAlarm.Size = New System.Drawing.Size(100, 30)
        Me.picBtnAlarm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnAlarm.TabIndex = 40
        Me.picBtnAlarm.TabStop = False
        '
        'picIMGAlarmOn
        '
        Me.picIMGAlarmOn.Enabled = False
        Me.picIMGAlarmOn.Location = New System.Drawing.Point(278, 60)
        Me.picIMGAlarmOn.Name = "picIMGAlarmOn"
        Me.picIMGAlarmOn.Size = New System.Drawing.Size(30, 16)
        Me.picIMGAlarmOn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIMGAlarmOn.TabIndex = 41
        Me.picIMGAlarmOn.TabStop = False
        Me.picIMGAlarmOn.Visible = False
        '
        'picTxtAnalog
        '
        Me.picTxtAnalog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTxtAnalog.Enabled = False
        Me.picTxtAnalog.Location = New System.Drawing.Point(150, 98)
        Me.picTxtAnalog.Name = "picTxtAnalog"
        Me.picTxtAnalog.Size = New System.Drawing.Size(60, 15)
        Me.picTxtAnalog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtAnalog.TabIndex = 45
        Me.picTxtAnalog.TabStop = False
        '
        'picTxtAMPM
        '
        Me.picTxtAMPM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTxtAMPM.Enabled = False
        Me.picTxtAMPM.Location = New System.Drawing.Point(28, 98)
        Me.picTxtAMPM.Name = "picTxtAMPM"
        Me.picTxtAMPM.Size = New System.Drawing.Size(60, 15)
        Me.picTxtAMPM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtAMPM.TabIndex = 47
        Me.picTxtAMPM.TabStop = False
        '
        'picBtnAbout
        '
        Me.picBtnAbout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnAbout.Location = New System.Drawing.Point(300, 16)
        Me.picBtnAbout.Name = "picBtnAbout"
        Me.picBtnAbout.Size = New System.Drawing.Size(15, 15)
        Me.picBtnAbout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBtnAbout.TabIndex = 48
        Me.picBtnAbout.TabStop = False
        '
        'picTxtDot2
        '
        Me.picTxtDot2.Enabled = False
        Me.picTxtDot2.Location = New System.Drawing.Point(200, 58)
        Me.picTxtDot2.Name = "picTxtDot2"
        Me.picTxtDot2.Size = New System.Drawing.Size(15, 22)
        Me.picTxtDot2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtDot2.TabIndex = 56
        Me.picTxtDot2.TabStop = False
        '
        'picTxtSec10
        '
        Me.picTxtSec10.Enabled = False
        Me.picTxtSec10.Location = New System.Drawing.Point(214, 58)
        Me.picTxtSec10.Name = "picTxtSec10"
        Me.picTxtSec10.Size = New System.Drawing.Size(15, 22)
        Me.picTxtSec10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtSec10.TabIndex = 54
        Me.picTxtSec10.TabStop = False
        '
        'picTxtSec1
        '
        Me.picTxtSec1.Enabled = False
        Me.picTxtSec1.Location = New System.Drawing.Point(230, 58)
        Me.picTxtSec1.Name = "picTxtSec1"
        Me.picTxtSec1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtSec1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtSec1.TabIndex = 53
        Me.picTxtSec1.TabStop = False
        '
        'picTxtMin10
        '
        Me.picTxtMin10.Enabled = False
        Me.picTxtMin10.Location = New System.Drawing.Point(170, 58)
        Me.picTxtMin10.Name = "picTxtMin10"
        Me.picTxtMin10.Size = New System.Drawing.Size(15, 22)
        Me.picTxtMin10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtMin10.TabIndex = 52
        Me.picTxtMin10.TabStop = False
        '
        'picTxtMin1
        '
        Me.picTxtMin1.Enabled = False
        Me.picTxtMin1.Location = New System.Drawing.Point(186, 58)
        Me.picTxtMin1.Name = "picTxtMin1"
        Me.picTxtMin1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtMin1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtMin1.TabIndex = 51
        Me.picTxtMin1.TabStop = False
        '
        'picTxtHrs1
        '
        Me.picTxtHrs1.Enabled = False
        Me.picTxtHrs1.Location = New System.Drawing.Point(140, 58)
        Me.picTxtHrs1.Name = "picTxtHrs1"
        Me.picTxtHrs1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtHrs1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtHrs1.TabIndex = 50
        Me.picTxtHrs1.TabStop = False
        '
        'picTxtHrs10
        '
        Me.picTxtHrs10.Enabled = False
        Me.picTxtHrs10.Location = New System.Drawing.Point(124, 58)
        Me.picTxtHrs10.Name = "picTxtHrs10"
        Me.picTxtHrs10.Size = New System.Drawing.Size(15, 22)
        Me.picTxtHrs10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtHrs10.TabIndex = 49
        Me.picTxtHrs10.TabStop = False
        '
        'picTxt24Hrs
        '
        Me.picTxt24Hrs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTxt24Hrs.Enabled = False
        Me.picTxt24Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.picTxt24Hrs.Location = New System.Drawing.Point(80, 98)
        Me.picTxt24Hrs.Name = "picTxt24Hrs"
        Me.picTxt24Hrs.Size = New System.Drawing.Size(60, 15)
        Me.picTxt24Hrs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxt24Hrs.TabIndex = 46
        Me.picTxt24Hrs.TabStop = False
        '
        'picTxtDot1
        '
        Me.picTxtDot1.Enabled = False
        Me.picTxtDot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.picTxtDot1.Location = New System.Drawing.Point(156, 58)
        Me.picTxtDot1.Name = "picTxtDot1"
        Me.picTxtDot1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtDot1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTxtDot1.TabIndex = 55
        Me.picTxtDot1.TabStop = False
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "aClock.Pro"
        Me.NotifyIcon.Visible = True
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(442, 324)
        Me.Controls.Add(Me.picTxtDot2)
        Me.Controls.Add(Me.picTxtDot1)
        Me.Controls.Add(Me.picTxtSec10)
        Me.Controls.Add(Me.picTxtSec1)
        Me.Controls.Add(Me.picTxtMin10)
        Me.Controls.Add(Me.picTxtMin1)
        Me.Controls.Add(Me.picTxtHrs1)
        Me.Controls.Add(Me.picTxtHrs10)
        Me.Controls.Add(Me.picBtnAbout)
        Me.Controls.Add(Me.picTxt24Hrs)
        Me.Controls.Add(Me.picTxtAMPM)
        Me.Controls.Add(Me.picTxtAnalog)
        Me.Controls.Add(Me.picBtnSettings)
        Me.Controls.Add(Me.picIMGAlarmOn)
        Me.Controls.Add(Me.picBtnAlarm)
        Me.Controls.Add(Me.picBtnCountdown)
        Me.Controls.Add(Me.picTxtWeekday)
        Me.Controls.Add(Me.picBtnAnalog)
        Me.Controls.Add(Me.picBtn24hrs)
        Me.Controls.Add(Me.picTxtHourMode)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.picBtnClose)
        Me.Controls.Add(Me.picBtnMini)
        Me.Controls.Add(Me.picBtnWorldClock)
        Me.Controls.Add(Me.picBtnAMPM)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "aClock.Pro"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ResumeLayout(False)

    End Sub

End Class
