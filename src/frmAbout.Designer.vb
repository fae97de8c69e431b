Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents PanelBuy As System.Windows.Forms.Panel
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFooter As System.Windows.Forms.Label
    Friend WithEvents PanelInfo As System.Windows.Forms.Panel
    Friend WithEvents authoremail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents supportemail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblBuilt As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lnkURL As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnEnterReg As System.Windows.Forms.Button
    Friend WithEvents lnkReadme As System.Windows.Forms.LinkLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.PanelBuy = New System.Windows.Forms.Panel
        Me.btnEnterReg = New System.Windows.Forms.Button
        Me.btnBuy = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.lblFooter = New System.Windows.Forms.Label
        Me.PanelInfo = New System.Windows.Forms.Panel
        Me.lnkReadme = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.authoremail = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.supportemail = New System.Windows.Forms.LinkLabel
        Me.lblBuilt = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.lnkURL = New System.Windows.Forms.LinkLabel
        Me.lblUser = New System.Windows.Forms.Label
        Me.PanelHeader.SuspendLayout()
        Me.PanelBuy.SuspendLayout()
        Me.PanelInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.Black
        Me.lbl2.Location = New System.Drawing.Point(0, 44)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(418, 20)
        Me.lbl2.TabIndex = 2
        Me.lbl2.Text = "Version 1.53 Copyright (C) 2004 Clockworx Software"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Navy
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(62, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 31)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "aClock Pro"
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.BackColor = System.Drawing.Color.Navy
        Me.label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label10.ForeColor = System.Drawing.Color.White
        Me.label10.Location = New System.Drawing.Point(202, 18)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(185, 18)
        Me.label10.TabIndex = 17
        Me.label10.Text = "for Windows 98, Me, 2000, XP"
        '
        'lblVersion
        '
        Me.lblVersion.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblVersion.Location = New System.Drawing.Point(0, 64)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(418, 18)
        Me.lblVersion.TabIndex = 22
        Me.lblVersion.Text = "Trial Verison"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.Navy
        Me.lbl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl1.Location = New System.Drawing.Point(0, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(418, 44)
        Me.lbl1.TabIndex = 23
        '
        'PanelHeader
        '
        Me.PanelHeader.Controls.Add(Me.lblVersion)
        Me.PanelHeader.Controls.Add(Me.lbl2)
        Me.PanelHeader.Controls.Add(Me.label10)
        Me.PanelHeader.Controls.Add(Me.Label5)
        Me.PanelHeader.Controls.Add(Me.lbl1)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(418, 86)
        Me.PanelHeader.TabIndex = 33
        '
        'PanelBuy
        '
        Me.PanelBuy.Controls.Add(Me.btnEnterReg)
        Me.PanelBuy.Controls.Add(Me.btnBuy)
        Me.PanelBuy.Controls.Add(Me.Label1)
        Me.PanelBuy.Controls.Add(Me.TextBox1)
        Me.PanelBuy.Controls.Add(Me.TextBox2)
        Me.PanelBuy.Controls.Add(Me.lblFooter)
        Me.PanelBuy.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBuy.Location = New System.Drawing.Point(0, 86)
        Me.PanelBuy.Name = "PanelBuy"
        Me.PanelBuy.Size = New System.Drawing.Size(418, 174)
        Me.PanelBuy.TabIndex = 36
        '
        'btnEnterReg
        '
        Me.btnEnterReg.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.btnEnterReg.ForeColor = System.Drawing.Color.Black
        Me.btnEnterReg.Location = New System.Drawing.Point(18, 124)
        Me.btnEnterReg.Name = "btnEnterReg"
        Me.btnEnterReg.Size = New System.Drawing.Size(174, 20)
        Me.btnEnterReg.TabIndex = 34
        Me.btnEnterReg.Text = "&Enter Registration Code"
        '
        'btnBuy
        '
        Me.btnBuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.btnBuy.ForeColor = System.Drawing.Color.Black
        Me.btnBuy.Location = New System.Drawing.Point(272, 124)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(125, 20)
        Me.btnBuy.TabIndex = 6
        Me.btnBuy.Text = "&Buy Online"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(272, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 17)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "$9.95 USD to buy"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(16, 44)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(382, 52)
        Me.TextBox1.TabIndex = 33
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Registered users are entitled for a discounted upgrade. The cost of major upgrade" & _
            " (e.g. 1.0 to 2.0) is $6.95 instead of the full $9.95 price. Minor upgrades (e.g" & _
            ". from version 1.0 to any of 1.x) are free. "
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox2.Location = New System.Drawing.Point(0, 18)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(418, 20)
        Me.TextBox2.TabIndex = 32
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "This trial version is for evaluation only. Any other purpose requires a license."
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFooter
        '
        Me.lblFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblFooter.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFooter.Location = New System.Drawing.Point(0, 0)
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Size = New System.Drawing.Size(418, 18)
        Me.lblFooter.TabIndex = 32
        Me.lblFooter.Text = "The register version does not display this notice"
        Me.lblFooter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelInfo
        '
        Me.PanelInfo.Controls.Add(Me.lnkReadme)
        Me.PanelInfo.Controls.Add(Me.Label2)
        Me.PanelInfo.Controls.Add(Me.authoremail)
        Me.PanelInfo.Controls.Add(Me.Label3)
        Me.PanelInfo.Controls.Add(Me.supportemail)
        Me.PanelInfo.Controls.Add(Me.lblBuilt)
        Me.PanelInfo.Controls.Add(Me.btnOK)
        Me.PanelInfo.Controls.Add(Me.lnkURL)
        Me.PanelInfo.Controls.Add(Me.lblUser)
        Me.PanelInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelInfo.Location = New System.Drawing.Point(0, 260)
        Me.PanelInfo.Name = "PanelInfo"
        Me.PanelInfo.Size = New System.Drawing.Size(418, 172)
        Me.PanelInfo.TabIndex = 37
        '
        'lnkReadme
        '
        Me.lnkReadme.ActiveLinkColor = System.Drawing.Color.Red
        Me.lnkReadme.AutoSize = True
        Me.lnkReadme.BackColor = System.Drawing.Color.Transparent
        Me.lnkReadme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReadme.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkReadme.Location = New System.Drawing.Point(18, 120)
        Me.lnkReadme.Name = "lnkReadme"
        Me.lnkReadme.Size = New System.Drawing.Size(95, 16)
        Me.lnkReadme.TabIndex = 33
        Me.lnkReadme.TabStop = True
        Me.lnkReadme.Text = "Open Readme file"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(18, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(329, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Visit the aClock home page to download the most recent version."
        '
        'authoremail
        '
        Me.authoremail.ActiveLinkColor = System.Drawing.Color.Red
        Me.authoremail.AutoSize = True
        Me.authoremail.BackColor = System.Drawing.Color.Transparent
        Me.authoremail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.authoremail.LinkArea = New System.Windows.Forms.LinkArea(0, 19)
        Me.authoremail.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.authoremail.Location = New System.Drawing.Point(18, 46)
        Me.authoremail.Name = "authoremail"
        Me.authoremail.Size = New System.Drawing.Size(0, 16)
        Me.authoremail.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(18, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(342, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "If you have any questions or comments, please feel free to email to:"
        '
        'supportemail
        '
        Me.supportemail.ActiveLinkColor = System.Drawing.Color.Red
        Me.supportemail.AutoSize = True
        Me.supportemail.BackColor = System.Drawing.Color.Transparent
        Me.supportemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.supportemail.LinkArea = New System.Windows.Forms.LinkArea(0, 25)
        Me.supportemail.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.supportemail.Location = New System.Drawing.Point(18, 46)
        Me.supportemail.Name = "supportemail"
        Me.supportemail.Size = New System.Drawing.Size(146, 16)
        Me.supportemail.TabIndex = 10
        Me.supportemail.TabStop = True
        Me.supportemail.Text = "support@clockworx.example"
        '
        'lblBuilt
        '
        Me.lblBuilt.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lblBuilt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBuilt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuilt.ForeColor = System.Drawing.Color.Black
        Me.lblBuilt.Location = New System.Drawing.Point(0, 156)
        Me.lblBuilt.Name = "lblBuilt"
        Me.lblBuilt.Size = New System.Drawing.Size(418, 16)
        Me.lblBuilt.TabIndex = 18
        Me.lblBuilt.Text = "Build Version"
        Me.lblBuilt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(274, 114)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(122, 20)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&Close"
        '
        'lnkURL
        '
        Me.lnkURL.ActiveLinkColor = System.Drawing.Color.Red
        Me.lnkURL.AutoSize = True
        Me.lnkURL.BackColor = System.Drawing.Color.Transparent
        Me.lnkURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkURL.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkURL.Location = New System.Drawing.Point(18, 88)
        Me.lnkURL.Name = "lnkURL"
        Me.lnkURL.Size = New System.Drawing.Size(89, 16)
        Me.lnkURL.TabIndex = 11
        Me.lnkURL.TabStop = True
        Me.lnkURL.Text = "www.clockworx.example"
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser.ForeColor = System.Drawing.Color.Black
        Me.lblUser.Location = New System.Drawing.Point(0, 0)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(418, 16)
        Me.lblUser.TabIndex = 31
        Me.lblUser.Text = "Current User: "
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(418, 462)
        Me.Controls.Add(Me.PanelInfo)
        Me.Controls.Add(Me.PanelBuy)
        Me.Controls.Add(Me.PanelHeader)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "aClock Pro"
        Me.TopMost = True
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBuy.ResumeLayout(False)
        Me.PanelInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
