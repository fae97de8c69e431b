Partial Class frmSettings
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

    Friend WithEvents ckbKeepTop As System.Windows.Forms.CheckBox
    Friend WithEvents ckbClickSound As System.Windows.Forms.CheckBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents cboAlarm As System.Windows.Forms.ComboBox
    Friend WithEvents btnAlarmTest As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckbStartup As System.Windows.Forms.CheckBox
    Friend WithEvents radioFont0 As System.Windows.Forms.RadioButton
    Friend WithEvents radioFont1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radioFont3 As System.Windows.Forms.RadioButton
    Friend WithEvents radioFont4 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radioFont2 As System.Windows.Forms.RadioButton
    Friend WithEvents radioSystem As System.Windows.Forms.RadioButton
    Friend WithEvents radioBoth As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TimerSync As System.Windows.Forms.Timer
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSync As System.Windows.Forms.Button
    Friend WithEvents cboServer As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lnkNote As System.Windows.Forms.LinkLabel
    Friend WithEvents lblIP As System.Windows.Forms.Label
    '  NOTE: The following procedure is required by the Windows Form Designer
    '  It can be modified using the Windows Form Designer.  
    '  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSettings))
        Me.ckbKeepTop = New System.Windows.Forms.CheckBox
        Me.ckbClickSound = New System.Windows.Forms.CheckBox
        Me.btnclose = New System.Windows.Forms.Button
        Me.cboAlarm = New System.Windows.Forms.ComboBox
        Me.btnAlarmTest = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ckbStartup = New System.Windows.Forms.CheckBox
        Me.radioFont0 = New System.Windows.Forms.RadioButton
        Me.radioFont1 = New System.Windows.Forms.RadioButton
        Me.radioFont4 = New System.Windows.Forms.RadioButton
        Me.radioFont3 = New System.Windows.Forms.RadioButton
        Me.radioFont2 = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.radioSystem = New System.Windows.Forms.RadioButton
        Me.radioBoth = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblIP = New System.Windows.Forms.Label
        Me.lnkNote = New System.Windows.Forms.LinkLabel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSync = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboServer = New System.Windows.Forms.ComboBox
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ckbKeepTop
        '
        Me.ckbKeepTop.BackColor = System.Drawing.Color.Transparent
        Me.ckbKeepTop.Location = New System.Drawing.Point(18, 170)
        Me.ckbKeepTop.Name = "ckbKeepTop"
        Me.ckbKeepTop.Size = New System.Drawing.Size(108, 16)
        Me.ckbKeepTop.TabIndex = 2
        Me.ckbKeepTop.Text = "Always on top"
        '
        'ckbClickSound
        '
        Me.ckbClickSound.BackColor = System.Drawing.Color.Transparent
        Me.ckbClickSound.Location = New System.Drawing.Point(18, 194)
        Me.ckbClickSound.Name = "ckbClickSound"
        Me.ckbClickSound.Size = New System.Drawing.Size(136, 16)
        Me.ckbClickSound.TabIndex = 3
        Me.ckbClickSound.Text = "Enable Click Sound"
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.SystemColors.Control
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(184, 316)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(108, 20)
        Me.btnclose.TabIndex = 32
        Me.btnclose.Text = "&OK"
        '
        'cboAlarm
        '
        Me.cboAlarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarm.Items.AddRange(New Object() {"No Sound"})
        Me.cboAlarm.Location = New System.Drawing.Point(272, 40)
        Me.cboAlarm.Name = "cboAlarm"
        Me.cboAlarm.Size = New System.Drawing.Size(102, 21)
        Me.cboAlarm.TabIndex = 0
        '
        'btnAlarmTest
        '
        Me.btnAlarmTest.BackColor = System.Drawing.SystemColors.Control
        Me.btnAlarmTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAlarmTest.Location = New System.Drawing.Point(272, 68)
        Me.btnAlarmTest.Name = "btnAlarmTest"
        Me.btnAlarmTest.Size = New System.Drawing.Size(102, 20)
        Me.btnAlarmTest.TabIndex = 1
        Me.btnAlarmTest.Text = "&Test Alarm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(272, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Alarm Sound:"
        '
        'ckbStartup
        '
        Me.ckbStartup.BackColor = System.Drawing.Color.Transparent
        Me.ckbStartup.Location = New System.Drawing.Point(18, 218)
        Me.ckbStartup.Name = "ckbStartup"
        Me.ckbStartup.Size = New System.Drawing.Size(346, 34)
        Me.ckbStartup.TabIndex = 4
        Me.ckbStartup.Text = "Start aClock Pro hidden in system tray automatically when computer starts"
        '
        'radioFont0
        '
        Me.radioFont0.Image = CType(resources.GetObject("radioFont0.Image"), System.Drawing.Image)
        Me.radioFont0.Location = New System.Drawing.Point(8, 16)
        Me.radioFont0.Name = "radioFont0"
        Me.radioFont0.Size = New System.Drawing.Size(38, 28)
        Me.radioFont0.TabIndex = 8
        Me.radioFont0.Tag = "0"
        '
        'radioFont1
        '
        Me.radioFont1.Image = CType(resources.GetObject("radioFont1.Image"), System.Drawing.Image)
        Me.radioFont1.Location = New System.Drawing.Point(54, 16)
        Me.radioFont1.Name = "radioFont1"
        Me.radioFont1.Size = New System.Drawing.Size(38, 28)
        Me.radioFont1.TabIndex = 9
        Me.radioFont1.Tag = "1"
        '
        'radioFont4
        '
        Me.radioFont4.Image = CType(resources.GetObject("radioFont4.Image"), System.Drawing.Image)
        Me.radioFont4.Location = New System.Drawing.Point(192, 16)
        Me.radioFont4.Name = "radioFont4"
        Me.radioFont4.Size = New System.Drawing.Size(38, 28)
        Me.radioFont4.TabIndex = 12
        Me.radioFont4.Tag = "4"
        '
        'radioFont3
        '
        Me.radioFont3.Image = CType(resources.GetObject("radioFont3.Image"), System.Drawing.Image)
        Me.radioFont3.Location = New System.Drawing.Point(146, 16)
        Me.radioFont3.Name = "radioFont3"
        Me.radioFont3.Size = New System.Drawing.Size(38, 28)
        Me.radioFont3.TabIndex = 11
        Me.radioFont3.Tag = "3"
        '
        'radioFont2
        '
        Me.radioFont2.Image = CType(resources.GetObject("radioFont2.Image"), System.Drawing.Image)
        Me.radioFont2.Location = New System.Drawing.Point(100, 16)
        Me.radioFont2.Name = "radioFont2"
        Me.radioFont2.Size = New System.Drawing.Size(38, 28)
        Me.radioFont2.TabIndex = 10
        Me.radioFont2.Tag = "2"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(300, 316)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(108, 20)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "&Cancel"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.radioFont4)
        Me.Panel1.Controls.Add(Me.radioFont3)
        Me.Panel1.Controls.Add(Me.radioFont2)
        Me.Panel1.Controls.Add(Me.radioFont0)
        Me.Panel1.Controls.Add(Me.radioFont1)
        Me.Panel1.Location = New System.Drawing.Point(16, 108)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 46)
        Me.Panel1.TabIndex = 34
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Font Settings"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radioSystem
        '
        Me.radioSystem.Location = New System.Drawing.Point(16, 22)
        Me.radioSystem.Name = "radioSystem"
        Me.radioSystem.Size = New System.Drawing.Size(130, 22)
        Me.radioSystem.TabIndex = 36
        Me.radioSystem.Text = "System tray only"
        '
        'radioBoth
        '
        Me.radioBoth.Location = New System.Drawing.Point(16, 46)
        Me.radioBoth.Name = "radioBoth"
        Me.radioBoth.Size = New System.Drawing.Size(169, 22)
        Me.radioBoth.TabIndex = 38
        Me.radioBoth.Text = "System tray and taskbar"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.radioSystem)
        Me.Panel2.Controls.Add(Me.radioBoth)
        Me.Panel2.Location = New System.Drawing.Point(16, 14)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(242, 74)
        Me.Panel2.TabIndex = 39
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Navy
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 18)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "When aClock Pro minimized, show it in"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(396, 294)
        Me.TabControl1.TabIndex = 40
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.btnAlarmTest)
        Me.TabPage1.Controls.Add(Me.cboAlarm)
        Me.TabPage1.Controls.Add(Me.ckbStartup)
        Me.TabPage1.Controls.Add(Me.ckbClickSound)
        Me.TabPage1.Controls.Add(Me.ckbKeepTop)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(388, 268)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General Settings"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblIP)
        Me.TabPage2.Controls.Add(Me.lnkNote)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.btnSync)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.cboServer)
        Me.TabPage2.Controls.Add(Me.txtStatus)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(388, 268)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Synchronize your computer clock"
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.Location = New System.Drawing.Point(258, 46)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(15, 16)
        Me.lblIP.TabIndex = 10
        Me.lblIP.Text = "IP"
        Me.lblIP.Visible = False
        '
        'lnkNote
        '
        Me.lnkNote.AutoSize = True
        Me.lnkNote.ForeColor = System.Drawing.Color.Blue
        Me.lnkNote.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkNote.Location = New System.Drawing.Point(278, 152)
        Me.lnkNote.Name = "lnkNote"
        Me.lnkNote.Size = New System.Drawing.Size(93, 16)
        Me.lnkNote.TabIndex = 9
        Me.lnkNote.TabStop = True
        Me.lnkNote.Text = "Info about firewall"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(14, 176)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(364, 86)
        Me.TextBox1.TabIndex = 8
        Me.TextBox1.Text = "If you are still seeing the incorrect time after synchronizing, it is possible th" & _
        "at your computer's time zone is set incorrectly. You can set the proper time zon" & _
        "e, using ""Date and Time"" icon in the Windows control panel." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "* If your co" & _
        "mputer's time zone is changed, you need to restart aClock Pro"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Navy
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(388, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Make sure you are connected to the Internet."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(231, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Select a time server, then click ""Update Now"""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Status"
        '
        'btnSync
        '
        Me.btnSync.Location = New System.Drawing.Point(280, 86)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(90, 20)
        Me.btnSync.TabIndex = 3
        Me.btnSync.Text = "Update Now"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Time Server:"
        '
        'cboServer
        '
        Me.cboServer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServer.Items.AddRange(New Object() {"time.nist.gov", "utcnist.colorado.edu", "time-a.timefreq.bldrdoc.gov", "time-b.timefreq.bldrdoc.gov", "time-c.timefreq.bldrdoc.gov", "time-nw.nist.gov", "nist1.datum.com", "nist1-dc.glassey.com", "nist1-ny.glassey.com", "nist1-sj.glassey.com", "nist1.aol-ca.truetime.com", "nist1.aol-va.truetime.com"})
        Me.cboServer.Location = New System.Drawing.Point(86, 42)
        Me.cboServer.Name = "cboServer"
        Me.cboServer.Size = New System.Drawing.Size(150, 21)
        Me.cboServer.TabIndex = 0
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.Black
        Me.txtStatus.ForeColor = System.Drawing.Color.Lime
        Me.txtStatus.Location = New System.Drawing.Point(14, 86)
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(258, 84)
        Me.txtStatus.TabIndex = 2
        Me.txtStatus.Text = ""
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 500
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(420, 347)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnclose)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
