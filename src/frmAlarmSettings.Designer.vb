Option Strict On
Option Explicit On

Partial Class frmAlarmSettings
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

    Friend WithEvents dtpAlarmTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAlarmDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radioOneTime As System.Windows.Forms.RadioButton
    Friend WithEvents radioRecurrent As System.Windows.Forms.RadioButton
    Friend WithEvents cboReType As System.Windows.Forms.ComboBox
    Friend WithEvents cboReDetails As System.Windows.Forms.ComboBox
    Friend WithEvents checkboxAlarmDate As System.Windows.Forms.CheckBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dtpAlarmTime = New System.Windows.Forms.DateTimePicker
        Me.checkboxAlarmDate = New System.Windows.Forms.CheckBox
        Me.dtpAlarmDate = New System.Windows.Forms.DateTimePicker
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.radioOneTime = New System.Windows.Forms.RadioButton
        Me.radioRecurrent = New System.Windows.Forms.RadioButton
        Me.cboReType = New System.Windows.Forms.ComboBox
        Me.cboReDetails = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'dtpAlarmTime
        '
        Me.dtpAlarmTime.CustomFormat = "hh:mm tt"
        Me.dtpAlarmTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAlarmTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAlarmTime.Location = New System.Drawing.Point(80, 10)
        Me.dtpAlarmTime.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpAlarmTime.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpAlarmTime.Name = "dtpAlarmTime"
        Me.dtpAlarmTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpAlarmTime.ShowUpDown = True
        Me.dtpAlarmTime.Size = New System.Drawing.Size(94, 22)
        Me.dtpAlarmTime.TabIndex = 0
        '
        'checkboxAlarmDate
        '
        Me.checkboxAlarmDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.checkboxAlarmDate.Location = New System.Drawing.Point(22, 68)
        Me.checkboxAlarmDate.Name = "checkboxAlarmDate"
        Me.checkboxAlarmDate.Size = New System.Drawing.Size(106, 16)
        Me.checkboxAlarmDate.TabIndex = 3
        Me.checkboxAlarmDate.Text = "Set Alarm Date"
        '
        'dtpAlarmDate
        '
        Me.dtpAlarmDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpAlarmDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpAlarmDate.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtpAlarmDate.CalendarTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtpAlarmDate.CalendarTrailingForeColor = System.Drawing.Color.DarkGray
        Me.dtpAlarmDate.CustomFormat = "dd MMM yyyy"
        Me.dtpAlarmDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAlarmDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAlarmDate.Location = New System.Drawing.Point(22, 96)
        Me.dtpAlarmDate.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpAlarmDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpAlarmDate.Name = "dtpAlarmDate"
        Me.dtpAlarmDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpAlarmDate.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(22, 136)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(98, 20)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(130, 136)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 20)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'radioOneTime
        '
        Me.radioOneTime.Checked = True
        Me.radioOneTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radioOneTime.Location = New System.Drawing.Point(22, 42)
        Me.radioOneTime.Name = "radioOneTime"
        Me.radioOneTime.Size = New System.Drawing.Size(100, 16)
        Me.radioOneTime.TabIndex = 1
        Me.radioOneTime.TabStop = True
        Me.radioOneTime.Text = "One-time alarm"
        '
        'radioRecurrent
        '
        Me.radioRecurrent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radioRecurrent.Location = New System.Drawing.Point(130, 42)
        Me.radioRecurrent.Name = "radioRecurrent"
        Me.radioRecurrent.Size = New System.Drawing.Size(112, 16)
        Me.radioRecurrent.TabIndex = 2
        Me.radioRecurrent.Text = "Recurrent alarm"
        '
        'cboReType
        '
        Me.cboReType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReType.Items.AddRange(New Object() {"Daily", "Weekly", "Monthly"})
        Me.cboReType.Location = New System.Drawing.Point(130, 66)
        Me.cboReType.Name = "cboReType"
        Me.cboReType.Size = New System.Drawing.Size(96, 21)
        Me.cboReType.TabIndex = 5
        '
        'cboReDetails
        '
        Me.cboReDetails.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReDetails.Items.AddRange(New Object() {"Everyday", "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.cboReDetails.Location = New System.Drawing.Point(130, 96)
        Me.cboReDetails.Name = "cboReDetails"
        Me.cboReDetails.Size = New System.Drawing.Size(96, 21)
        Me.cboReDetails.TabIndex = 8
        '
        'frmAlarmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(250, 171)
        Me.Controls.Add(Me.cboReDetails)
        Me.Controls.Add(Me.cboReType)
        Me.Controls.Add(Me.radioRecurrent)
        Me.Controls.Add(Me.radioOneTime)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dtpAlarmTime)
        Me.Controls.Add(Me.checkboxAlarmDate)
        Me.Controls.Add(Me.dtpAlarmDate)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAlarmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Alarm"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
