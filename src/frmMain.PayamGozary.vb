' Manages the reminder list on the main form. Reminders are stored with the VB SaveSetting
' registry functions under the application's "Events" section, and the list view and its search
' autocomplete are rebuilt from that section. Each reminder is identified by a key
' "HH:MM-repeat-start-end", and that key, or its split form, is written to or removed from up to
' four places: "Events", "Events\ListEntezar", "Events\Snooze" and a per-time section
' "Events\HH:MM". Saving goes through btnSabt_Click, where btnSabt.Tag ("new" or "edit") decides
' whether the entry loaded by Virayesh is removed first. Deletions rebuild the same key from a
' list row by mapping the Persian repeat label back to its digit.
Imports System.Globalization

Partial Public Class frmMain

    ''' <summary>
    ''' Writes one reminder to three sections. Tarikh already holds "start-end", so the main key has
    ''' four dash-separated fields: Saat "08:30", NoveTekrar 1 and Tarikh "01/02/1400-29/12/9369"
    ''' give "08:30-1-01/02/1400-29/12/9369". The per-time section leaves the time out of its key.
    ''' The delete code rebuilds these same names to remove the entries.
    ''' </summary>
    Private Sub Sabt(ByVal Saat As String, ByVal NoveTekrar As Byte, ByVal Tarikh As String, ByVal Matn As String)
        Dim Key As String = Saat & "-" & NoveTekrar & "-" & Tarikh
        SaveSetting("SunCalendarJaws", "Events", Key, Matn)

        SaveSetting("SunCalendarJaws", "Events\" & Saat, NoveTekrar & "-" & Tarikh, Matn)

        ' The value is "0|" followed by the text, and txtPayam_KeyPress blocks typing "|" into
        ' that text.
        SaveSetting("SunCalendarJaws", "Events\ListEntezar", Saat & "-" & NoveTekrar & "-" & Tarikh, "0|" & Matn)
    End Sub

    ''' <summary>The list row that Virayesh loaded for editing; its entry is the one a save replaces.</summary>
    Private PayamVirayeshy As ListViewItem

    ''' <summary>
    ''' Rebuilds the list view and the search autocomplete from the values that sit directly in
    ''' "Events". GetAllSettings does not return subsections, so ListEntezar, Snooze and per-time
    ''' entries never appear as rows. It also resets btnSabt.Tag to "new", so any edit started by
    ''' Virayesh is dropped whenever the list is reloaded.
    ''' </summary>
    Public Sub GetListPaymha()
        Dim TempString(), settingValue As String
        Dim ElemListviewItme As ListViewItem

        ' GetAllSettings returns a two-dimensional array of key and value pairs, or a non-array
        ' when the section is missing or empty; the IsArray test below handles the second case.
        Dim AllValues As Object = GetAllSettings("SunCalendarJaws", "Events")

        txtJostejoo.Text = ""
        lstPayamha.Items.Clear()
        txtJostejoo.AutoCompleteCustomSource.Clear()

        btnSabt.Tag = "new"

        ' The list was cleared just above, so this path always ends with the list panel disabled.
        If Not IsArray(AllValues) Then
            If lstPayamha.Items.Count = 0 Then
                tlpFehrestPayamha.Enabled = False
            Else
                tlpFehrestPayamha.Enabled = True
            End If
            Exit Sub
        End If

        For RowCount As Integer = LBound(AllValues) To UBound(AllValues)
            ' None of the four parts contains a dash, so splitting on "-" gives time, repeat
            ' digit, start and end. For example, "08:30-2-01/02/1400-01/03/1400" gives {"08:30",
            ' "2", "01/02/1400", "01/03/1400"}.
            TempString = Split(AllValues(RowCount, 0), "-")
            settingValue = AllValues(RowCount, 1)
            Dim Tekrar As String = ""
            ' A digit outside 0 to 4 leaves the repeat column empty. DeletePayamEntekhaby and
            ' btnSabt_Click map these five labels back to digits, so the texts must match exactly.
            Select Case TempString(1)
                Case "0"
                    Tekrar = "هرگز"
                Case "1"
                    Tekrar = "روزانه"
                Case "2"
                    Tekrar = "هفتگی"
                Case "3"
                    Tekrar = "ماهانه"
                Case "4"
                    Tekrar = "سالانه"
            End Select
            ' The column order is text, time, start, end, repeat. Virayesh and the delete code
            ' read SubItems(1) to (4) in this order.
            ElemListviewItme = New ListViewItem(settingValue, 0)
            ElemListviewItme.SubItems.Add(TempString(0))
            ElemListviewItme.SubItems.Add(TempString(2))
            ElemListviewItme.SubItems.Add(TempString(3))
            ElemListviewItme.SubItems.Add(Tekrar)
            lstPayamha.Items.AddRange(New ListViewItem() {ElemListviewItme})
            ' The search entry joins the same five fields with "|", for example
            ' "Meeting|08:30|01/02/1400|01/03/1400|هفتگی".
            txtJostejoo.AutoCompleteCustomSource.Add(ElemListviewItme.Text & "|" & TempString(0) & "|" & TempString(2) & "|" & TempString(3) & "|" & Tekrar)
        Next

        ' No row is selected after a reload, so the edit and delete links start disabled.
        lblVirayesh.Enabled = False
        lblDelete.Enabled = False
        txtPayam.Focus()
        lstPayamha.Enabled = True
        tlpFehrestPayamha.Enabled = True
    End Sub

    Private Sub Virayesh()
        Dim Zaman() As String
        ' Requires a selected item. Its values are loaded into the form, and btnSabt.Tag becomes
        ' "edit" so the next save first deletes the old entry by this row's values, even when the
        ' selection has changed since.
        PayamVirayeshy = lstPayamha.SelectedItems(0)
        txtPayam.Text = lstPayamha.SelectedItems(0).Text
        ' The time column is "HH:MM", so "08:30" splits into 8 and 30 for the hour and minute
        ' boxes.
        Zaman = Split(lstPayamha.SelectedItems(0).SubItems(1).Text, ":")
        nudSaat.Value = Zaman(0)
        nudDaghigheh.Value = Zaman(1)
        ' Setting the label selects the matching repeat entry, which raises
        ' comboTekrar_SelectedIndexChanged when the index changes and enables or disables the
        ' end-date controls.
        comboTekrar.Text = lstPayamha.SelectedItems(0).SubItems(4).Text

        dtShoroPayam.BoroBeTarikh(lstPayamha.SelectedItems(0).SubItems(2).Text)
        ' The end "29/12/9369" marks an unlimited repeat, so the checkbox is set instead of
        ' loading that date into the end picker.
        If lstPayamha.SelectedItems(0).SubItems(3).Text = "29/12/9369" Then
            chTekrarNaMahdood.Enabled = True
            chTekrarNaMahdood.CheckState = CheckState.Checked
        Else
            chTekrarNaMahdood.Enabled = False
            chTekrarNaMahdood.CheckState = CheckState.Unchecked
            dtPayanPayam.BoroBeTarikh(lstPayamha.SelectedItems(0).SubItems(3).Text)
        End If

        txtPayam.Focus()
        btnSabt.Tag = "edit"
    End Sub

    ''' <summary>
    ''' After confirmation, rebuilds the selected row's key from its columns, removes it from every
    ''' section that can hold it and reloads the list. Answering No leaves everything unchanged,
    ''' btnSabt.Tag included.
    ''' </summary>
    Private Sub DeletePayamEntekhaby()
        Dim Kelid As String
        Dim Tekrar As String = ""

        Dim Javab As Integer = MessageBox.Show("پاک کردن پيام را تاييد مي کنيد ؟", "پاک کردن", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If Javab = DialogResult.No Then
            Exit Sub
        End If
        ' Any edit started earlier is dropped, so a later save adds an entry instead of replacing
        ' one.
        btnSabt.Tag = "new"

        Select Case lstPayamha.SelectedItems(0).SubItems(4).Text
            Case "هرگز"
                Tekrar = "0"
            Case "روزانه"
                Tekrar = "1"
            Case "هفتگی"
                Tekrar = "2"
            Case "ماهانه"
                Tekrar = "3"
            Case "سالانه"
                Tekrar = "4"
        End Select

        ' The key is rebuilt in the same field order Sabt used: time, repeat digit, start, end.
        Kelid = lstPayamha.SelectedItems(0).SubItems(1).Text & "-" & Tekrar & "-" & lstPayamha.SelectedItems(0).SubItems(2).Text & "-" & lstPayamha.SelectedItems(0).SubItems(3).Text
        'chon error mide bayad check kard
        If GetSetting("SunCalendarJaws", "Events", Kelid, "pak") <> "pak" Then
            DeleteSetting("SunCalendarJaws", "Events", Kelid)
        End If
        If GetSetting("SunCalendarJaws", "Events\ListEntezar", Kelid, "pak") <> "pak" Then
            DeleteSetting("SunCalendarJaws", "Events\ListEntezar", Kelid)
        End If

        ' Sabt writes nothing to Snooze, but an entry there under the same full key is removed as
        ' well.
        If GetSetting("SunCalendarJaws", "Events\Snooze", Kelid, "pak") <> "pak" Then
            DeleteSetting("SunCalendarJaws", "Events\Snooze", Kelid)
        End If

        ' Mid(Kelid, 1, 5) is the "HH:MM" section name and Mid(Kelid, 7) is the rest, starting at
        ' the repeat digit. This works only because the time is always five characters and the
        ' repeat index is one digit. For example, "08:30-1-01/02/1400-29/12/9369" gives section
        ' "Events\08:30" and key "1-01/02/1400-29/12/9369".
        If GetSetting("SunCalendarJaws", "Events\" & Mid(Kelid, 1, 5), Mid(Kelid, 7), "pak") <> "pak" Then
            DeleteSetting("SunCalendarJaws", "Events\" & Mid(Kelid, 1, 5), Mid(Kelid, 7))
        End If
        ' The list is reloaded from the settings, so the search entries lose the deleted one too.
        GetListPaymha()

        txtPayam.Focus()

        ' GetListPaymha has already disabled the edit and delete links. When nothing is left, the
        ' delete-all link and the list panel are turned off too.
        If lstPayamha.Items.Count = 0 Then
            lblDelete.Enabled = False
            lblDeleteAll.Enabled = False
            lblVirayesh.Enabled = False
            tlpFehrestPayamha.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Removes every reminder whose end date is before today from all four sections, without
    ''' touching the list view. The settings array is read once before the loop, so deleting keys
    ''' during the loop does not change the rows still to visit.
    ''' </summary>
    Private Sub DeleteMonghazy()
        Dim TempString(), Kelid As String
        Dim TarikhPayam As DateTime
        Dim TarikhParts() As String

        Dim AllValues As Object = GetAllSettings("SunCalendarJaws", "Events")

        If Not IsArray(AllValues) Then Exit Sub

        ' Today's Persian year, month and day are turned back into a DateTime through
        ' PersianCalendar. The result is today at midnight, which the end dates are compared
        ' against.
        Dim TimeNow As New DateTime(ShamsiDate.GetYear(Now), ShamsiDate.GetMonth(Now), ShamsiDate.GetDayOfMonth(Now), New PersianCalendar)

        For RowCount As Integer = LBound(AllValues) To UBound(AllValues)
            TempString = Split(AllValues(RowCount, 0), "-")
            ' Dates are stored as day/month/year, so parts 2, 1 and 0 are year, month and day;
            ' "01/03/1400" becomes Persian 1400/03/01. The unlimited end 29/12/9369 falls within
            ' PersianCalendar's range and lies far in the future, so those reminders are never
            ' removed.
            TarikhParts = Split(TempString(3), "/")
            TarikhPayam = New DateTime(TarikhParts(2), TarikhParts(1), TarikhParts(0), New PersianCalendar)
            ' Only the end date (fourth field) is compared, against midnight today. The time
            ' field is ignored, so a reminder ending today is kept.
            If TarikhPayam < TimeNow Then
                Kelid = AllValues(RowCount, 0)
                If GetSetting("SunCalendarJaws", "Events", Kelid, "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events", Kelid)
                End If
                If GetSetting("SunCalendarJaws", "Events\ListEntezar", Kelid, "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events\ListEntezar", Kelid)
                End If
                If GetSetting("SunCalendarJaws", "Events\Snooze", Kelid, "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events\Snooze", Kelid)
                End If
                ' The per-time entry is found by the same five-character split used in
                ' DeletePayamEntekhaby.
                If GetSetting("SunCalendarJaws", "Events\" & Mid(Kelid, 1, 5), Mid(Kelid, 7), "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events\" & Mid(Kelid, 1, 5), Mid(Kelid, 7))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves the form as a reminder. For "edit", the entry Virayesh loaded is removed first, so
    ''' saving with unchanged fields rewrites the same key instead of being refused as a duplicate.
    ''' A new key that already exists is refused with a message. Unless validation stops the save
    ''' early, the list is reloaded at the end.
    ''' </summary>
    Private Sub btnSabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSabt.Click
        Dim Tekrar, Zaman, StrTarikhPayan As String

        If txtPayam.Text = "" Then
            MsgBox("لطفا متن پیام را وارد کنید را وارد کنید", MsgBoxStyle.MsgBoxRight, "توجه")
            Exit Sub
        End If

        ' در اين قسمت تاريخ انتخابي دريافت ميشه و تبديل به عدد ميشود
        Dim TarikhShoro = New DateTime(dtShoroPayam.SalEntekhaby, dtShoroPayam.MahEntekhaby, dtShoroPayam.RoozEntekhaby, New PersianCalendar)
        ' The end picker is always read, but it is only compared while PanelPayanPayam is enabled.
        ' That holds for a repeating reminder without the unlimited box, as the two handlers below
        ' arrange.
        Dim TarikhPayan = New DateTime(dtPayanPayam.SalEntekhaby, dtPayanPayam.MahEntekhaby, dtPayanPayam.RoozEntekhaby, New PersianCalendar)

        If PanelPayanPayam.Enabled = True AndAlso TarikhPayan < TarikhShoro Then
            MessageBox.Show("تاریخ پایان کوچکتر از تاریخ شروع است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            dtPayanPayam.Focus()
            Exit Sub
        End If

        ' An unlimited repeat is stored with the end "29/12/9369", and Virayesh tests for exactly
        ' this text. For repeat "never" (index 0), the end equals the start.
        If chTekrarNaMahdood.CheckState = CheckState.Checked Then
            StrTarikhPayan = "29/12/9369"
        Else
            If comboTekrar.SelectedIndex = 0 Then
                StrTarikhPayan = dtShoroPayam.Tag
            Else
                StrTarikhPayan = dtPayanPayam.Tag
            End If
        End If

        ' Both numbers are padded to two digits, so 8 and 5 give "08:05". The delete code relies
        ' on the time being exactly five characters long.
        Zaman = nudSaat.Value.ToString("00") & ":" & nudDaghigheh.Value.ToString("00")
        ' The key that the saved reminder takes.
        Dim KelidJadid As String = Zaman & "-" & comboTekrar.SelectedIndex & "-" & dtShoroPayam.Tag & "-" & StrTarikhPayan

        ' The Tag is "new" or "edit". Virayesh sets "edit", and a reload or a delete resets it to
        ' "new".
        Select Case btnSabt.Tag
            Case "new"
                lblDelete.Enabled = False
                lblVirayesh.Enabled = False
            Case "edit"
                Tekrar = ""
                Select Case PayamVirayeshy.SubItems(4).Text
                    Case "هرگز"
                        Tekrar = "0"
                    Case "روزانه"
                        Tekrar = "1"
                    Case "هفتگی"
                        Tekrar = "2"
                    Case "ماهانه"
                        Tekrar = "3"
                    Case "سالانه"
                        Tekrar = "4"
                End Select
                ' The old key is rebuilt from the row stored by Virayesh, not from the current
                ' selection.
                Dim Kelid As String = PayamVirayeshy.SubItems(1).Text & "-" & Tekrar & "-" & PayamVirayeshy.SubItems(2).Text & "-" & PayamVirayeshy.SubItems(3).Text
                ' The old entry is kept when another reminder already has the edited time, repeat
                ' and dates; the check below then refuses the save.
                If Kelid <> KelidJadid AndAlso GetSetting("SunCalendarJaws", "Events", KelidJadid, "nist") <> "nist" Then Exit Select
                If GetSetting("SunCalendarJaws", "Events", Kelid, "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events", Kelid)
                End If
                If GetSetting("SunCalendarJaws", "Events\ListEntezar", Kelid, "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events\ListEntezar", Kelid)
                End If
                If GetSetting("SunCalendarJaws", "Events\Snooze", Kelid, "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events\Snooze", Kelid)
                End If
                If GetSetting("SunCalendarJaws", "Events\" & Mid(Kelid, 1, 5), Mid(Kelid, 7), "pak") <> "pak" Then
                    DeleteSetting("SunCalendarJaws", "Events\" & Mid(Kelid, 1, 5), Mid(Kelid, 7))
                End If
                ' The removed row only matters until GetListPaymha reloads the list at the end.
                lstPayamha.Items.Remove(PayamVirayeshy)
        End Select

        ' When an edit keeps the same key, the old entry has just been deleted, so this test
        ' passes and the entry is rewritten with the new text.
        If GetSetting("SunCalendarJaws", "Events", KelidJadid, "nist") = "nist" Then
            ' Start and end are joined with "-" here, so Sabt receives "start-end" as its date
            ' part.
            Call Sabt(Zaman, comboTekrar.SelectedIndex, dtShoroPayam.Tag & "-" & StrTarikhPayan, txtPayam.Text)
            Dim ElemListviewItme As New ListViewItem(txtPayam.Text, 0)
            ElemListviewItme.SubItems.Add(Zaman)
            ElemListviewItme.SubItems.Add(dtShoroPayam.Tag)
            If chTekrarNaMahdood.CheckState = CheckState.Checked Then
                ElemListviewItme.SubItems.Add("29/12/9369")
            Else
                ElemListviewItme.SubItems.Add(StrTarikhPayan)
            End If

            ElemListviewItme.SubItems.Add(comboTekrar.Text)
            lstPayamha.Items.AddRange(New ListViewItem() {ElemListviewItme})
            If tlpFehrestPayamha.Enabled = False Then
                tlpFehrestPayamha.Enabled = True
            End If
            If lblDeleteAll.Enabled = False Then
                lblDeleteAll.Enabled = True
            End If
            btnSabt.Tag = "new"

            ' The form is reset to a non-repeating reminder at 00:00 with the end controls
            ' disabled.
            txtPayam.Text = ""
            nudSaat.Value = 0
            nudDaghigheh.Value = 0
            chTekrarNaMahdood.CheckState = CheckState.Unchecked
            chTekrarNaMahdood.Enabled = False
            PanelPayanPayam.Enabled = False
            comboTekrar.SelectedIndex = 0
        Else
            MsgBox("شمایک پیام با همین مشخصات دارید" & vbCrLf & "لطفا پیام قبلی خود را ویرایش کنید", MsgBoxStyle.MsgBoxRight, "توجه")
        End If

        ' The list is rebuilt from the settings even after a refused save. This also replaces the
        ' row built above and resets btnSabt.Tag to "new".
        GetListPaymha()
    End Sub

    Private Sub comboTekrar_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles comboTekrar.HelpRequested
        ' Help for the entry fields opens the SabtPayam topic of help.chm in the application's
        ' startup folder.
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub comboTekrar_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTekrar.SelectedIndexChanged
        ' Index 0 is "never", so a one-time reminder gets neither an end date nor the unlimited
        ' option.
        If comboTekrar.SelectedIndex > 0 Then
            chTekrarNaMahdood.Enabled = True
            PanelPayanPayam.Enabled = True
        Else
            chTekrarNaMahdood.Enabled = False
            PanelPayanPayam.Enabled = False
        End If
    End Sub

    Private Sub chTekrarNaMahdood_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chTekrarNaMahdood.CheckedChanged
        ' An unlimited repeat needs no end date. Disabling the end panel also skips the
        ' end-before-start check in btnSabt_Click.
        If chTekrarNaMahdood.CheckState = CheckState.Checked Then
            PanelPayanPayam.Enabled = False
        Else
            PanelPayanPayam.Enabled = True
        End If
    End Sub

    Private Sub lstPayamha_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles lstPayamha.HelpRequested
        ' Help for the list and its links opens the ModiryatPayamha topic.
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "ModiryatPayamha.htm")
    End Sub

    Private Sub lstPayamha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPayamha.KeyDown
        If lstPayamha.SelectedIndices.Count > 0 Then
            ' Enabled before a delete, which disables them again once the row is gone.
            lblDelete.Enabled = True
            lblVirayesh.Enabled = True
            ' Enter opens the row for editing, and Delete removes it after confirmation.
            If e.KeyCode = Keys.Enter Then
                Call Virayesh()
            End If

            If e.KeyCode = Keys.Delete Then
                Call DeletePayamEntekhaby()
            End If
        Else
            lblDelete.Enabled = False
            lblVirayesh.Enabled = False
        End If
    End Sub

    Private Sub lstPayamha_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstPayamha.MouseDoubleClick
        If lstPayamha.SelectedIndices.Count > 0 Then
            ' A double-click on a selected row loads it for editing, just like the edit link.
            Call Virayesh()
            lblDelete.Enabled = True
            lblVirayesh.Enabled = True
        Else
            lblDelete.Enabled = False
            lblVirayesh.Enabled = False
        End If
    End Sub

    Private Sub lstPayamha_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPayamha.SelectedIndexChanged
        If lstPayamha.SelectedIndices.Count > 0 Then
            lblDelete.Enabled = True
            lblVirayesh.Enabled = True
        Else
            lblDelete.Enabled = False
            lblVirayesh.Enabled = False
        End If
    End Sub

    Private Sub lblVirayesh_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles lblVirayesh.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "ModiryatPayamha.htm")
    End Sub

    Private Sub lblVirayesh_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblVirayesh.LinkClicked
        Call Virayesh()
    End Sub

    Private Sub lblDelete_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles lblDelete.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "ModiryatPayamha.htm")
    End Sub

    Private Sub lblDelete_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDelete.LinkClicked
        DeletePayamEntekhaby()
    End Sub

    Private Sub llblDeleteMonghazy_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles llblDeleteMonghazy.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "ModiryatPayamha.htm")
    End Sub

    Private Sub llblDeleteMonghazy_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblDeleteMonghazy.LinkClicked
        ' DeleteMonghazy changes only the settings, so the list is rebuilt afterwards to drop the
        ' expired rows.
        Dim Javab As Integer = MessageBox.Show("پاک کردن تمامی پیام های منقضی شده را تاييد مي کنيد ؟", "پاک کردن", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If Javab = DialogResult.No Then
            Exit Sub
        End If

        Call DeleteMonghazy()
        Call GetListPaymha()
    End Sub

    Private Sub lblDeleteAll_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles lblDeleteAll.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "ModiryatPayamha.htm")
    End Sub

    Private Sub lblDeleteAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDeleteAll.LinkClicked
        Dim Javab As Integer = MessageBox.Show("پاک کردن تمامی پیام ها را تاييد مي کنيد ؟", "پاک کردن", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If Javab = DialogResult.No Then
            Exit Sub
        End If

        lstPayamha.Items.Clear()
        btnSabt.Tag = "new"
        ' SaveSetting stores the "Events" section at this registry path, so removing the subtree
        ' also removes ListEntezar, Snooze and every per-time section in one call.
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\SunCalendarJaws\Events")
        lblDelete.Enabled = False
        lblDeleteAll.Enabled = False
        lblVirayesh.Enabled = False
        tlpFehrestPayamha.Enabled = False
    End Sub

    Private Sub txtPayam_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtPayam.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub txtPayam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPayam.KeyPress
        ' Only typed characters are filtered. "|" is also the separator in the ListEntezar value
        ' and in the search entries.
        Dim forbiden As String = "|{}"
        If forbiden.IndexOf(e.KeyChar) <> -1 Then
            e.Handled = True
        End If
    End Sub

End Class
