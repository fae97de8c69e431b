Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Stand-in daytime server (RFC 867) for loopback, for the settings dialog's time sync: it answers
''' each connection with the current UTC time in the NIST line format that classSync reads and
''' closes. Port 13 by default (root only); give another port as the first argument.
''' </summary>
Module Daytime
    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 13))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim bytes() As Byte = Encoding.ASCII.GetBytes(NistLine(Date.UtcNow))
                client.GetStream().Write(bytes, 0, bytes.Length)
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' "JJJJJ YR-MO-DA HH:MM:SS TT L H msADV UTC(NIST) OTM": modified Julian day, date, time,
    ''' daylight code, leap second, health (0 = healthy) and the advance in milliseconds.
    ''' </summary>
    Function NistLine(ByVal t As Date) As String
        Dim mjd As Integer = CInt(Math.Floor((t - New Date(1858, 11, 17)).TotalDays))
        Return vbLf & mjd & t.ToString(" yy-MM-dd HH:mm:ss") & " 00 0 0 50.0 UTC(NIST) *" & vbLf
    End Function
End Module
