Partial Class frmCountdown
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
    Friend WithEvents TimerCountdown As System.Windows.Forms.Timer
    Friend WithEvents lblSec As System.Windows.Forms.Label
    Friend WithEvents picBtnPause As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnStart As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnStop As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnMini As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnClose As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnSetTimer As System.Windows.Forms.PictureBox
    Friend WithEvents picBtnReset As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtPause As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtDot1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtDot2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtMin1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtHrs10 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtMin10 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtSec10 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtSec1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTxtHrs1 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblSec = New System.Windows.Forms.Label()
        Me.TimerCountdown = New System.Windows.Forms.Timer(Me.components)
        Me.picBtnClose = New System.Windows.Forms.PictureBox()
        Me.picTxtHrs10 = New System.Windows.Forms.PictureBox()
        Me.picTxtHrs1 = New System.Windows.Forms.PictureBox()
        Me.picTxtMin1 = New System.Windows.Forms.PictureBox()
        Me.picTxtMin10 = New System.Windows.Forms.PictureBox()
        Me.picTxtSec1 = New System.Windows.Forms.PictureBox()
        Me.picTxtSec10 = New System.Windows.Forms.PictureBox()
        Me.picTxtDot1 = New System.Windows.Forms.PictureBox()
        Me.picTxtDot2 = New System.Windows.Forms.PictureBox()
        Me.picBtnSetTimer = New System.Windows.Forms.PictureBox()
        Me.picBtnStart = New System.Windows.Forms.PictureBox()
        Me.picBtnStop = New System.Windows.Forms.PictureBox()
        Me.picBtnPause = New System.Windows.Forms.PictureBox()
        Me.picTxtPause = New System.Windows.Forms.PictureBox()
        Me.picBtnReset = New System.Windows.Forms.PictureBox()
        Me.picBtnMini = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'lblSec
        '
        Me.lblSec.AutoSize = True
        Me.lblSec.BackColor = System.Drawing.Color.Transparent
        Me.lblSec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec.ForeColor = System.Drawing.Color.White
        Me.lblSec.Location = New System.Drawing.Point(135, 99)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(0, 17)
        Me.lblSec.TabIndex = 12
        Me.lblSec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerCountdown
        '
        Me.TimerCountdown.Interval = 1000
        '
        'picBtnClose
        '
        Me.picBtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnClose.Location = New System.Drawing.Point(274, 18)
        Me.picBtnClose.Name = "picBtnClose"
        Me.picBtnClose.Size = New System.Drawing.Size(15, 15)
        Me.picBtnClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBtnClose.TabIndex = 28
        Me.picBtnClose.TabStop = False
        '
        'picTxtHrs10
        '
        Me.picTxtHrs10.Enabled = False
        Me.picTxtHrs10.Location = New System.Drawing.Point(153, 60)
        Me.picTxtHrs10.Name = "picTxtHrs10"
        Me.picTxtHrs10.Size = New System.Drawing.Size(15, 22)
        Me.picTxtHrs10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtHrs10.TabIndex = 29
        Me.picTxtHrs10.TabStop = False
        '
        'picTxtHrs1
        '
        Me.picTxtHrs1.Enabled = False
        Me.picTxtHrs1.Location = New System.Drawing.Point(168, 60)
        Me.picTxtHrs1.Name = "picTxtHrs1"
        Me.picTxtHrs1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtHrs1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtHrs1.TabIndex = 30
        Me.picTxtHrs1.TabStop = False
        '
        'picTxtMin1
        '
        Me.picTxtMin1.Enabled = False
        Me.picTxtMin1.Location = New System.Drawing.Point(213, 60)
        Me.picTxtMin1.Name = "picTxtMin1"
        Me.picTxtMin1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtMin1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtMin1.TabIndex = 31
        Me.picTxtMin1.TabStop = False
        '
        'picTxtMin10
        '
        Me.picTxtMin10.Enabled = False
        Me.picTxtMin10.Location = New System.Drawing.Point(198, 60)
        Me.picTxtMin10.Name = "picTxtMin10"
        Me.picTxtMin10.Size = New System.Drawing.Size(15, 22)
        Me.picTxtMin10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtMin10.TabIndex = 32
        Me.picTxtMin10.TabStop = False
        '
        'picTxtSec1
        '
        Me.picTxtSec1.Enabled = False
        Me.picTxtSec1.Location = New System.Drawing.Point(258, 60)
        Me.picTxtSec1.Name = "picTxtSec1"
        Me.picTxtSec1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtSec1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtSec1.TabIndex = 33
        Me.picTxtSec1.TabStop = False
        '
        'picTxtSec10
        '
        Me.picTxtSec10.Enabled = False
        Me.picTxtSec10.Location = New System.Drawing.Point(243, 60)
        Me.picTxtSec10.Name = "picTxtSec10"
        Me.picTxtSec10.Size = New System.Drawing.Size(15, 22)
        Me.picTxtSec10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtSec10.TabIndex = 34
        Me.picTxtSec10.TabStop = False
        '
        'picTxtDot1
        '
        Me.picTxtDot1.Enabled = False
        Me.picTxtDot1.Location = New System.Drawing.Point(183, 60)
        Me.picTxtDot1.Name = "picTxtDot1"
        Me.picTxtDot1.Size = New System.Drawing.Size(15, 22)
        Me.picTxtDot1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtDot1.TabIndex = 35
        Me.picTxtDot1.TabStop = False
        '
        'picTxtDot2
        '
        Me.picTxtDot2.Enabled = False
        Me.picTxtDot2.Location = New System.Drawing.Point(228, 60)
        Me.picTxtDot2.Name = "picTxtDot2"
        Me.picTxtDot2.Size = New System.Drawing.Size(15, 22)
        Me.picTxtDot2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtDot2.TabIndex = 36
        Me.picTxtDot2.TabStop = False
        '
        'picBtnSetTimer
        '
        Me.picBtnSetTimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnSetTimer.Location = New System.Drawing.Point(21, 51)
        Me.picBtnSetTimer.Name = "picBtnSetTimer"
        Me.picBtnSetTimer.Size = New System.Drawing.Size(100, 30)
        Me.picBtnSetTimer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBtnSetTimer.TabIndex = 37
        Me.picBtnSetTimer.TabStop = False
        '
        'picBtnStart
        '
        Me.picBtnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnStart.Location = New System.Drawing.Point(132, 138)
        Me.picBtnStart.Name = "picBtnStart"
        Me.picBtnStart.Size = New System.Drawing.Size(100, 30)
        Me.picBtnStart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBtnStart.TabIndex = 38
        Me.picBtnStart.TabStop = False
        '
        'picBtnStop
        '
        Me.picBtnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnStop.Location = New System.Drawing.Point(21, 138)
        Me.picBtnStop.Name = "picBtnStop"
        Me.picBtnStop.Size = New System.Drawing.Size(100, 30)
        Me.picBtnStop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBtnStop.TabIndex = 39
        Me.picBtnStop.TabStop = False
        '
        'picBtnPause
        '
        Me.picBtnPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnPause.Location = New System.Drawing.Point(246, 135)
        Me.picBtnPause.Name = "picBtnPause"
        Me.picBtnPause.Size = New System.Drawing.Size(38, 36)
        Me.picBtnPause.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBtnPause.TabIndex = 40
        Me.picBtnPause.TabStop = False
        '
        'picTxtPause
        '
        Me.picTxtPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTxtPause.Enabled = False
        Me.picTxtPause.Location = New System.Drawing.Point(234, 120)
        Me.picTxtPause.Name = "picTxtPause"
        Me.picTxtPause.Size = New System.Drawing.Size(60, 15)
        Me.picTxtPause.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxtPause.TabIndex = 47
        Me.picTxtPause.TabStop = False
        '
        'picBtnReset
        '
        Me.picBtnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnReset.Location = New System.Drawing.Point(21, 81)
        Me.picBtnReset.Name = "picBtnReset"
        Me.picBtnReset.Size = New System.Drawing.Size(100, 30)
        Me.picBtnReset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBtnReset.TabIndex = 48
        Me.picBtnReset.TabStop = False
        '
        'picBtnMini
        '
        Me.picBtnMini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBtnMini.Location = New System.Drawing.Point(256, 18)
        Me.picBtnMini.Name = "picBtnMini"
        Me.picBtnMini.Size = New System.Drawing.Size(15, 15)
        Me.picBtnMini.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBtnMini.TabIndex = 49
        Me.picBtnMini.TabStop = False
        '
        'frmCountdown
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(471, 336)
        Me.Controls.Add(Me.picBtnMini)
        Me.Controls.Add(Me.picBtnReset)
        Me.Controls.Add(Me.picTxtPause)
        Me.Controls.Add(Me.picBtnPause)
        Me.Controls.Add(Me.picBtnStop)
        Me.Controls.Add(Me.picBtnStart)
        Me.Controls.Add(Me.picBtnSetTimer)
        Me.Controls.Add(Me.picTxtDot2)
        Me.Controls.Add(Me.picTxtDot1)
        Me.Controls.Add(Me.picTxtSec10)
        Me.Controls.Add(Me.picTxtSec1)
        Me.Controls.Add(Me.picTxtMin10)
        Me.Controls.Add(Me.picTxtMin1)
        Me.Controls.Add(Me.picTxtHrs1)
        Me.Controls.Add(Me.picTxtHrs10)
        Me.Controls.Add(Me.picBtnClose)
        Me.Controls.Add(Me.lblSec)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmCountdown"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Countdown"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ResumeLayout(False)

    End Sub

End Class
