Partial Public Class frmAlarm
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
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtReminder As System.Windows.Forms.TextBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblReminder As System.Windows.Forms.Label
    Friend WithEvents btnDeactive As System.Windows.Forms.Button
    Friend WithEvents btnActive As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents view As System.Windows.Forms.ListView
    Friend WithEvents cboView As System.Windows.Forms.ComboBox
    Friend WithEvents c1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents c2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblAlarm As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents btnSetAlarmTime As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lnkBuy As System.Windows.Forms.LinkLabel
    Friend WithEvents panelAlarm As System.Windows.Forms.Panel
    Friend WithEvents btnMini As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmn As System.Windows.Forms.ContextMenu
    Friend WithEvents mAlarmOn As System.Windows.Forms.MenuItem
    Friend WithEvents mAlarmOff As System.Windows.Forms.MenuItem
    Friend WithEvents mSetAlarm As System.Windows.Forms.MenuItem
    Friend WithEvents mClear As System.Windows.Forms.MenuItem
    Friend WithEvents c3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents cboMaxAlarm As System.Windows.Forms.ComboBox
    Friend WithEvents c4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAlarm))
        Me.lblHeader = New System.Windows.Forms.Label
        Me.btnclose = New System.Windows.Forms.Button
        Me.txtReminder = New System.Windows.Forms.TextBox
        Me.lblReminder = New System.Windows.Forms.Label
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.view = New System.Windows.Forms.ListView
        Me.c1 = New System.Windows.Forms.ColumnHeader
        Me.c2 = New System.Windows.Forms.ColumnHeader
        Me.c3 = New System.Windows.Forms.ColumnHeader
        Me.c4 = New System.Windows.Forms.ColumnHeader
        Me.cmn = New System.Windows.Forms.ContextMenu
        Me.mSetAlarm = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mAlarmOn = New System.Windows.Forms.MenuItem
        Me.mAlarmOff = New System.Windows.Forms.MenuItem
        Me.mClear = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnMini = New System.Windows.Forms.Button
        Me.panelAlarm = New System.Windows.Forms.Panel
        Me.btnSetAlarmTime = New System.Windows.Forms.Button
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblAlarm = New System.Windows.Forms.Label
        Me.btnActive = New System.Windows.Forms.Button
        Me.btnDeactive = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.lnkBuy = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboMaxAlarm = New System.Windows.Forms.ComboBox
        Me.cboView = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.PanelMain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panelAlarm.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(128, Byte), CType(255, Byte))
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(644, 20)
        Me.lblHeader.TabIndex = 23
        Me.lblHeader.Text = "Alarm Clock"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.DimGray
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnclose.Location = New System.Drawing.Point(518, 312)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(108, 18)
        Me.btnclose.TabIndex = 11
        Me.btnclose.Text = "Close"
        '
        'txtReminder
        '
        Me.txtReminder.BackColor = System.Drawing.Color.White
        Me.txtReminder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReminder.ForeColor = System.Drawing.Color.Black
        Me.txtReminder.Location = New System.Drawing.Point(0, 152)
        Me.txtReminder.MaxLength = 200
        Me.txtReminder.Multiline = True
        Me.txtReminder.Name = "txtReminder"
        Me.txtReminder.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder.Size = New System.Drawing.Size(228, 112)
        Me.txtReminder.TabIndex = 9
        Me.txtReminder.TabStop = False
        Me.txtReminder.Text = ""
        '
        'lblReminder
        '
        Me.lblReminder.BackColor = System.Drawing.Color.DimGray
        Me.lblReminder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReminder.ForeColor = System.Drawing.Color.White
        Me.lblReminder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblReminder.Location = New System.Drawing.Point(0, 136)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(228, 16)
        Me.lblReminder.TabIndex = 52
        Me.lblReminder.Text = "Reminder"
        Me.lblReminder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(255, Byte))
        Me.PanelMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMain.Controls.Add(Me.Label9)
        Me.PanelMain.Controls.Add(Me.btnDown)
        Me.PanelMain.Controls.Add(Me.btnUp)
        Me.PanelMain.Controls.Add(Me.Panel2)
        Me.PanelMain.Controls.Add(Me.btnMini)
        Me.PanelMain.Controls.Add(Me.lblHeader)
        Me.PanelMain.Controls.Add(Me.btnclose)
        Me.PanelMain.Controls.Add(Me.panelAlarm)
        Me.PanelMain.Controls.Add(Me.lnkBuy)
        Me.PanelMain.Controls.Add(Me.Label4)
        Me.PanelMain.Controls.Add(Me.Label6)
        Me.PanelMain.Controls.Add(Me.Label7)
        Me.PanelMain.Controls.Add(Me.Label5)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label8)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.cboMaxAlarm)
        Me.PanelMain.Controls.Add(Me.cboView)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMain.ForeColor = System.Drawing.Color.Black
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(646, 362)
        Me.PanelMain.TabIndex = 55
        '
        'btnDown
        '
        Me.btnDown.BackColor = System.Drawing.Color.FromArgb(CType(174, Byte), CType(176, Byte), CType(208, Byte))
        Me.btnDown.Location = New System.Drawing.Point(276, 244)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(106, 20)
        Me.btnDown.TabIndex = 2
        Me.btnDown.Text = "Move &Down"
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.Color.FromArgb(CType(174, Byte), CType(176, Byte), CType(208, Byte))
        Me.btnUp.Location = New System.Drawing.Point(160, 244)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(104, 20)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Text = "Move &Up"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.view)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(16, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(368, 196)
        Me.Panel2.TabIndex = 77
        '
        'view
        '
        Me.view.BackColor = System.Drawing.Color.White
        Me.view.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.view.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.c1, Me.c2, Me.c3, Me.c4})
        Me.view.ContextMenu = Me.cmn
        Me.view.Dock = System.Windows.Forms.DockStyle.Fill
        Me.view.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.view.ForeColor = System.Drawing.Color.Black
        Me.view.FullRowSelect = True
        Me.view.GridLines = True
        Me.view.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.view.HideSelection = False
        Me.view.LargeImageList = Me.ImageList1
        Me.view.Location = New System.Drawing.Point(0, 18)
        Me.view.Name = "view"
        Me.view.Scrollable = False
        Me.view.Size = New System.Drawing.Size(366, 176)
        Me.view.SmallImageList = Me.ImageList2
        Me.view.TabIndex = 0
        Me.view.View = System.Windows.Forms.View.Details
        '
        'c1
        '
        Me.c1.Text = "c1"
        Me.c1.Width = 158
        '
        'c2
        '
        Me.c2.Text = "c2"
        Me.c2.Width = 125
        '
        'c3
        '
        Me.c3.Text = "c3"
        Me.c3.Width = 57
        '
        'c4
        '
        Me.c4.Text = "c4"
        Me.c4.Width = 28
        '
        'cmn
        '
        Me.cmn.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mSetAlarm, Me.MenuItem1, Me.mAlarmOn, Me.mAlarmOff, Me.mClear})
        '
        'mSetAlarm
        '
        Me.mSetAlarm.Enabled = False
        Me.mSetAlarm.Index = 0
        Me.mSetAlarm.Text = "&Set Alarm"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'mAlarmOn
        '
        Me.mAlarmOn.Index = 2
        Me.mAlarmOn.Text = "Alarm O&n"
        '
        'mAlarmOff
        '
        Me.mAlarmOff.Index = 3
        Me.mAlarmOff.Text = "Alarm O&ff"
        '
        'mClear
        '
        Me.mClear.Index = 4
        Me.mClear.Text = "&Clear Alarm"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(18, 18)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DimGray
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(366, 18)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Alarm List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMini
        '
        Me.btnMini.BackColor = System.Drawing.Color.DimGray
        Me.btnMini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMini.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnMini.Location = New System.Drawing.Point(396, 312)
        Me.btnMini.Name = "btnMini"
        Me.btnMini.Size = New System.Drawing.Size(108, 18)
        Me.btnMini.TabIndex = 10
        Me.btnMini.Text = "Minimize all"
        '
        'panelAlarm
        '
        Me.panelAlarm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelAlarm.Controls.Add(Me.lblReminder)
        Me.panelAlarm.Controls.Add(Me.txtReminder)
        Me.panelAlarm.Controls.Add(Me.btnSetAlarmTime)
        Me.panelAlarm.Controls.Add(Me.lblTime)
        Me.panelAlarm.Controls.Add(Me.lblAlarm)
        Me.panelAlarm.Controls.Add(Me.btnActive)
        Me.panelAlarm.Controls.Add(Me.btnDeactive)
        Me.panelAlarm.Controls.Add(Me.btnClear)
        Me.panelAlarm.Location = New System.Drawing.Point(396, 36)
        Me.panelAlarm.Name = "panelAlarm"
        Me.panelAlarm.Size = New System.Drawing.Size(230, 266)
        Me.panelAlarm.TabIndex = 56
        '
        'btnSetAlarmTime
        '
        Me.btnSetAlarmTime.BackColor = System.Drawing.Color.FromArgb(CType(174, Byte), CType(176, Byte), CType(208, Byte))
        Me.btnSetAlarmTime.ForeColor = System.Drawing.Color.Black
        Me.btnSetAlarmTime.Location = New System.Drawing.Point(14, 106)
        Me.btnSetAlarmTime.Name = "btnSetAlarmTime"
        Me.btnSetAlarmTime.Size = New System.Drawing.Size(200, 20)
        Me.btnSetAlarmTime.TabIndex = 8
        Me.btnSetAlarmTime.Text = "&Set Alarm Time and Date"
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.White
        Me.lblTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Black
        Me.lblTime.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTime.Location = New System.Drawing.Point(0, 19)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(228, 21)
        Me.lblTime.TabIndex = 71
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlarm
        '
        Me.lblAlarm.BackColor = System.Drawing.Color.DimGray
        Me.lblAlarm.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAlarm.ForeColor = System.Drawing.Color.White
        Me.lblAlarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlarm.Location = New System.Drawing.Point(0, 0)
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblAlarm.Size = New System.Drawing.Size(228, 19)
        Me.lblAlarm.TabIndex = 67
        Me.lblAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnActive
        '
        Me.btnActive.BackColor = System.Drawing.Color.FromArgb(CType(174, Byte), CType(176, Byte), CType(208, Byte))
        Me.btnActive.ForeColor = System.Drawing.Color.Black
        Me.btnActive.Location = New System.Drawing.Point(14, 50)
        Me.btnActive.Name = "btnActive"
        Me.btnActive.Size = New System.Drawing.Size(98, 20)
        Me.btnActive.TabIndex = 5
        Me.btnActive.Text = "Alarm O&n"
        '
        'btnDeactive
        '
        Me.btnDeactive.BackColor = System.Drawing.Color.FromArgb(CType(174, Byte), CType(176, Byte), CType(208, Byte))
        Me.btnDeactive.ForeColor = System.Drawing.Color.Black
        Me.btnDeactive.Location = New System.Drawing.Point(120, 50)
        Me.btnDeactive.Name = "btnDeactive"
        Me.btnDeactive.Size = New System.Drawing.Size(94, 20)
        Me.btnDeactive.TabIndex = 6
        Me.btnDeactive.Text = "Alarm O&ff"
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.FromArgb(CType(174, Byte), CType(176, Byte), CType(208, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear.Location = New System.Drawing.Point(14, 78)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(200, 20)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "&Clear Alarm"
        '
        'lnkBuy
        '
        Me.lnkBuy.BackColor = System.Drawing.Color.FromArgb(CType(174, Byte), CType(176, Byte), CType(208, Byte))
        Me.lnkBuy.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lnkBuy.LinkArea = New System.Windows.Forms.LinkArea(29, 17)
        Me.lnkBuy.LinkColor = System.Drawing.Color.Blue
        Me.lnkBuy.Location = New System.Drawing.Point(0, 342)
        Me.lnkBuy.Name = "lnkBuy"
        Me.lnkBuy.Size = New System.Drawing.Size(644, 18)
        Me.lnkBuy.TabIndex = 13
        Me.lnkBuy.TabStop = True
        Me.lnkBuy.Text = "Trial Version, 00 days left. Click here to buy. $9.95 USD"
        Me.lnkBuy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.ImageIndex = 2
        Me.Label4.ImageList = Me.ImageList2
        Me.Label4.Location = New System.Drawing.Point(16, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 22)
        Me.Label4.TabIndex = 70
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(38, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 16)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "= One-Time Alarm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 248)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "= Recurrent Alarm"
        '
        'Label5
        '
        Me.Label5.ImageIndex = 0
        Me.Label5.ImageList = Me.ImageList2
        Me.Label5.Location = New System.Drawing.Point(16, 292)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 22)
        Me.Label5.TabIndex = 71
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.ImageIndex = 1
        Me.Label3.ImageList = Me.ImageList2
        Me.Label3.Location = New System.Drawing.Point(16, 268)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 22)
        Me.Label3.TabIndex = 56
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 296)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 16)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "= Alarm Off"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(166, 314)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Total number of alarms"
        '
        'cboMaxAlarm
        '
        Me.cboMaxAlarm.BackColor = System.Drawing.Color.White
        Me.cboMaxAlarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaxAlarm.ForeColor = System.Drawing.Color.Black
        Me.cboMaxAlarm.Items.AddRange(New Object() {"10", "15", "20", "25", "30"})
        Me.cboMaxAlarm.Location = New System.Drawing.Point(286, 310)
        Me.cboMaxAlarm.Name = "cboMaxAlarm"
        Me.cboMaxAlarm.Size = New System.Drawing.Size(96, 21)
        Me.cboMaxAlarm.TabIndex = 4
        '
        'cboView
        '
        Me.cboView.BackColor = System.Drawing.Color.White
        Me.cboView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboView.ForeColor = System.Drawing.Color.Black
        Me.cboView.Items.AddRange(New Object() {"Details", "List", "Icons"})
        Me.cboView.Location = New System.Drawing.Point(286, 276)
        Me.cboView.Name = "cboView"
        Me.cboView.Size = New System.Drawing.Size(96, 21)
        Me.cboView.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(252, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 16)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "View"
        '
        'frmAlarm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(646, 410)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmAlarm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Alarm Clock"
        Me.PanelMain.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.panelAlarm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
