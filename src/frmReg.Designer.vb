<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnReg As System.Windows.Forms.Button
    Friend WithEvents txtReg3 As System.Windows.Forms.TextBox
    Friend WithEvents txtReg1 As System.Windows.Forms.TextBox
    Friend WithEvents txtReg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtReg4 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTest As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReg))
        Me.btnReg = New System.Windows.Forms.Button
        Me.txtReg3 = New System.Windows.Forms.TextBox
        Me.txtReg1 = New System.Windows.Forms.TextBox
        Me.txtReg2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtReg4 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTest = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnReg
        '
        Me.btnReg.BackColor = System.Drawing.SystemColors.Control
        Me.btnReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnReg.Location = New System.Drawing.Point(230, 46)
        Me.btnReg.Name = "btnReg"
        Me.btnReg.Size = New System.Drawing.Size(84, 20)
        Me.btnReg.TabIndex = 5
        Me.btnReg.Text = "&OK"
        '
        'txtReg3
        '
        Me.txtReg3.Location = New System.Drawing.Point(136, 46)
        Me.txtReg3.MaxLength = 5
        Me.txtReg3.Name = "txtReg3"
        Me.txtReg3.Size = New System.Drawing.Size(53, 20)
        Me.txtReg3.TabIndex = 3
        Me.txtReg3.Tag = "3"
        Me.txtReg3.Text = ""
        '
        'txtReg1
        '
        Me.txtReg1.Location = New System.Drawing.Point(12, 46)
        Me.txtReg1.MaxLength = 5
        Me.txtReg1.Name = "txtReg1"
        Me.txtReg1.Size = New System.Drawing.Size(53, 20)
        Me.txtReg1.TabIndex = 1
        Me.txtReg1.Tag = "1"
        Me.txtReg1.Text = ""
        '
        'txtReg2
        '
        Me.txtReg2.Location = New System.Drawing.Point(74, 46)
        Me.txtReg2.MaxLength = 5
        Me.txtReg2.Name = "txtReg2"
        Me.txtReg2.Size = New System.Drawing.Size(53, 20)
        Me.txtReg2.TabIndex = 2
        Me.txtReg2.Tag = "2"
        Me.txtReg2.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(64, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(8, 16)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtReg4
        '
        Me.txtReg4.Location = New System.Drawing.Point(198, 46)
        Me.txtReg4.MaxLength = 1
        Me.txtReg4.Name = "txtReg4"
        Me.txtReg4.Size = New System.Drawing.Size(20, 20)
        Me.txtReg4.TabIndex = 4
        Me.txtReg4.Tag = "4"
        Me.txtReg4.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(126, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(8, 16)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(188, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(8, 16)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "-"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTest
        '
        Me.txtTest.Location = New System.Drawing.Point(80, 102)
        Me.txtTest.MaxLength = 19
        Me.txtTest.Name = "txtTest"
        Me.txtTest.Size = New System.Drawing.Size(150, 20)
        Me.txtTest.TabIndex = 31
        Me.txtTest.Text = ""
        Me.txtTest.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(234, 102)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 20)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "Beta Test"
        Me.Button1.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(230, 16)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(84, 20)
        Me.btnClose.TabIndex = 33
        Me.btnClose.Text = "&Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 16)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Enter your registration code"
        '
        'frmReg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(330, 85)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtTest)
        Me.Controls.Add(Me.txtReg2)
        Me.Controls.Add(Me.txtReg1)
        Me.Controls.Add(Me.txtReg3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtReg4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnReg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registration"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
