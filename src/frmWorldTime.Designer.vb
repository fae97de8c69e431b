<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorldTime
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblLocalTimeZone As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblTime2 As System.Windows.Forms.Label
    Friend WithEvents lblLocation2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents lblTime3 As System.Windows.Forms.Label
    Friend WithEvents lblLocation3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblDate4 As System.Windows.Forms.Label
    Friend WithEvents lblTime4 As System.Windows.Forms.Label
    Friend WithEvents lblLocation4 As System.Windows.Forms.Label
    Friend WithEvents lnkBuy As System.Windows.Forms.LinkLabel
    Friend WithEvents panelLocal As System.Windows.Forms.Panel
    Friend WithEvents lblG As System.Windows.Forms.Label
    Friend WithEvents lblGMT As System.Windows.Forms.Label
    Friend WithEvents btnMini As System.Windows.Forms.Button
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents lnkNote As System.Windows.Forms.LinkLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.lnkNote = New System.Windows.Forms.LinkLabel
        Me.btnMini = New System.Windows.Forms.Button
        Me.panelLocal = New System.Windows.Forms.Panel
        Me.lblGMT = New System.Windows.Forms.Label
        Me.lblG = New System.Windows.Forms.Label
        Me.lblLocalTimeZone = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblTime4 = New System.Windows.Forms.Label
        Me.lblLocation4 = New System.Windows.Forms.Label
        Me.lblDate4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblTime3 = New System.Windows.Forms.Label
        Me.lblLocation3 = New System.Windows.Forms.Label
        Me.lblDate3 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblTime2 = New System.Windows.Forms.Label
        Me.lblLocation2 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblLocation = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnclose = New System.Windows.Forms.Button
        Me.lnkBuy = New System.Windows.Forms.LinkLabel
        Me.PanelMain.SuspendLayout()
        Me.panelLocal.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(0, 16)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(119, 25)
        Me.lblTime.TabIndex = 3
        Me.lblTime.Text = "00:00:00 am"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(125, 22)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(31, 18)
        Me.lblDate.TabIndex = 16
        Me.lblDate.Text = "Mon"
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMain.Controls.Add(Me.lnkNote)
        Me.PanelMain.Controls.Add(Me.btnMini)
        Me.PanelMain.Controls.Add(Me.panelLocal)
        Me.PanelMain.Controls.Add(Me.Label4)
        Me.PanelMain.Controls.Add(Me.Panel5)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.Panel4)
        Me.PanelMain.Controls.Add(Me.Panel3)
        Me.PanelMain.Controls.Add(Me.lblHeader)
        Me.PanelMain.Controls.Add(Me.Panel2)
        Me.PanelMain.Controls.Add(Me.btnSelect)
        Me.PanelMain.Controls.Add(Me.btnclose)
        Me.PanelMain.Controls.Add(Me.lnkBuy)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMain.ForeColor = System.Drawing.Color.Black
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(386, 326)
        Me.PanelMain.TabIndex = 17
        '
        'lnkNote
        '
        Me.lnkNote.AutoSize = True
        Me.lnkNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkNote.LinkColor = System.Drawing.Color.Blue
        Me.lnkNote.Location = New System.Drawing.Point(18, 274)
        Me.lnkNote.Name = "lnkNote"
        Me.lnkNote.Size = New System.Drawing.Size(28, 16)
        Me.lnkNote.TabIndex = 69
        Me.lnkNote.TabStop = True
        Me.lnkNote.Text = "Note"
        '
        'btnMini
        '
        Me.btnMini.BackColor = System.Drawing.Color.DimGray
        Me.btnMini.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnMini.Location = New System.Drawing.Point(148, 272)
        Me.btnMini.Name = "btnMini"
        Me.btnMini.Size = New System.Drawing.Size(104, 18)
        Me.btnMini.TabIndex = 2
        Me.btnMini.Text = "Minimize all"
        '
        'panelLocal
        '
        Me.panelLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLocal.Controls.Add(Me.lblGMT)
        Me.panelLocal.Controls.Add(Me.lblG)
        Me.panelLocal.Controls.Add(Me.lblLocalTimeZone)
        Me.panelLocal.Location = New System.Drawing.Point(16, 204)
        Me.panelLocal.Name = "panelLocal"
        Me.panelLocal.Size = New System.Drawing.Size(352, 56)
        Me.panelLocal.TabIndex = 63
        '
        'lblGMT
        '
        Me.lblGMT.BackColor = System.Drawing.Color.White
        Me.lblGMT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGMT.ForeColor = System.Drawing.Color.Black
        Me.lblGMT.Location = New System.Drawing.Point(0, 36)
        Me.lblGMT.Name = "lblGMT"
        Me.lblGMT.Size = New System.Drawing.Size(350, 18)
        Me.lblGMT.TabIndex = 63
        Me.lblGMT.Text = "GMT/UTC"
        Me.lblGMT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblG
        '
        Me.lblG.BackColor = System.Drawing.Color.White
        Me.lblG.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblG.ForeColor = System.Drawing.Color.Black
        Me.lblG.Location = New System.Drawing.Point(0, 18)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(350, 18)
        Me.lblG.TabIndex = 62
        Me.lblG.Text = "Current Coordinated Universal Time UTC (or GMT)"
        Me.lblG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLocalTimeZone
        '
        Me.lblLocalTimeZone.BackColor = System.Drawing.Color.DimGray
        Me.lblLocalTimeZone.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLocalTimeZone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalTimeZone.ForeColor = System.Drawing.Color.White
        Me.lblLocalTimeZone.Location = New System.Drawing.Point(0, 0)
        Me.lblLocalTimeZone.Name = "lblLocalTimeZone"
        Me.lblLocalTimeZone.Size = New System.Drawing.Size(350, 18)
        Me.lblLocalTimeZone.TabIndex = 17
        Me.lblLocalTimeZone.Text = "Local Time Zone"
        Me.lblLocalTimeZone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(200, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 16)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Clock 4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.lblTime4)
        Me.Panel5.Controls.Add(Me.lblLocation4)
        Me.Panel5.Controls.Add(Me.lblDate4)
        Me.Panel5.Location = New System.Drawing.Point(200, 118)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(168, 46)
        Me.Panel5.TabIndex = 33
        '
        'lblTime4
        '
        Me.lblTime4.AutoSize = True
        Me.lblTime4.BackColor = System.Drawing.Color.Transparent
        Me.lblTime4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTime4.Location = New System.Drawing.Point(0, 16)
        Me.lblTime4.Name = "lblTime4"
        Me.lblTime4.Size = New System.Drawing.Size(119, 25)
        Me.lblTime4.TabIndex = 3
        Me.lblTime4.Text = "00:00:00 am"
        Me.lblTime4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLocation4
        '
        Me.lblLocation4.BackColor = System.Drawing.Color.White
        Me.lblLocation4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation4.ForeColor = System.Drawing.Color.Black
        Me.lblLocation4.Location = New System.Drawing.Point(0, 0)
        Me.lblLocation4.Name = "lblLocation4"
        Me.lblLocation4.Size = New System.Drawing.Size(228, 16)
        Me.lblLocation4.TabIndex = 27
        Me.lblLocation4.Text = "location"
        Me.lblLocation4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate4
        '
        Me.lblDate4.AutoSize = True
        Me.lblDate4.BackColor = System.Drawing.Color.Transparent
        Me.lblDate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDate4.Location = New System.Drawing.Point(126, 22)
        Me.lblDate4.Name = "lblDate4"
        Me.lblDate4.Size = New System.Drawing.Size(31, 18)
        Me.lblDate4.TabIndex = 16
        Me.lblDate4.Text = "Mon"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Clock 3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(200, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 16)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Clock 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Clock 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.lblTime3)
        Me.Panel4.Controls.Add(Me.lblLocation3)
        Me.Panel4.Controls.Add(Me.lblDate3)
        Me.Panel4.Location = New System.Drawing.Point(16, 118)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(168, 46)
        Me.Panel4.TabIndex = 29
        '
        'lblTime3
        '
        Me.lblTime3.AutoSize = True
        Me.lblTime3.BackColor = System.Drawing.Color.Transparent
        Me.lblTime3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTime3.Location = New System.Drawing.Point(0, 16)
        Me.lblTime3.Name = "lblTime3"
        Me.lblTime3.Size = New System.Drawing.Size(119, 25)
        Me.lblTime3.TabIndex = 3
        Me.lblTime3.Text = "00:00:00 am"
        Me.lblTime3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLocation3
        '
        Me.lblLocation3.BackColor = System.Drawing.Color.White
        Me.lblLocation3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation3.ForeColor = System.Drawing.Color.Black
        Me.lblLocation3.Location = New System.Drawing.Point(0, 0)
        Me.lblLocation3.Name = "lblLocation3"
        Me.lblLocation3.Size = New System.Drawing.Size(228, 16)
        Me.lblLocation3.TabIndex = 27
        Me.lblLocation3.Text = "location"
        Me.lblLocation3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate3
        '
        Me.lblDate3.AutoSize = True
        Me.lblDate3.BackColor = System.Drawing.Color.Transparent
        Me.lblDate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDate3.Location = New System.Drawing.Point(126, 22)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Size = New System.Drawing.Size(31, 18)
        Me.lblDate3.TabIndex = 16
        Me.lblDate3.Text = "Mon"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.lblTime2)
        Me.Panel3.Controls.Add(Me.lblLocation2)
        Me.Panel3.Controls.Add(Me.lblDate2)
        Me.Panel3.Location = New System.Drawing.Point(200, 44)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(168, 46)
        Me.Panel3.TabIndex = 27
        '
        'lblTime2
        '
        Me.lblTime2.AutoSize = True
        Me.lblTime2.BackColor = System.Drawing.Color.Transparent
        Me.lblTime2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTime2.Location = New System.Drawing.Point(0, 16)
        Me.lblTime2.Name = "lblTime2"
        Me.lblTime2.Size = New System.Drawing.Size(119, 25)
        Me.lblTime2.TabIndex = 3
        Me.lblTime2.Text = "00:00:00 am"
        Me.lblTime2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLocation2
        '
        Me.lblLocation2.BackColor = System.Drawing.Color.White
        Me.lblLocation2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation2.ForeColor = System.Drawing.Color.Black
        Me.lblLocation2.Location = New System.Drawing.Point(0, 0)
        Me.lblLocation2.Name = "lblLocation2"
        Me.lblLocation2.Size = New System.Drawing.Size(228, 16)
        Me.lblLocation2.TabIndex = 27
        Me.lblLocation2.Text = "location"
        Me.lblLocation2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate2
        '
        Me.lblDate2.AutoSize = True
        Me.lblDate2.BackColor = System.Drawing.Color.Transparent
        Me.lblDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDate2.Location = New System.Drawing.Point(126, 22)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(31, 18)
        Me.lblDate2.TabIndex = 16
        Me.lblDate2.Text = "Mon"
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(384, 20)
        Me.lblHeader.TabIndex = 26
        Me.lblHeader.Text = "World Time Clock"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblDate)
        Me.Panel2.Controls.Add(Me.lblTime)
        Me.Panel2.Controls.Add(Me.lblLocation)
        Me.Panel2.Location = New System.Drawing.Point(16, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(168, 46)
        Me.Panel2.TabIndex = 18
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.Color.White
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.Color.Black
        Me.lblLocation.Location = New System.Drawing.Point(0, 0)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(228, 16)
        Me.lblLocation.TabIndex = 27
        Me.lblLocation.Text = "location"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.btnSelect.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Location = New System.Drawing.Point(264, 174)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(102, 18)
        Me.btnSelect.TabIndex = 0
        Me.btnSelect.Text = "Select Location"
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.DimGray
        Me.btnclose.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnclose.Location = New System.Drawing.Point(264, 272)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(102, 18)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "Close"
        '
        'lnkBuy
        '
        Me.lnkBuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lnkBuy.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lnkBuy.LinkArea = New System.Windows.Forms.LinkArea(29, 17)
        Me.lnkBuy.LinkColor = System.Drawing.Color.Blue
        Me.lnkBuy.Location = New System.Drawing.Point(0, 306)
        Me.lnkBuy.Name = "lnkBuy"
        Me.lnkBuy.Size = New System.Drawing.Size(384, 18)
        Me.lnkBuy.TabIndex = 4
        Me.lnkBuy.TabStop = True
        Me.lnkBuy.Text = "Trial Verison. 00 days left. Click here to buy. $9.95 USD"
        Me.lnkBuy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmWorldTime
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(386, 358)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmWorldTime"
        Me.ShowInTaskbar = False
        Me.Text = "World Clock"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelMain.ResumeLayout(False)
        Me.panelLocal.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
