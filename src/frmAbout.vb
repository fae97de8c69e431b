''' <summary>
''' About dialog that shows the build version and current user, then either a registered state or a
''' trial countdown, and sizes itself to hide or show the purchase panel. Every link and purchase
''' button goes through OpenLink, which picks how to launch a target by platform, while the
''' registration button opens frmReg as a modal dialog.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub frmAbout_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles MyBase.Load
        lblBuilt.Text = "Build Version: " + Application.ProductVersion

        Dim UserName As String = Environment.UserName.ToUpper
        If UserName = "" Then
            UserName = "Net User"
        End If
        ' An empty user name falls back to "Net User". The name is appended, so the label's
        ' designer text serves as its prefix.
        lblUser.Text += UserName

        If REG.Pass = True Then
            'aClock Pro registered user
            lblUser.BackColor = Color.FromArgb(192, 192, 255)
            lblVersion.Text = "Registered Version. Thank You!"
            ' With the purchase panel hidden, the client height shrinks to the header and info
            ' panels only, so no blank strip remains.
            PanelBuy.Visible = False
            Me.ClientSize = New Size(Me.ClientSize.Width, _
                PanelHeader.Height + PanelInfo.Height)
        Else
            'aClock Pro trial version
            If DateDiff(DateInterval.Day, REG.CreationTime, Now) < 21 Then
                ' A creation time in the future gives a negative day count that still passes the
                ' under-21 test, so this guard skips the suffix in that case.
                If REG.CreationTime < Now() Then
                    ' For example, created 5 days ago gives 21 - 5 = 16 and ", 16 Days Left",
                    ' while 20 days ago gives 1 and "Last Day".
                    Dim nDays As Short = 21 - DateDiff(DateInterval.Day, REG.CreationTime, Now)
                    lblVersion.Text &= ", " & IIf(nDays = 1, "Last Day", _
                        CStr(nDays) + " Days Left")
                End If
            End If
            ' The trial height also includes the purchase panel.
            Me.ClientSize = New Size(Me.ClientSize.Width, _
                PanelHeader.Height + PanelInfo.Height + PanelBuy.Height)
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub supportemail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles supportemail.LinkClicked
        ' The subject carries the build version with its spaces left as they are, and OpenLink
        ' quotes the whole target on Unix.
        OpenLink _
            ("mailto:support@clockworx.example?subject=About aClock.Pro - " _
             + "Build Version " + Application.ProductVersion.ToString())
    End Sub

    Private Sub lnkURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkURL.LinkClicked
        OpenLink("http://www.clockworx.example")
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        OpenLink("http://www.clockworx.example/purchase.htm")
    End Sub

    Private Sub btnEnterReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterReg.Click
        Dim dlgReg As New frmReg
        ' Load does not run again after this dialog closes, so the labels keep the state shown
        ' when the form opened.
        dlgReg.ShowDialog()
    End Sub

    Private Sub LinkReadMe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReadme.LinkClicked
        OpenLink(AppPath & "/html/index.htm")
    End Sub

    ' Mono 6.6 and later on Linux no longer hand a URL or document to xdg-open (mono/mono#19836).
    Private Sub OpenLink(ByVal Target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The quotes make xdg-open receive the target as one argument even when it contains
            ' spaces.
            System.Diagnostics.Process.Start("xdg-open", """" & Target & """")
        Else
            System.Diagnostics.Process.Start(Target)
        End If
    End Sub
End Class
