''' <summary>
''' Shows an analog clock face: each call to TimerAnalog redraws the background into a 200x200
''' buffer, rotates and draws the minute, hour and second hands and a center cap about its middle,
''' and shows the result in picAnalog. On load the form takes the background image's size and is
''' placed just above fMain. Mouse events are passed to MOVEFORM so the form can be dragged. Closing
''' clears bfrmAnalogClock and reloads fMain.picTxtAnalog's image from the path in the first element
''' of its Tag.
''' </summary>
Public Class frmAnalogClock
    Dim dPath As String = AppPath & "/data25/"
    Dim gHour As Bitmap = New Bitmap(dPath & "clockanaloghrs.jpg")
    Dim gMin As Bitmap = New Bitmap(dPath & "clockanalogmin.jpg")
    Dim gSec As Bitmap = New Bitmap(dPath & "clockanalogsec.jpg")
    Dim gCenter As Bitmap = New Bitmap(dPath & "clockanalogcenter.jpg")
    ''' <summary>
    ''' Reused drawing buffer; 200x200 matches the 100,100 center used for every hand.
    ''' </summary>
    Dim TempImg As Bitmap = New Bitmap(200, 200)
    Dim g As Graphics = Graphics.FromImage(TempImg)

    Private Sub frmAnalogClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If OSMajorVersion < 5 Then
            Dim p As String = dPath & "bg98AnalogClock.jpg"
            FileExists(p)
            Me.picAnalog.BackgroundImage.Dispose()
            Me.picAnalog.BackgroundImage = Image.FromFile(p)
        End If
        Me.Size = New Size(Me.picAnalog.BackgroundImage.Width, Me.picAnalog.BackgroundImage.Height)
        SetLocation()
        Me.TopMost = bKeepTop
    End Sub

    Public Sub SetLocation()
        Dim xX As Integer = fMain.Location.X
        ' The form's bottom edge overlaps fMain's top by 20 pixels; each coordinate is clamped to
        ' 0.
        Dim yY As Integer = fMain.Location.Y - Me.Height + 20
        If xX < 0 Then xX = 0
        If yY < 0 Then yY = 0
        Me.Location = New Point(xX, yY)
    End Sub

    Public Sub TimerAnalog()
        ' Repainting the background first erases the previous hands.
        g.DrawImage(Me.picAnalog.BackgroundImage, 0, 0, 200, 200)

        'Set the center of the origin of the clock
        g.TranslateTransform(100, 100)
        ' Zero degrees points right, so -90 means 12 o'clock; at 15 minutes, -90+90=0 points to 3.
        g.RotateTransform(-90 + Now.Minute * 6)
        g.DrawImage(Me.gMin, 0, -4)
        ' Without the reset, the next TranslateTransform would add to this one.
        g.ResetTransform()

        g.TranslateTransform(100, 100)
        ' 30 degrees per hour plus 0.5 per minute; at 3:30, -90+90+15 puts the hand halfway to 4.
        g.RotateTransform(-90 + (Now.Hour * 30) + (Now.Minute * 0.5))
        g.DrawImage(Me.gHour, 0, -4)
        g.ResetTransform()

        g.TranslateTransform(100, 100)
        g.RotateTransform(-90 + Now.Second * 6)
        ' Starting at x -10 leaves a short tail behind the center.
        g.DrawImage(Me.gSec, -10, -4)
        g.ResetTransform()

        g.TranslateTransform(100, 100)
        g.DrawImage(gCenter, -1, -1)
        g.ResetTransform()

        picAnalog.Image = TempImg
    End Sub

    Private Sub me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        MOVEFORM.Move(Me, e)
    End Sub
    Private Sub me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        MOVEFORM.UP(Me)
    End Sub
    Private Sub me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        MOVEFORM.Down(Me, e)
    End Sub

    Public Sub frmAnalogClock_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        bfrmAnalogClock = False
        Destroy(fMain.picTxtAnalog)
        fMain.picTxtAnalog.Image = Image.FromFile(CStr(fMain.picTxtAnalog.Tag(0)))
        fMain.Activate()
    End Sub

    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        fMain.DisableAltF4(sender, e)
    End Sub
End Class
