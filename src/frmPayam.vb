''' <summary>
''' A reminder popup that lists event messages in a list view, placed at the bottom-right of the
''' screen's working area and optionally kept on top, with an optional alarm sound. Each message is
''' a pipe-delimited string kept in its list item's Tag. Selecting an item copies that Tag to the
''' delete and snooze links. Delete clears the event's key from several registry sections, and
''' snooze stores it under Events\Snooze and starts the tray form's timer. Both remove the item, and
''' the form disposes itself once the list is empty.
''' </summary>
Public Class frmPayam
    Private Alarm As Boolean
    Private PanjrehNamayeshDadehShod As Boolean

    Private Sub FormOnTaskbar()
        ' Uses the working area so the taskbar is excluded, with a 7-pixel margin; e.g. Right 1366
        ' and Width 300 give x = 1059.
        Dim xscreen As Long = My.Computer.Screen.WorkingArea.Right - Me.Width - 7
        Dim yscreen As Long = My.Computer.Screen.WorkingArea.Bottom - Me.Height - 7
        Me.Location = New Point(xscreen, yscreen)
    End Sub

    Private Sub frmPayam_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Khorooj()
    End Sub

    Private Sub frmPayam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GerftanEtlaatAzRegistery()
        FormOnTaskbar()
        ' From here on AddMessage sounds the alarm for each new message; messages added before
        ' Load stay silent because Load plays the alarm once itself.
        PanjrehNamayeshDadehShod = True

        If Alarm = True Then _
        My.Computer.Audio.Play(MahlNasbBarnameh & "\Sounds\Alarm.wav", _
                               AudioPlayMode.Background)
        Me.lstvPayam.Focus()
        ' Load assumes at least one message was added before the form is shown, since it selects
        ' item 0.
        Me.lstvPayam.Items.Item(0).Selected = True
    End Sub

    Private Sub GerftanEtlaatAzRegistery()
        ' Missing settings fall back to defaults: not topmost, and alarm on.
        If GetSetting("SunCalendarJaws", "Option", "PanjrehPayamDarJelov", _
                                    "0") = "0" Then _
            Me.TopMost = False Else : Me.TopMost = True

        If GetSetting("SunCalendarJaws", "Option", "ZangHoshdarPanjrehPayam", _
                                    "1") = "1" Then _
            Alarm = True Else : Alarm = False
    End Sub

    Public Sub AddMessage(ByVal Msg As String)
        If PanjrehNamayeshDadehShod = True AndAlso Alarm = True Then _
        My.Computer.Audio.Play(MahlNasbBarnameh & "\Sounds\Alarm.wav", _
                               AudioPlayMode.Background)

        Dim ToPay() As String
        Dim ToPayDate() As String
        ' ToPay(0) is the event key and ToPay(1) the display text; the key's second dash-separated
        ' part is a repeat code, e.g. key "a-2-b-c" with text "Meeting" shows "Meeting-هفتگی"
        ' (weekly).
        ToPay = Split(Msg, "|")
        ToPayDate = Split(ToPay(0), "-")

        Dim LI As ListViewItem
        ' Codes 0 to 4 mean none, daily, weekly, monthly and yearly; any other code adds no item.
        Select Case ToPayDate(1)
            Case "0"
                LI = New ListViewItem(ToPay(1) & "-بدون تکرار")
                LI.Tag = Msg
                Me.lstvPayam.Items.Add(LI)
            Case "1"
                LI = New ListViewItem(ToPay(1) & "-روزانه")
                LI.Tag = Msg
                Me.lstvPayam.Items.Add(LI)
            Case "2"
                LI = New ListViewItem(ToPay(1) & "-هفتگی")
                LI.Tag = Msg
                Me.lstvPayam.Items.Add(LI)
            Case "3"
                LI = New ListViewItem(ToPay(1) & "-ماهانه")
                LI.Tag = Msg
                Me.lstvPayam.Items.Add(LI)
            Case "4"
                LI = New ListViewItem(ToPay(1) & "-سالانه")
                LI.Tag = Msg
                Me.lstvPayam.Items.Add(LI)
        End Select
        ToPay = Nothing
        ToPayDate = Nothing
    End Sub

    Private Sub Delete()
        If Me.lstvPayam.SelectedIndices.Count = 0 Then Exit Sub
        Dim PakKon() As String
        ' The link's Tag holds the selected item's full message, copied there by
        ' lstvPayam_SelectedIndexChanged.
        PakKon = Split(Me.lblDelete.Tag, "|")
        Me.lblDelete.Enabled = False

        ' "pak" is a sentinel default, so a key is deleted only when it actually exists in that
        ' section.
        If Not GetSetting("SunCalendarJaws", "Events", PakKon(0), "pak") = _
                                   "pak" Then _
        DeleteSetting("SunCalendarJaws", "Events", PakKon(0))

        If Not GetSetting("SunCalendarJaws", "Events\ListEntezar", _
                                PakKon(0), "pak") = "pak" Then _
        DeleteSetting("SunCalendarJaws", "Events\ListEntezar", _
                      PakKon(0))

        If Not GetSetting("SunCalendarJaws", "Events\Snooze", _
                          PakKon(0), "pak") = "pak" Then _
        DeleteSetting("SunCalendarJaws", "Events\Snooze", PakKon(0))

        Dim PakKon1() As String
        ' The key must have at least four dash-separated parts: "A-1-2-3" deletes the value
        ' "1-2-3" under Events\A.
        PakKon1 = Split(PakKon(0), "-")

        If Not GetSetting("SunCalendarJaws", "Events\" & _
                                     PakKon1(0), _
                          PakKon1(1) & "-" & PakKon1(2) & "-" & PakKon1(3), _
                          "pak") = "pak" Then _
        DeleteSetting("SunCalendarJaws", "Events\" & PakKon1(0), _
                                      PakKon1(1) & "-" & _
                                      PakKon1(2) & "-" & _
                                      PakKon1(3))
        PakKon1 = Nothing
        PakKon = Nothing

        Me.lstvPayam.SelectedItems.Item(0).Remove()
        ' Refreshes the main form's message list only when that form is visible.
        If frmMain.Visible = True Then frmMain.GetListPaymha()
        ' The form disposes itself once the last message is gone.
        If Me.lstvPayam.Items.Count = 0 Then Me.Dispose()
        Me.lblDelete.Enabled = True
    End Sub

    Private Sub Snooz()
        If Me.lstvPayam.SelectedIndices.Count = 0 Then Exit Sub
        Me.lblSnooze.Enabled = False

        Dim Snooz() As String
        Snooz = Split(Me.lblSnooze.Tag, "|")
        ' The event key is stored with the message's display text as its value, for frmSysTray's
        ' snooze timer to pick up.
        SaveSetting("SunCalendarJaws", "Events\Snooze", _
                    Snooz(0), Snooz(1))

        If frmSysTray.tmrSnooze.Enabled = False Then _
        frmSysTray.tmrSnooze.Enabled = True

        Me.lstvPayam.SelectedItems.Item(0).Remove()
        ' Snoozed items leave the list here, so Khorooj later leaves their snooze entries in
        ' place.
        If Me.lstvPayam.Items.Count = 0 Then Me.Dispose()
        Me.lblSnooze.Enabled = True
    End Sub

    Private Sub Khorooj()
        Dim x As Integer
        ' On exit, any snooze entry belonging to a message still listed is removed, so only
        ' messages explicitly snoozed stay pending.
        For x = 0 To Me.lstvPayam.Items.Count - 1
            Dim Payami() As String
            Payami = Split(Me.lstvPayam.Items.Item(x).Tag, "|")

            If Not GetSetting("SunCalendarJaws", "Events\Snooze", _
                              Payami(0), "pak") = "pak" Then _
            DeleteSetting("SunCalendarJaws", "Events\Snooze", Payami(0))

            Payami = Nothing
        Next
        ' Processes pending window messages before the form is disposed.
        Application.DoEvents()
        Me.Dispose()
    End Sub

    Private Sub lblDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDelete.LinkClicked
        Delete()
    End Sub

    Private Sub lstvPayam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstvPayam.KeyDown
        ' Delete removes the selected message, Enter snoozes it, and Escape closes the window
        ' without clearing snooze entries.
        Select Case e.KeyCode
            Case Keys.Delete
                Delete()
            Case Keys.Enter
                Snooz()
            Case Keys.Escape
                Me.Dispose()
        End Select
        If e.KeyCode = Keys.F1 Then Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "PanjrehPayam.htm")
    End Sub

    Private Sub lstvPayam_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles lstvPayam.PreviewKeyDown
        ' Escape is also handled in PreviewKeyDown, so the list view closes the form at that
        ' stage.
        If e.KeyCode = Keys.Escape Then Me.Dispose()
    End Sub

    Private Sub lstvPayam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvPayam.SelectedIndexChanged
        If Me.lstvPayam.SelectedIndices.Count = 0 Then Exit Sub
        Me.lblDelete.Tag = Me.lstvPayam.SelectedItems(0).Tag
        Me.lblSnooze.Tag = Me.lstvPayam.SelectedItems(0).Tag
    End Sub

    Private Sub lblSnooze_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSnooze.LinkClicked
        Snooz()
    End Sub

    Private Sub lblExit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblExit.LinkClicked
        Khorooj()
    End Sub

    Private Sub lblSnooze_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles lblSnooze.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then Dispose()
        If e.KeyCode = Keys.F1 Then Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "PanjrehPayam.htm")
    End Sub

    Private Sub lblExit_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles lblExit.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then Dispose()
        If e.KeyCode = Keys.F1 Then Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "PanjrehPayam.htm")
    End Sub
End Class
