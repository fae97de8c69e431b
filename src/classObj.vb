Imports System.IO, System.Net.Sockets, System.Text
Imports Microsoft.Win32

''' <summary>
''' Plays short sounds through the Windows multimedia API; flag 1 asks for asynchronous playback, so
''' each call returns without waiting for the sound to finish.
''' </summary>
Public Class SoundClass
    Declare Function sndPlaySound Lib "winmm.dll" _
 Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer

    '选择列表或CheckBox播放音乐
    Public Sub Click()
        ' The click sound plays only when the global bClickSound setting is on, and it is read
        ' from the data25 folder under AppPath.
        If bClickSound Then
            sndPlaySound(AppPath & "\data25\select.wav", 1)
        End If
    End Sub

    '发出警报
    Public Sub Alarm(ByVal Wav As String)
        ' NoSound is the value meaning "no alarm sound", so nothing is played; any other value is
        ' taken as a file name in the wav folder.
        If Wav = NoSound Then Exit Sub
        sndPlaySound(AppPath & "\wav\" & Wav, 1)
    End Sub

End Class

'移动窗体

Public Class MoveFormClass
    ''' <summary>
    ''' Cursor position inside the form at the moment the left button was pressed; Move measures
    ''' every later position against it.
    ''' </summary>
    Private startX As Integer
    Private startY As Integer
    ''' <summary>
    ''' Set by Down and cleared by UP, so a drag happens only between a left press and the release.
    ''' </summary>
    Private MouseStart As Boolean

    '鼠标移动
    Public Sub Move(ByVal f As Form, ByVal e As MouseEventArgs)
        If MouseStart AndAlso e.Button = MouseButtons.Left Then
            ' The offset stays relative to the grab point because the form moves along with the
            ' cursor. For example, grabbing at (10,10) and moving to (14,12) shifts the form by
            ' (4,2).
            Dim changeX As Short = e.X - startX
            Dim changeY As Short = e.Y - startY
            f.Location = New Point(f.Location.X + changeX, f.Location.Y + changeY)
            If f Is fMain Then
                ' The main form's shadow is kept 50 pixels right of and below it during every drag
                ' step.
                fMainShadow.Location = New Point(fMain.Location.X + 50, fMain.Location.Y + 50)
            End If
        End If
    End Sub


    '鼠标放开
    Public Sub UP(ByVal f As Form)
        MouseStart = False
        f.Cursor = Cursors.Default
    End Sub

    '鼠标按下
    Public Sub Down(ByVal f As Form, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            f.Cursor = Cursors.SizeAll
            MouseStart = True
            startX = e.X
            startY = e.Y
        End If
    End Sub
End Class

'注册码
Public Class RegClass
    Public CreationTime As DateTime, Code As String, Pass As Boolean
    '检查注册码
    Public Function CheckCode(ByVal TempCode As String) As Boolean
        ' A code passes only if every rule holds, and the first failing rule jumps to Err, which
        ' shows the message and clears Pass. It is trimmed and upper-cased first, so it must be
        ' exactly 16 characters with no O, I, L, 0 or 1.
        Dim C(15) As String, i As Byte
        TempCode = TempCode.ToUpper.Trim
        If Not TempCode.Length = 16 Then GoTo Err
        For i = 0 To 15
            C(i) = TempCode.Substring(i, 1)
            If C(i) = "O" OrElse C(i) = "I" OrElse C(i) = "L" OrElse C(i) = "0" OrElse C(i) = "1" Then GoTo Err
        Next
        If Not (C(15) = "H" OrElse C(15) = "F" OrElse C(15) = "C" OrElse C(15) = "D" OrElse C(15) = "S") Then GoTo Err
        ' Characters 7 and 15 are the same type letter, and that letter selects which letter set
        ' characters 2 and 12 must come from.
        If Not C(15) = C(7) Then GoTo Err
        Select Case C(15)
            Case "H", "F"
                If Not CheckString(C(2), 1) OrElse Not CheckString(C(12), 1) Then GoTo Err
            Case "C", "D"
                If Not CheckString(C(2), 2) OrElse Not CheckString(C(12), 2) Then GoTo Err
            Case "S"
                If Not CheckString(C(2), 3) OrElse Not CheckString(C(12), 3) Then GoTo Err
        End Select
        If Not IsNumeric(C(1)) OrElse Not IsNumeric(C(3)) OrElse Not IsNumeric(C(6)) OrElse Not IsNumeric(C(8)) OrElse Not IsNumeric(C(11)) OrElse Not IsNumeric(C(13)) Then GoTo Err
        ' Each five-character block (0–4, 5–9, 10–14) carries two check digits. The digit at the
        ' block's second place is checked against its first and fifth characters. The digit at its
        ' fourth place is checked against its third and fifth characters.
        If Not CheckNum(C(1), C(0), C(4), 2) OrElse Not CheckNum(C(3), C(2), C(4), 3) Then GoTo Err
        If Not CheckNum(C(6), C(5), C(9), 2) OrElse Not CheckNum(C(8), C(7), C(9), 3) Then GoTo Err
        If Not CheckNum(C(11), C(10), C(14), 2) OrElse Not CheckNum(C(13), C(12), C(14), 3) Then GoTo Err
        Pass = True
        Return True
Err:    MessageBox.Show("The registration code is invalid, please enter again." & Chr(32) & Chr(32) & Chr(32) & Chr(32), "Wrong Registration Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Pass = False
        Return False
    End Function
    '第2、12位'大写字母检测
    Private Function CheckString(ByVal Str As String, ByVal index As Byte) As Boolean
        Select Case index
            Case 1
                ' Any index other than 1, 2 or 3 falls through and is accepted.
                If Not Str = "J" AndAlso Not Str = "U" AndAlso Not Str = "M" AndAlso Not Str = "P" AndAlso Not Str = "S" Then GoTo Err
            Case 2
                ' The letters accepted here are P, E, A and C.
                If Not Str = "P" AndAlso Not Str = "E" AndAlso Not Str = "A" AndAlso Not Str = "C" AndAlso Not Str = "E" Then GoTo Err
            Case 3
                If Not Str = "Z" AndAlso Not Str = "E" AndAlso Not Str = "B" AndAlso Not Str = "R" AndAlso Not Str = "A" Then GoTo Err
        End Select
        Return True
Err:    Return False
    End Function
    '检查数值是否对称
    Private Function CheckNum(ByVal str As String, ByVal n1 As String, ByVal n2 As String, ByVal index As Byte) As Boolean
        Dim value As String
        ' The check digit is taken from the decimal product of the two character codes at the
        ' given position. For example, "A" and "B" give 65*66 = 4290, so position 2 gives "9" and
        ' position 3 gives "0".
        value = (Asc(n1) * Asc(n2)).ToString.Substring(index, 1)
        ' Digits 0 and 1 are not allowed in a code, so a derived 0 or 1 must appear as 9 instead.
        ' In the example above, position 3 therefore expects "9".
        If value = "0" Or value = "1" Then
            If Not str = "9" Then GoTo Err
        Else
            If Not str = value Then GoTo Err
        End If
        Return True
Err:    Return False
    End Function
    '写入注册表
    Public Shared Sub WriteIntoRegistry(ByVal TempCode As String)
        Dim setting As RegistryKey
        ' The subkey is opened writable. It is not created here, so it must already exist under
        ' the current user.
        setting = Registry.CurrentUser.OpenSubKey("Software\TelneNix\RegCode", True)
        setting.SetValue("aClockPro15", TempCode)
        Registry.CurrentUser.Close()
    End Sub
    '显示试用天数
    Public Sub ShowTrialDays(ByVal lnk As LinkLabel)
        Dim str As String
        ' Days left are 21 minus the whole days since CreationTime, always shown with at least two
        ' digits. They replace the two characters at position 15 of the label, so the label text
        ' needs at least 17 characters.
        str = (21 - DateDiff(DateInterval.Day, CreationTime, Now)).ToString("0#")
        lnk.Text = lnk.Text.Remove(15, 2)
        lnk.Text = lnk.Text.Insert(15, str)
    End Sub
    '检查试用天数
    Public Sub CheckTrialDays()
        Dim i As Integer
        i = DateDiff(DateInterval.Day, CreationTime, Now)
        ' The program ends both when the trial has run out and when the clock reads earlier than
        ' the start date. This stops the check being reset by moving the date back.
        If i >= 21 Then
            MessageBox.Show("21-day trial period is over. Please buy to continue using aClock Pro." & Chr(32) & Chr(32) & Chr(32) & Chr(32), "21-day Trial Check", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            fMain.ShowAbout("")
            AppEnd()
        ElseIf i < 0 Then
            MessageBox.Show("21-day trial period is over" & vbCrLf & "The computer's date is earlier than the start date of the trial period." & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & vbCrLf & "Please reset the computer's date.", "21-day Trial Check", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            fMain.ShowAbout("")
            AppEnd()
        End If
    End Sub
    '导入创建时间
    Public Sub ImportCreationTime()
        Dim decoded As String, data() As Object, str As String, sTime As DateTime = File.GetCreationTime(AppPath & "\aclockpro.exe")
        Dim Obj As Object = "Software\CommonATRShare", ATR As DateTime, str2 As String, A As Short, B As Short
        ' On the first run the executable's creation time is stored in encoded form; later runs
        ' decode the stored copy instead. Either way only the date part is kept.
        Registry.LocalMachine.CreateSubKey(Obj)
        str2 = Registry.LocalMachine.OpenSubKey(Obj).GetValue("ATR100", "no data")
        If str2 = "no data" Then
            str = xEncrypt(sTime.ToString)
            Registry.LocalMachine.OpenSubKey(Obj, True).SetValue("ATR100", str)
            CreationTime = DateSerial(sTime.Year, sTime.Month, sTime.Day)
        Else
            ' The stored value is space-separated numbers: the encoded character codes, then A Xor
            ' B, then B+101. For example, A=300 and B=5 end in "297 106". B is 106-101=5, and A is
            ' 297 Xor 5=300.
            data = str2.Split(" "c)
            B = CShort(data(data.Length - 1)) - 101
            A = CShort(data(data.Length - 2)) Xor B
            For i As Byte = 0 To data.Length - 3
                decoded &= Chr(CShort(data(i)) Xor A)
            Next
            ' A value that no longer decodes to a date stops the program after the message.
            If IsDate(decoded) Then
                ATR = CDate(decoded)
                CreationTime = DateSerial(ATR.Year, ATR.Month, ATR.Day)
            Else
                MessageBox.Show("aClock.Pro registry data error, please contact the author." & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & vbCrLf & "email: support@clockmaker.example", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AppEnd()
            End If
        End If
        Registry.LocalMachine.Close()
    End Sub
    '加密日期类型字符串
    Public Function xEncrypt(ByVal str As String) As String
        ' Random.Next excludes its upper bound, so A is 270–309 and B is 1–8. A new key pair is
        ' chosen on each call.
        Dim rnd As New Random(), data As String, i As Byte, A As Short = rnd.Next(270, 310), B As Short = rnd.Next(1, 9)
        For i = 0 To str.Length - 1
            data &= (Asc(str.Substring(i, 1)) Xor A) & Chr(32)
        Next
        data &= (A Xor B) & Chr(32) & (B + 101)
        Return data
    End Function
End Class

Public Class classSync
    Public Sub Connect(ByVal IP As String, ByVal txt As TextBox)
        Dim response As String, nRecv As Integer, ByteRecv() As Byte, stm As NetworkStream
        Dim tcp As New TcpClient
        Try
            ' Port 13 is the daytime service, which answers a connection with one line of text and
            ' needs no request.
            tcp.Connect(IP, 13)
            stm = tcp.GetStream
        Catch Ex As SocketException
            tcp.Close()
            ShowErr(txt)
            MessageBox.Show("Unable to connect to the server. it may be for one of the following reasons:" & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & vbCrLf & "You are not connected to the Internet." & vbCrLf & "Your personal or network firewall prevents clock synchronization." & vbCrLf & "The Internet time server is too busy or not available for some reason.", "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch Ex As Exception
            tcp.Close()
            ShowErr(txt)
            MessageBox.Show(Ex.Message & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        nRecv = tcp.ReceiveBufferSize
        ReDim ByteRecv(nRecv)
        Dim nRead As Integer
        Try
            ' A single read takes whatever has arrived. A read failure counts as an empty reply,
            ' which then fails the status check below.
            nRead = stm.Read(ByteRecv, 0, nRecv)
        Catch Ex As IOException
            nRead = 0
        End Try
        response = Encoding.ASCII.GetString(ByteRecv, 0, nRead)
        Dim NTPCode As String = ""
        ' Character 29 of the trimmed reply is read as a status flag, and only "0" is accepted. A
        ' reply too short to hold that character is treated as an error.
        If response.Trim.Length > 29 Then
            NTPCode = response.Trim.Substring(29, 1)
        End If
        If Not NTPCode = "0" Then
            txt.Text &= "Error occured when receiving data. Please try the other servers."
        Else
            ' SyncTime returns Nothing when the reply cannot be read, after showing the failure.
            Dim SyncedTime As String = SyncTime(response.Trim, txt)
            If SyncedTime IsNot Nothing Then txt.Text &= "OK" & vbCrLf & "The time has been successfully synchronized." & vbCrLf & SyncedTime
        End If
        tcp.Close()
        ' On a successful connection the client and stream are closed here, after the reply has
        ' been handled.
        stm.Close()
    End Sub

    '同步时间
    Private Function SyncTime(ByVal str As String, ByVal txt As TextBox) As String
        Dim Time As String, STime() As String, SDate() As String, FullDate As Date

        If str = "" Then GoTo Err
        ' Any failure in parsing or setting the clock jumps to Err, as does an empty reply.
        On Error GoTo Err

        ' The reply must hold the date as YY-MM-DD at offset 6 and the time as HH:MM:SS at offset
        ' 15.
        Time = str.Substring(6, 8)
        SDate = Time.Split("-"c)
        FullDate = DateSerial(SDate(0), SDate(1), SDate(2))
        Time = str.Substring(15, 8)
        STime = Time.Split(":"c)
        FullDate = FullDate.AddHours(STime(0))
        FullDate = FullDate.AddMinutes(STime(1))
        FullDate = FullDate.AddSeconds(STime(2))
        ' FullDate has no time zone set, so ToLocalTime treats it as UTC and converts it to local
        ' time. Assigning Today and TimeOfDay sets the system clock.
        Today = FullDate.ToLocalTime
        TimeOfDay = FullDate.ToLocalTime
        Beep()

        Return Now

' The error path has no Return, so the function gives back Nothing, which Connect checks before
' reporting success.
Err:    ShowErr(txt)
        MessageBox.Show("Error occured while receiving data. Please synchronize again." & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function

    Private Sub ShowErr(ByVal tt As TextBox)
        ' The whole box is replaced by the failure text. Connect's success and error messages are
        ' appended instead.
        tt.Clear()
        tt.Text = "Connection Failure"
    End Sub
End Class
