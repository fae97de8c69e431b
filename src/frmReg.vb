''' <summary>
''' Collects a registration code typed into four boxes and moves focus to the next box once one
''' holds five characters. On register, the four parts are joined without separators, checked with
''' REG.CheckCode, passed to RegClass.WriteIntoRegistry, and AppEnd is called after the restart
''' notice.
''' </summary>
Public Class frmReg    

    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReg1.TextChanged, txtReg2.TextChanged, txtReg3.TextChanged
        Dim o As TextBox = CType(sender, TextBox)
        If o.Text.Length = 5 Then
            ' Boxes are told apart by their Tag; the fourth box has no case, so focus stays there.
            Select Case o.Tag
                Case "1"
                    txtReg2.Focus()
                Case "2"
                    txtReg3.Focus()
                Case "3"
                    txtReg4.Focus()
            End Select
        End If

    End Sub

    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click
        Dim code As Object = txtReg1.Text & txtReg2.Text & txtReg3.Text & txtReg4.Text
        If REG.CheckCode(code) Then
            RegClass.WriteIntoRegistry(code)
            MessageBox.Show("Thank you. Registration complete! You need to restart aClock Pro    ", "Registration Complete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AppEnd()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Expects four dash-separated groups, so "AAAAA-BBBBB-CCCCC-DDDDD" becomes
        ' "AAAAABBBBBCCCCCDDDDD", the same form btnReg_Click checks; groups past the fourth are
        ' ignored.
        Dim tArr() As String = txtTest.Text.Split("-")
        Dim tText As Object = tArr(0) & tArr(1) & tArr(2) & tArr(3)
        If REG.CheckCode(tText) Then
            MessageBox.Show("Registration Code OK    ", "Beta Test", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
