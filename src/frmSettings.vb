' Lets the user edit clock options: window stacking, click sound, start with Windows, tray
' display, font and alarm sound. It also runs a time-server sync. Load copies the shared settings
' into the controls. Font and tray choices are held in pending fields, and only the Close button
' writes them back, updates the Run key and saves. Cancel, or closing the window any other way,
' just closes, and every close path re-enables the main form's settings button. The sync button
' arms a one-shot timer, which connects to the server address chosen in the server list.
#Region "Imports"
Imports System.IO
Imports Microsoft.Win32
Imports System.ComponentModel
#End Region

Public Class frmSettings

#Region "  Variables  "
    ''' <summary>
    ''' Pending font index, taken from the Tag of the checked font radio button; it is copied into
    ''' SelFont only when the Close button is clicked.
    ''' </summary>
    Private tempFont As Byte
    ''' <summary>
    ''' Pending tray choice: True when the system-tray radio is checked. It is committed only by the
    ''' Close button.
    ''' </summary>
    Private tempShowInTray As Boolean
    ''' <summary>
    ''' Address used by the sync timer, set each time the server list selection changes.
    ''' </summary>
    Private ServerIP As String
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "  Subs and Functions  "

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Raising bSkip stops cboAlarm_SelectedIndexChanged from playing a preview while the alarm
        ' text is set below.
        bSkip = True

        Dim dirWav As New DirectoryInfo(AppPath & "\wav")
        Dim listwav As FileInfo() = dirWav.GetFiles("*.wav")
        Dim wavfile As FileInfo

        For Each wavfile In listwav
            ' Strips the four-character ".wav" extension, so "bell.wav" is listed as "bell";
            ' Close_Click and the preview add it back.
            cboAlarm.Items.Add(wavfile.Name.Substring(0, wavfile.Name.Length - 4))
        Next

        ckbKeepTop.Checked = bKeepTop
        ckbClickSound.Checked = bClickSound
        ckbStartup.Checked = bStartup
        ' This fires cboServer_SelectedIndexChanged, which fills ServerIP. Without it ServerIP is
        ' empty until the user picks a server.
        cboServer.SelectedIndex = 0

        tempFont = SelFont
        If bShowInTray = True Then
            radioSystem.Checked = True
        Else
            radioBoth.Checked = True
        End If
        tempShowInTray = bShowInTray

        Select Case SelFont
            Case 0
                radioFont0.Checked = True
            Case 1
                radioFont1.Checked = True
            Case 2
                radioFont2.Checked = True
            Case 3
                radioFont3.Checked = True
            Case 4
                radioFont4.Checked = True
        End Select

        If SelWavFile = NoSound Then
            cboAlarm.Text = NoSound
        Else
            ' The stored value keeps its extension, so "bell.wav" becomes "bell" to match the list
            ' entries.
            cboAlarm.Text = SelWavFile.Substring(0, SelWavFile.Length - 4)
        End If

        bSkip = False
        TopMost = bKeepTop

    End Sub

    ''' <summary>
    ''' Commits every pending and checkbox value to the shared settings. It then applies the font,
    ''' writes the Run key and saves before closing.
    ''' </summary>
    Private Sub Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click

        bClickSound = ckbClickSound.Checked
        bKeepTop = ckbKeepTop.Checked

        fMainShadow.TopMost = bKeepTop
        bShowInTray = tempShowInTray

        If cboAlarm.SelectedIndex = 0 Then
            SelWavFile = NoSound
        Else
            SelWavFile = cboAlarm.Text & ".wav"
        End If

        SelFont = tempFont
        ' SelFont is assigned first, so that SelectFont and SaveSettings both see the new index.
        SelectFont(SelFont)

        bStartup = ckbStartup.Checked

        Dim registry As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        If bStartup Then
            ' The path is wrapped in quotes so that a folder with spaces still parses, and " -m"
            ' is passed as a command-line argument.
            registry.SetValue("aClockPro", """" & AppPath & "\aclockpro.exe" & """" & " -m")
        Else
            ' Disabling startup leaves the Run value in place with an empty string rather than
            ' removing it.
            registry.SetValue("aClockPro", "")
        End If

        registry.Close()
        registry = Nothing
        Microsoft.Win32.Registry.CurrentUser.Close()

        ' Saving happens after all shared values are updated; saving earlier would persist the old
        ' settings.
        SaveSettings()
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for both Close and Cancel, since each ends with Me.Close, so the main form's settings
    ''' button is always restored.
    ''' </summary>
    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        fMain.picBtnSettings.Enabled = True
        fMain.picBtnRedraw(fMain.picBtnSettings, Nothing)
    End Sub

    Private Sub btnAlarmTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlarmTest.Click
        If cboAlarm.Text = NoSound Then Exit Sub
        SOUNDS.Alarm(cboAlarm.Text & ".wav")
    End Sub

    Private Sub radio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioFont4.CheckedChanged, radioFont3.CheckedChanged, radioFont2.CheckedChanged, radioFont1.CheckedChanged, radioFont0.CheckedChanged
        Dim selectedValue As Byte

        ' Each font button carries its index in Tag. Checking a new one also unchecks the old one:
        ' the old one is skipped because its Tag equals tempFont, and only a button whose Checked
        ' is True updates tempFont.
        With CType(sender, System.Windows.Forms.RadioButton)
            selectedValue = CByte(.Tag)
            If selectedValue = tempFont Then
                Exit Sub
            End If

            If .Checked Then
                tempFont = selectedValue
            End If
        End With

    End Sub

    Private Sub cboAlarm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAlarm.SelectedIndexChanged
        ' Previews the chosen sound, except while Load is filling the controls or when the
        ' no-sound entry is chosen.
        If Not bSkip Then
            If cboAlarm.Text = NoSound Then Exit Sub
            SOUNDS.Alarm(cboAlarm.Text & ".wav")
        End If
    End Sub

    Private Sub radioSystem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioSystem.CheckedChanged, radioBoth.CheckedChanged
        tempShowInTray = radioSystem.Checked
    End Sub

    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick
        ' Turning the timer off at once makes it fire only once per click.
        TimerSync.Enabled = False
        SYNC.Connect(ServerIP, txtStatus)
    End Sub

    Private Sub btnSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSync.Click
        txtStatus.Clear()
        txtStatus.Text = "Connecting to the server..." & vbCrLf
        ' The connect runs on the next tick rather than in the click handler, so the "Connecting"
        ' text can paint first.
        TimerSync.Enabled = True
    End Sub


    Private Sub cboServer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboServer.SelectedIndexChanged
        ' Indexes 0 to 11 each map to a fixed address; any other index keeps the previous
        ' ServerIP.
        Select Case cboServer.SelectedIndex
            Case 0
                ServerIP = ("192.43.244.18")
            Case 1
                ServerIP = ("128.138.140.44")
            Case 2
                ServerIP = ("132.163.4.101")
            Case 3
                ServerIP = ("132.163.4.102")
            Case 4
                ServerIP = ("132.163.4.103")
            Case 5
                ServerIP = ("131.107.1.10")
            Case 6
                ServerIP = ("66.243.43.21") 'nist1.datum.com
            Case 7
                ServerIP = ("216.200.93.8") 'nist1-dc.glassey.com
            Case 8
                ServerIP = ("208.184.49.9") 'nist1-ny.glassey.com
            Case 9
                ServerIP = ("207.126.98.204") 'nist1-sj.glassey.com
            Case 10
                ServerIP = ("207.200.81.113") 'nist1.aol-ca.truetime.com
            Case 11
                ServerIP = ("64.236.96.53") 'nist1.aol-va.truetime.com
        End Select
        ' A "TimeServer" value under the settings key points the sync at a server of the user's choosing.
        ServerIP = CStr(Registry.CurrentUser.OpenSubKey("Software\TelneNix\aClockPro").GetValue("TimeServer", ServerIP))

    End Sub

    Private Sub lnkNote_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNote.LinkClicked
        Dim msg As String
        msg = "If the connection with the server cannot be established, it is probably that your personal or network firewall prevents clock synchronization. Most corporate and organizational firewalls will block time synchronization, as do some personal firewalls. It is necessary to change the firewall settings to permit the data transmission for clock synchronization.    "
        MessageBox.Show(msg, "Info about firewall", MessageBoxButtons.OK)
    End Sub
#End Region

End Class
