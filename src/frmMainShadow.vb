Option Strict On

Public Class frmMainShadow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmMainShadow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shrink to one pixel and sit 50 pixels right of and below fMain.
        Size = New Size(1, 1)
        Location = New Point(fMain.Location.X + 50, fMain.Location.Y + 50)
        Me.TopMost = bKeepTop
    End Sub

    ' Set by the minimize picture in tray mode.
    Public bHideWhenMinimized As Boolean

    Private Sub frmMainShadow_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Hidden only once minimized, so the windows it owns have gone with it.
        If bHideWhenMinimized AndAlso WindowState = FormWindowState.Minimized Then
            bHideWhenMinimized = False
            Hide()
        End If
    End Sub
End Class
