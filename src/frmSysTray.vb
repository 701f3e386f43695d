Imports System.Globalization

''' <summary>
''' The hidden start form: it owns the tray icon and runs the background work, the reminders,
''' their snooze, the prayer times and the date balloon hotkey.
''' </summary>
Public Class frmSysTray
    ''' <summary>
    ''' dlgHotKey and the start register the date balloon hotkey through this, always in slot 0.
    ''' </summary>
    Public WithEvents SC As New clsHotKey

    Private ShamsiDate As New PersianCalendar
    ''' <summary>
    ''' The last minute, as "HH:mm", whose reminders and prayer times were checked, so each minute
    ''' is handled once although the timers tick every second.
    ''' </summary>
    Private DaghighehPayam As String = Nothing
    Private DaghighehOwghat As String = Nothing
    ''' <summary>
    ''' Today's five prayer times as "HH:mm", Nothing when no city is chosen, and the day they were
    ''' computed for.
    ''' </summary>
    Private OwghatEmrooz() As String = Nothing
    Private RoozOwghat As Date = Nothing
    Private NamOwghat() As String = {"اذان صبح", "طلوع آفتاب", "اذان ظهر", "غروب آفتاب", "اذان مغرب"}

    Private Sub frmSysTray_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The snooze setting is in minutes, as the settings tab stores it.
        tmrSnooze.Interval = CInt(GetSetting("SunCalendarJaws", "Option", "ZamanNeshanDadanPayamhayMoalghShodeh", "10")) * 60000

        ' The saved hotkey is decoded as dlgHotKey does: ^ Ctrl 2, + Shift 4, % Alt 1, then the key
        ' code.
        Dim Str As String = GetSetting("SunCalendarJaws", "Option", "HotKeyTarikh", "None")
        If Str <> "None" Then
            Dim Modifiers As Integer = 0
            If InStr(Str, "^") <> 0 Then Modifiers += 2
            If InStr(Str, "+") <> 0 Then Modifiers += 4
            If InStr(Str, "%") <> 0 Then Modifiers += 1
            Str = Replace(Replace(Replace(Str, "^", ""), "+", ""), "%", "")
            SC.Register(0, Modifiers, CInt(Str))
        End If

        GerftanOwghatSharee()
        tmrPayam.Enabled = True
        tmrOwghatSharee.Enabled = True
    End Sub

    Private Sub frmSysTray_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The form itself never stays on screen; only its tray icon and the main window do.
        Me.Hide()
        frmMain.Show()
    End Sub

    ''' <summary>
    ''' Reads the saved city as "city|longitude|latitude" and computes today's prayer times. With
    ''' no city chosen no time is kept.
    ''' </summary>
    Public Sub GerftanOwghatSharee()
        Dim arr() As String = Split(GetSetting("SunCalendarJaws", "Option", "ShahrOwghtSharee", "هیچ کدام|0|0"), "|")
        OwghatEmrooz = Nothing
        RoozOwghat = Today
        If arr(0) = "هیچ کدام" Then Exit Sub
        Dim Fajr As String = Nothing, TolooAftab As String = Nothing, Zohr As String = Nothing, GhoroobAftab As String = Nothing, Maghreb As String = Nothing
        Dim OwghatSharee As New clsOvghatSharee
        OwghatSharee.ProcessALL(ShamsiDate.GetMonth(Now), ShamsiDate.GetDayOfMonth(Now), CSng(arr(1)), CSng(arr(2)), Fajr, TolooAftab, Zohr, GhoroobAftab, Maghreb)
        OwghatEmrooz = New String() {Fajr, TolooAftab, Zohr, GhoroobAftab, Maghreb}
    End Sub

    Private Sub tmrOwghatSharee_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrOwghatSharee.Tick
        If RoozOwghat <> Today Then GerftanOwghatSharee()
        Dim Saat As String = Now.ToString("HH:mm")
        If Saat = DaghighehOwghat Then Exit Sub
        DaghighehOwghat = Saat
        If Not IsArray(OwghatEmrooz) Then Exit Sub
        For i As Integer = 0 To 4
            If OwghatEmrooz(i) = Saat Then
                ' The azan plays at dawn, noon and the evening prayer, not at sunrise or sunset.
                Dim frm As New frmOwghatSharee
                frm.AmadehSazi(NamOwghat(i) & " " & Saat, i = 0 OrElse i = 2 OrElse i = 4)
                frm.Show()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Once a minute, lists what Sabt stored for that minute under Events\HH:MM (key
    ''' repeat-start-end, value the text) and is due today, by the rules of
    ''' GerftanPayamhayRoozEntekhaby.
    ''' </summary>
    Private Sub tmrPayam_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPayam.Tick
        Dim Saat As String = Now.ToString("HH:mm")
        If Saat = DaghighehPayam Then Exit Sub
        DaghighehPayam = Saat
        Dim Payamha As Object = GetAllSettings("SunCalendarJaws", "Events\" & Saat)
        If Not IsArray(Payamha) Then Exit Sub
        Dim tDate As New DateTime(ShamsiDate.GetYear(Now), ShamsiDate.GetMonth(Now), ShamsiDate.GetDayOfMonth(Now), ShamsiDate)
        Dim Namayesh As Boolean = False
        For i As Integer = LBound(Payamha) To UBound(Payamha)
            ' Dates are day/month/year; start and end are both included.
            Dim tsplit() As String = Split(Payamha(i, 0), "-")
            Dim param() As String = Split(tsplit(1), "/")
            Dim param2() As String = Split(tsplit(2), "/")
            Dim t1 As New DateTime(param(2), param(1), param(0), ShamsiDate)
            Dim t2 As New DateTime(param2(2), param2(1), param2(0), ShamsiDate)
            If tDate < t1 OrElse tDate > t2 Then Continue For
            Dim Movaghe As Boolean = True
            Select Case tsplit(0)
                Case "2"
                    Movaghe = Weekday(tDate) = Weekday(t1)
                Case "3"
                    Movaghe = ShamsiDate.GetDayOfMonth(tDate) = CInt(param(0))
                Case "4"
                    Movaghe = ShamsiDate.GetDayOfYear(tDate) = ShamsiDate.GetDayOfYear(t1)
            End Select
            If Movaghe Then
                frmPayam.AddMessage(Saat & "-" & Payamha(i, 0) & "|" & Payamha(i, 1))
                Namayesh = True
            End If
        Next
        If Namayesh Then frmPayam.Show()
    End Sub

    ''' <summary>
    ''' What frmPayam snoozed comes back; the timer then waits until frmPayam snoozes again.
    ''' </summary>
    Private Sub tmrSnooze_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSnooze.Tick
        tmrSnooze.Enabled = False
        Dim Snoozeha As Object = GetAllSettings("SunCalendarJaws", "Events\Snooze")
        If Not IsArray(Snoozeha) Then Exit Sub
        For i As Integer = LBound(Snoozeha) To UBound(Snoozeha)
            frmPayam.AddMessage(Snoozeha(i, 0) & "|" & Snoozeha(i, 1))
        Next
        frmPayam.Show()
    End Sub

    Private Sub SC_HotKeyPressed(ByVal id As Integer) Handles SC.HotKeyPressed
        NotifyIconTaghvim.BalloonTipTitle = "تقویم خورشید"
        NotifyIconTaghvim.BalloonTipText = TarikhShamsi(NoveKhoroji.ChandShanbehChandomNamMahWithMahSal4)
        NotifyIconTaghvim.ShowBalloonTip(5000)
    End Sub

    Private Sub NotifyIconTaghvim_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIconTaghvim.DoubleClick
        frmMain.Show()
        frmMain.Activate()
    End Sub

    Private Sub mnuTaghvim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTaghvim.Click
        frmMain.Show()
        frmMain.Activate()
    End Sub

    Private Sub mnuAbyat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbyat.Click
        frmAbyat.Show()
    End Sub

    Private Sub mnuKhorooj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKhorooj.Click
        NotifyIconTaghvim.Visible = False
        SC.Unregister(0)
        Me.Close()
    End Sub
End Class
