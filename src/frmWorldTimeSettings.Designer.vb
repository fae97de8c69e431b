Partial Class frmWorldTimeSettings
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

    Friend WithEvents cboClock As System.Windows.Forms.ComboBox
    Friend WithEvents lstCountry As System.Windows.Forms.ListBox
    Friend WithEvents lstCity As System.Windows.Forms.ListBox
    Friend WithEvents ckbDST As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboClock = New System.Windows.Forms.ComboBox
        Me.lstCountry = New System.Windows.Forms.ListBox
        Me.lstCity = New System.Windows.Forms.ListBox
        Me.ckbDST = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cboClock
        '
        Me.cboClock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClock.Items.AddRange(New Object() {"Clock 1", "Clock 2", "Clock 3", "Clock 4"})
        Me.cboClock.Location = New System.Drawing.Point(12, 10)
        Me.cboClock.Name = "cboClock"
        Me.cboClock.Size = New System.Drawing.Size(120, 21)
        Me.cboClock.TabIndex = 0
        '
        'lstCountry
        '
        Me.lstCountry.Location = New System.Drawing.Point(12, 40)
        Me.lstCountry.Name = "lstCountry"
        Me.lstCountry.Size = New System.Drawing.Size(140, 160)
        Me.lstCountry.TabIndex = 1
        '
        'lstCity
        '
        Me.lstCity.Location = New System.Drawing.Point(162, 40)
        Me.lstCity.Name = "lstCity"
        Me.lstCity.Size = New System.Drawing.Size(180, 160)
        Me.lstCity.TabIndex = 2
        '
        'ckbDST
        '
        Me.ckbDST.Location = New System.Drawing.Point(12, 210)
        Me.ckbDST.Name = "ckbDST"
        Me.ckbDST.Size = New System.Drawing.Size(200, 16)
        Me.ckbDST.TabIndex = 3
        Me.ckbDST.Text = "Adjust for daylight saving time"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(138, 236)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(98, 20)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(246, 236)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 20)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'frmWorldTimeSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(354, 266)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ckbDST)
        Me.Controls.Add(Me.lstCity)
        Me.Controls.Add(Me.lstCountry)
        Me.Controls.Add(Me.cboClock)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmWorldTimeSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Location"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
