' Shows every alarm slot, from index 0 to Alarm.Max, as one row of a list view, and lets the user
' edit, switch on or off, clear, reorder and add or remove slots. The load handler builds the
' rows, then SetLocation fills each one through ShowFieldTime, ShowFieldText and ShowFieldImage,
' which read the shared Alarm arrays. qIndex records the selection, and the action handlers branch
' on it. The shared bSkip flag is raised around changes made by code to the text box, the
' selection and the slot-count combo. This keeps their change handlers from writing back into
' Alarm or resetting the selection.
Option Explicit On
Partial Public Class frmAlarm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' -2 means no row has been selected yet, so the clear and on/off handlers do nothing. -1 means
    ''' several rows are selected, and handlers then act on view.SelectedIndices. Otherwise it is
    ''' the single selected slot.
    ''' </summary>
    Public qIndex As Short = -2  'selection of active alarm
    ''' <summary>
    ''' Starting widths of the first two columns, kept so they can be narrowed by 10 when a scroll
    ''' bar is needed and restored when it is not.
    ''' </summary>
    Private ViewColWidth(1) As Short

    Private Sub frmAlarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = Me.PanelMain.Height
        Dim i As Byte

        ' Each slot gets one row, with alternating white and light grey backgrounds. The fourth
        ' subitem is the slot number padded to two digits, e.g. index 4 shows "05".
        For i = 0 To Alarm.Max
            Me.view.Items.Add("")
            Me.view.Items(i).BackColor = CType(IIf((i Mod 2 = 0), Color.White, iColor.LiteGray), Color)
            Me.view.Items(i).SubItems.Add("")
            Me.view.Items(i).SubItems.Add("")
            Me.view.Items(i).SubItems.Add((i + 1).ToString("0#"))
        Next
        ViewColWidth(0) = CType(Me.view.Columns(0).Width, Short)
        ViewColWidth(1) = CType(Me.view.Columns(1).Width, Short)
        ' With more than ten slots the list scrolls, so the first two columns give up 10 pixels
        ' each for the scroll bar.
        If Alarm.Max > 9 Then
            Me.view.Columns(0).Width -= 10
            Me.view.Columns(1).Width -= 10
            Me.view.Scrollable = True
        End If
        ' Tells SetLocation that the rows now exist and can be filled.
        bIniViewList = True

        Me.SetLocation()
        Me.TopMost = bKeepTop

        If REG.Pass Then
            lnkBuy.Text = ""
        End If

        ' Without bSkip, setting the text would run CboMaxAlarm_SelectedIndexChanged as if the
        ' user had picked it. The count shown is Max + 1, e.g. Max 9 shows "10".
        bSkip = True
        Me.cboMaxAlarm.Text = CType(Alarm.Max + 1, String)
        bSkip = False

        ' Restores the saved view mode; this raises cboView_SelectedIndexChanged.
        Me.cboView.SelectedIndex = SelListView
    End Sub

    ''' <summary>
    ''' Places the form 10 pixels inside fMain's right edge and 20 below its top, clamped to the
    ''' primary screen. E.g. main at X 900, width 300, this form 400 wide, screen 1280: X = 1190,
    ''' and 1190 + 400 &gt; 1280 gives X = 880. Once the rows exist it also refreshes all of them.
    ''' </summary>
    Sub SetLocation()
        Dim X As Integer = fMain.Location.X + fMain.Width - 10
        Dim Y As Integer = fMain.Location.Y + 20
        If X + Me.Width > Screen.PrimaryScreen.Bounds.Width Then
            X = Screen.PrimaryScreen.Bounds.Width - Me.Width
        End If
        If Y + Me.Height > Screen.PrimaryScreen.Bounds.Height Then
            Y = Screen.PrimaryScreen.Bounds.Height - Me.Height
        End If
        Me.Location = New Point(X, Y)

        If Not REG.Pass Then REG.ShowTrialDays(lnkBuy)
        If bIniViewList Then
            ' bSkip keeps the deselection from changing qIndex. Selecting row 0 afterwards, with
            ' bSkip off, runs view_SelectedIndexChanged, which loads slot 0 into the editor.
            bSkip = True
            Dim i As Byte
            For i = 0 To Alarm.Max
                Me.view.Items(i).Selected = False
                ShowFieldTime(i)
                ShowFieldText(i)
                ShowFieldImage(i)
            Next
            bSkip = False
            Me.view.Items(0).Selected = True
        End If
    End Sub

    Sub ShowFieldTime(ByVal i As Byte) 'update view when time alarm updated
        ' Produces text such as "07:30 pm", followed by ", MMM dd yyyy" when the slot has a date
        ' set.
        Dim s = (Alarm.aTime(i).ToString("hh:mm tt").ToLower & IIf(Alarm.bSetDate(i), Alarm.aDate(i).ToString(", MMM dd yyyy"), ""))
        view.Items(i).SubItems(0).Text = CType(s, String)
        lblTime.Text = CType((s & IIf(Alarm.bRecurrent(i), (", " & Alarm.RecurrentType(i).ToString), "")), String)
        ' The row shows monthly recurrence as a day ordinal and other types by their enum name,
        ' while lblTime always shows the enum name.
        If Alarm.bRecurrent(i) Then
            Select Case Alarm.RecurrentType(i)
                Case Re.Monthly
                    Me.view.Items(i).SubItems(0).Text &= ", " & DayOrdinal(Alarm.RecurrentDay(i))
                Case Else
                    Me.view.Items(i).SubItems(0).Text &= ", " & Alarm.RecurrentType(i).ToString
            End Select
        End If
    End Sub

    Sub ShowFieldText(ByVal i As Byte) 'update view when text alarm updated
        ' Only the text before the first carriage return appears in the row; the full reminder
        ' stays in Alarm.Reminder.
        Dim j() As String = Alarm.Reminder(i).Split(ChrW(13))
        view.Items(i).SubItems(1).Text = j(0)
        view.Items(i).SubItems(2).Text = Alarm.Status(i)
    End Sub

    Sub ShowFieldImage(ByVal i As Short)
        ' Image 2 marks a recurrent alarm that is on, 1 any other alarm that is on, and 0 one that
        ' is off.
        If Alarm.bRecurrent(i) AndAlso Alarm.bSetTime(i) Then
            view.Items(i).ImageIndex = 2
        Else
            view.Items(i).ImageIndex = CType(IIf(Alarm.bSetTime(i), 1, 0), Integer)
        End If
        ' Refreshes the ON/OFF label for the selected slot, whichever row i was redrawn.
        If qIndex >= 0 Then lblAlarm.Text = CType("Alarm " & (qIndex + 1) & IIf(Alarm.bSetTime(qIndex), " ON", " OFF"), String)
    End Sub

    ''' <summary>
    ''' The panel and header act as a drag handle, passing mouse down, move and up to MOVEFORM.
    ''' </summary>
    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMain.MouseMove, _
                                   lblHeader.MouseMove
        MOVEFORM.Move(Me, e)
    End Sub

    Private Sub Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMain.MouseUp, _
                                    lblHeader.MouseUp
        MOVEFORM.UP(Me)
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMain.MouseDown, _
                                   lblHeader.MouseDown
        MOVEFORM.Down(Me, e)
    End Sub

    Private Sub SoundOfClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClear.MouseDown, _
                                    btnclose.MouseDown, btnDeactive.MouseDown, btnActive.MouseDown, btnSetAlarmTime.MouseDown, _
                                    btnMini.MouseDown, btnUp.MouseDown, btnDown.MouseDown
        SOUNDS.Click()
    End Sub

    ''' <summary>
    ''' Clears the open flag, re-enables and redraws fMain's alarm button, and gives focus back to
    ''' fMain.
    ''' </summary>
    Private Sub frmAlarm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        bfrmAlarmClock = False
        With fMain
            .picBtnAlarm.Enabled = True
            .picBtnRedraw(fMain.picBtnAlarm, Nothing)
            .Activate()
        End With
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' The form is hidden, not closed, so it keeps its rows; the closing handler is called
        ' directly to restore fMain's button.
        Me.Hide()
        Call frmAlarm_Closing(Nothing, Nothing)
    End Sub

    Private Sub frmAlarm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        fMain.DisableAltF4(sender, e)
    End Sub

    Private Sub txtReminder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReminder.TextChanged
        ' Typing stores the trimmed text as the selected slot's reminder and clears its status.
        ' Text set by code under bSkip is ignored here.
        If bSkip Then Exit Sub
        Alarm.Status(qIndex) = ""
        Alarm.Reminder(qIndex) = txtReminder.Text.Trim()
        Me.ShowFieldText(CType(qIndex, Byte))
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click, mClear.Click
        ' With several rows selected, each one is cleared. With one, emptying the text box also
        ' runs txtReminder_TextChanged, which writes an empty reminder again.
        If qIndex = -2 Then Exit Sub
        If qIndex < 0 Then
            Dim i As Byte
            For i = 0 To CType((view.SelectedIndices.Count - 1), Byte)
                Call ClearAlarm(CType(view.SelectedIndices(i), Byte))
            Next
        Else
            Call ClearAlarm(CType(qIndex, Byte))
            Me.txtReminder.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resets a slot: it is switched off with no date, made non-recurrent with type Everyday and
    ''' day 1, and given a time of midnight on January 1 of the current year and empty texts. Its
    ''' row is then redrawn.
    ''' </summary>
    Private Sub ClearAlarm(ByVal ii As Byte)
        Alarm.bSetTime(ii) = False
        Alarm.bSetDate(ii) = False
        Alarm.bRecurrent(ii) = False
        Alarm.bRecurrentReminder(ii) = False
        Alarm.RecurrentType(ii) = Re.Everyday
        Alarm.RecurrentDay(ii) = 1
        Alarm.aTime(ii) = New Date(Now.Year, 1, 1, 0, 0, 0)
        Alarm.Reminder(ii) = ""
        Alarm.Status(ii) = ""
        ShowFieldImage(ii)
        ShowFieldTime(ii)
        ShowFieldText(ii)
    End Sub

    ''' <summary>
    ''' btnActive and mAlarmOn switch alarms on; btnDeactive and mAlarmOff switch them off. Each
    ''' affected slot's status is cleared and its row redrawn before modMain.ShowIcon runs.
    ''' </summary>
    Public Sub btnActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActive.Click, btnDeactive.Click, _
                        mAlarmOff.Click, mAlarmOn.Click
        If qIndex = -2 Then Exit Sub
        If qIndex < 0 Then
            Dim i As Byte
            For i = 0 To CType((view.SelectedIndices.Count - 1), Byte)
                If ((sender Is btnActive) OrElse (sender Is Me.mAlarmOn)) Then
                    Alarm.bSetTime(view.SelectedIndices(i)) = True
                Else
                    Alarm.bSetTime(view.SelectedIndices(i)) = False
                End If
                Alarm.Status(view.SelectedIndices(i)) = ""
                Me.ShowFieldText(CType(view.SelectedIndices(i), Byte))
                Me.ShowFieldImage(CType(view.SelectedIndices(i), Short))
            Next
            modMain.ShowIcon()
        Else
            If ((sender Is btnActive) OrElse (sender Is Me.mAlarmOn)) Then
                Alarm.bSetTime(qIndex) = True
            Else
                Alarm.bSetTime(qIndex) = False
            End If
            Alarm.Status(qIndex) = ""
            Me.ShowFieldText(CType(qIndex, Byte))
            Me.ShowFieldImage(qIndex)
            modMain.ShowIcon()
        End If
    End Sub

    Private Sub view_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles view.SelectedIndexChanged
        If bSkip Then Exit Sub
        ' A single selection enables editing and loads that slot, setting the text box under bSkip
        ' so the reminder is not rewritten. A multiple selection disables editing and lists the
        ' selected numbers.
        If view.SelectedIndices.Count = 1 Then
            Me.txtReminder.Enabled = True
            Me.btnSetAlarmTime.Enabled = True
            Me.mSetAlarm.Enabled = True
            Me.btnUp.Enabled = True : Me.btnDown.Enabled = True
            qIndex = CType(view.SelectedIndices(0), Short)
            lblAlarm.Text = CType("Alarm " & (qIndex + 1) & IIf(Alarm.bSetTime(qIndex), " ON", " OFF"), String)
            bSkip = True
            txtReminder.Text = Alarm.Reminder(qIndex)
            bSkip = False
            Me.ShowFieldTime(CType(qIndex, Byte))
        ElseIf view.SelectedIndices.Count > 1 Then
            Me.txtReminder.Enabled = False
            Me.btnSetAlarmTime.Enabled = False
            Me.mSetAlarm.Enabled = False
            Me.btnUp.Enabled = False : Me.btnDown.Enabled = False
            Me.lblTime.Text = ""
            bSkip = True
            txtReminder.Text = ""
            bSkip = False
            qIndex = -1
            lblAlarm.Text = "Alarm "
            With view
                Dim i As Byte
                ' Adds up to eight numbers followed by commas, then either the ninth with "..." or
                ' the last one. E.g. rows 0, 2 and 5: the loop runs i = 0 to 1, giving "Alarm 1,
                ' 3, " and then "6". With twelve selected, the loop runs 0 to 7, then index 8 is
                ' added with "...".
                For i = 0 To CType(IIf((.SelectedIndices.Count > 8), 7, (.SelectedIndices.Count - 2)), Byte)
                    lblAlarm.Text &= (.SelectedIndices(i) + 1) & ", "
                Next
                If .SelectedIndices.Count > 8 Then
                    lblAlarm.Text &= (.SelectedIndices(8) + 1) & "..."
                Else
                    lblAlarm.Text &= (.SelectedIndices(.SelectedIndices.Count - 1) + 1)
                End If
            End With
        End If
    End Sub

    Private Sub cboView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboView.SelectedIndexChanged
        ' Combo indexes 0, 1 and 2 map to View values 1, 2 and 0, i.e. Details, SmallIcon and
        ' LargeIcon.
        view.View = CType(Choose((cboView.SelectedIndex + 1), 1, 2, 0), Windows.Forms.View)
        ' Column widths only matter in Details view, so the narrowed widths are reapplied there
        ' when more than ten slots exist.
        If cboView.SelectedIndex = 0 AndAlso Alarm.Max > 9 Then
            view.Columns(0).Width = ViewColWidth(0) - 10
            view.Columns(1).Width = ViewColWidth(1) - 10
        End If
        SelListView = CType(cboView.SelectedIndex, Byte)
    End Sub

    Private Sub btnSetAlarmTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAlarmTime.Click, mSetAlarm.Click
        ' Runs the trial check, then shows the settings dialog modally and disposes it once it
        ' closes.
        If Not REG.Pass Then REG.CheckTrialDays()
        Dim f As New frmAlarmSettings
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub lnkBuy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBuy.LinkClicked
        fMain.ShowAbout("")
    End Sub

    Private Sub btnMini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMini.Click
        fMain.picBtnMini_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Moves the selected slot one place up or down by swapping every field with its neighbour. Up
    ''' at slot 0 and down at the last slot do nothing. E.g. qIndex 3 with Down: id 4, the fields
    ''' are swapped, and both rows are redrawn.
    ''' </summary>
    Private Sub UpDownClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click, btnDown.Click
        If (sender Is btnUp) AndAlso (qIndex = 0) Then
            Exit Sub
        ElseIf (sender Is btnDown) AndAlso (qIndex = Alarm.Max) Then
            Exit Sub
        End If
        Dim id As Byte = CType(IIf(sender Is btnUp, qIndex - 1, qIndex + 1), Byte)
        SwitchVal(Alarm.aTime(qIndex), Alarm.aTime(id))
        SwitchVal(Alarm.aDate(qIndex), Alarm.aDate(id))
        SwitchVal(Alarm.bRecurrent(qIndex), Alarm.bRecurrent(id))
        SwitchVal(Alarm.RecurrentType(qIndex), Alarm.RecurrentType(id))
        SwitchVal(Alarm.RecurrentDay(qIndex), Alarm.RecurrentDay(id))
        SwitchVal(Alarm.bRecurrentReminder(qIndex), Alarm.bRecurrentReminder(id))
        SwitchVal(Alarm.bSetDate(qIndex), Alarm.bSetDate(id))
        SwitchVal(Alarm.bSetTime(qIndex), Alarm.bSetTime(id))
        SwitchVal(Alarm.Reminder(qIndex), Alarm.Reminder(id))
        SwitchVal(Alarm.Status(qIndex), Alarm.Status(id))
        Me.ShowFieldText(CType(qIndex, Byte))
        Me.ShowFieldTime(CType(qIndex, Byte))
        Me.ShowFieldImage(qIndex)
        ' The selection is moved under bSkip so the handler does not reload the editor, so qIndex
        ' is updated here instead.
        bSkip = True
        view.Items(qIndex).Selected = False
        view.Items(id).Selected = True
        bSkip = False
        qIndex = id
        Me.ShowFieldText(id)
        Me.ShowFieldTime(id)
        Me.ShowFieldImage(id)
    End Sub

    ''' <summary>
    ''' The SwitchVal overloads exchange two ByRef values, one overload for each element type
    ''' swapped in UpDownClick.
    ''' </summary>
    Private Sub SwitchVal(ByRef oo As Date, ByRef tt As Date)
        Dim ss As Date = oo
        oo = tt
        tt = ss
    End Sub

    Private Sub SwitchVal(ByRef oo As Boolean, ByRef tt As Boolean)
        Dim ss As Boolean = oo
        oo = tt
        tt = ss
    End Sub

    Private Sub SwitchVal(ByRef oo As String, ByRef tt As String)
        Dim ss As String = oo
        oo = tt
        tt = ss
    End Sub

    Private Sub SwitchVal(ByRef oo As Re, ByRef tt As Re)
        Dim ss As Re = oo
        oo = tt
        tt = ss
    End Sub

    Private Sub SwitchVal(ByRef oo As Byte, ByRef tt As Byte)
        Dim ss As Byte = oo
        oo = tt
        tt = ss
    End Sub

    Private Sub CboMaxAlarm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMaxAlarm.SelectedIndexChanged
        If bSkip Then Exit Sub
        ' Trial copies cannot change the count: a message is shown and the combo is reset under
        ' bSkip.
        If Not REG.Pass Then
            MessageBox.Show("This function is not available in the trial version.     ", "Trail Version", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            bSkip = True
            cboMaxAlarm.SelectedIndex = 0
            bSkip = False
            Exit Sub
        End If
        ' The chosen count less one gives the new highest index, e.g. "15" gives 14.
        Dim nMax As Byte = (CType(cboMaxAlarm.Text, Byte) - 1)
        Dim Inc, i As Byte
        Dim j As Short
        Select Case nMax
            ' Growing from Max 9 to 14: Inc is 5, and rows 10 to 14 are appended, numbered and
            ' filled. Then scrolling is turned on and the columns are narrowed.
            Case Is > Alarm.Max
                Inc = CType(nMax - Alarm.Max, Byte)
                Alarm.Max += Inc
                bSkip = True
                For i = CType(view.Items.Count, Byte) To view.Items.Count + Inc - 1
                    Me.view.Items.Add("")
                    Me.view.Items(i).BackColor = CType(IIf((i Mod 2 = 0), Color.White, iColor.LiteGray), Color)
                    Me.view.Items(i).SubItems.Add("")
                    Me.view.Items(i).SubItems.Add("")
                    Me.view.Items(i).SubItems.Add((i + 1).ToString("0#"))
                    Me.ShowFieldTime(i)
                    Me.ShowFieldText(i)
                    Me.ShowFieldImage(i)
                Next
                bSkip = False
                Me.view.Scrollable = True
                view.Columns(0).Width = ViewColWidth(0) - 10
                view.Columns(1).Width = ViewColWidth(1) - 10
            ' Shrinking first lowers Max, then removes rows from the old last index down to nMax +
            ' 1. Going backwards keeps the remaining indexes unchanged, and each dropped slot is
            ' switched off and made non-recurrent.
            Case Is < Alarm.Max
                Inc = CType(Alarm.Max - nMax, Byte)
                Alarm.Max -= Inc
                For j = Inc + Alarm.Max To nMax + 1 Step -1
                    view.Items(j).Remove()
                    Alarm.bSetTime(j) = False
                    Alarm.bRecurrent(j) = False
                    Alarm.bRecurrentReminder(j) = False
                Next
                ' Every row is deselected under bSkip, then row 0 is selected with bSkip off so
                ' slot 0 loads into the editor.
                bSkip = True
                For j = 0 To Alarm.Max
                    view.Items(j).Selected = False
                Next
                bSkip = False
                view.Items(0).Selected = True
                ' Back to exactly ten slots, the full column widths return and scrolling is turned
                ' off.
                If nMax = 9 Then
                    view.Columns(0).Width = ViewColWidth(0)
                    view.Columns(1).Width = ViewColWidth(1)
                    view.Scrollable = False
                End If
        End Select
    End Sub

End Class
