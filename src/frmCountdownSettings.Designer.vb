Partial Class frmCountdownSettings
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents nudHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHour As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblSec As System.Windows.Forms.Label
    Friend WithEvents lblReminder As System.Windows.Forms.Label
    Friend WithEvents txtReminder As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.nudHour = New System.Windows.Forms.NumericUpDown
        Me.nudMin = New System.Windows.Forms.NumericUpDown
        Me.nudSec = New System.Windows.Forms.NumericUpDown
        Me.lblHour = New System.Windows.Forms.Label
        Me.lblMin = New System.Windows.Forms.Label
        Me.lblSec = New System.Windows.Forms.Label
        Me.lblReminder = New System.Windows.Forms.Label
        Me.txtReminder = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.nudHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHour
        '
        Me.lblHour.Location = New System.Drawing.Point(22, 12)
        Me.lblHour.Name = "lblHour"
        Me.lblHour.Size = New System.Drawing.Size(60, 16)
        Me.lblHour.TabIndex = 0
        Me.lblHour.Text = "Hours"
        '
        'nudHour
        '
        Me.nudHour.Location = New System.Drawing.Point(22, 30)
        Me.nudHour.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudHour.Name = "nudHour"
        Me.nudHour.Size = New System.Drawing.Size(60, 20)
        Me.nudHour.TabIndex = 1
        '
        'lblMin
        '
        Me.lblMin.Location = New System.Drawing.Point(94, 12)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(60, 16)
        Me.lblMin.TabIndex = 2
        Me.lblMin.Text = "Minutes"
        '
        'nudMin
        '
        Me.nudMin.Location = New System.Drawing.Point(94, 30)
        Me.nudMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMin.Name = "nudMin"
        Me.nudMin.Size = New System.Drawing.Size(60, 20)
        Me.nudMin.TabIndex = 3
        '
        'lblSec
        '
        Me.lblSec.Location = New System.Drawing.Point(166, 12)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(60, 16)
        Me.lblSec.TabIndex = 4
        Me.lblSec.Text = "Seconds"
        '
        'nudSec
        '
        Me.nudSec.Location = New System.Drawing.Point(166, 30)
        Me.nudSec.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudSec.Name = "nudSec"
        Me.nudSec.Size = New System.Drawing.Size(60, 20)
        Me.nudSec.TabIndex = 5
        '
        'lblReminder
        '
        Me.lblReminder.Location = New System.Drawing.Point(22, 60)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(100, 16)
        Me.lblReminder.TabIndex = 6
        Me.lblReminder.Text = "Reminder"
        '
        'txtReminder
        '
        Me.txtReminder.Location = New System.Drawing.Point(22, 78)
        Me.txtReminder.Multiline = True
        Me.txtReminder.Name = "txtReminder"
        Me.txtReminder.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder.Size = New System.Drawing.Size(204, 50)
        Me.txtReminder.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(22, 138)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(98, 20)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(130, 138)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 20)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        '
        'frmCountdownSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(250, 171)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtReminder)
        Me.Controls.Add(Me.lblReminder)
        Me.Controls.Add(Me.nudSec)
        Me.Controls.Add(Me.lblSec)
        Me.Controls.Add(Me.nudMin)
        Me.Controls.Add(Me.lblMin)
        Me.Controls.Add(Me.nudHour)
        Me.Controls.Add(Me.lblHour)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCountdownSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Countdown Timer"
        Me.TopMost = True
        CType(Me.nudHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
