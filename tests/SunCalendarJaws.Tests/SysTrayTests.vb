Imports System.Globalization

''' <summary>The tray form: start, reminders and snooze, prayer times, the balloon hotkey.</summary>
Public Class SysTrayTests
    Implements IDisposable

    ''' <summary>
    ''' Only visible, undisposed forms count, so a form that was closed or disposed reads as absent.
    ''' </summary>
    Private Function Baz(ByVal name As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not f.IsDisposed AndAlso f.Name = name AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub StartPutsIconInTrayLoadsSettingsAndOpensMainWindow()
        SaveSetting("SunCalendarJaws", "Option", "ZamanNeshanDadanPayamhayMoalghShodeh", "3")
        ' The hotkey is stored as "^116", Ctrl with the key code of F5, in the form the hotkey
        ' dialog saves it.
        SaveSetting("SunCalendarJaws", "Option", "HotKeyTarikh", "^116")
        ' This is the default instance from My.Forms, the same object the program's own code
        ' reaches, so its timers and fields are the ones under test.
        Dim t As frmSysTray = Forms.frmSysTray
        t.Show()
        ' Pump lets the tray's startup code run until the main window shows.
        Pump(3000, Function() Baz("frmMain") IsNot Nothing)
        Assert.NotNull(Baz("frmMain"))
        Assert.False(t.Visible)
        Assert.True(t.NotifyIconTaghvim.Visible)
        ' The 3 minutes of the setting times 60000 ms.
        Assert.Equal(180000, t.tmrSnooze.Interval)
        Assert.True(t.tmrPayam.Enabled AndAlso t.tmrOwghatSharee.Enabled)
    End Sub

    <Fact>
    Public Sub DueReminderOpensReminderWindowAndSnoozeBringsItBack()
        Dim pc As New PersianCalendar
        Dim Emrooz As String = pc.GetDayOfMonth(Now) & "/" & pc.GetMonth(Now) & "/" & pc.GetYear(Now)
        Dim Farda As Date = Now.AddDays(1)
        Dim FardaStr As String = pc.GetDayOfMonth(Farda) & "/" & pc.GetMonth(Farda) & "/" & pc.GetYear(Farda)
        ' Saved for this minute and the next, so a minute turning over in between does not matter.
        For Each Saat As String In {Now.ToString("HH:mm"), Now.AddMinutes(1).ToString("HH:mm")}
            ' Same layout as the second place the reminders tab writes: section Events\HH:mm,
            ' value name "repeat-start-end", value the reminder text.
            SaveSetting("SunCalendarJaws", "Events\" & Saat, "1-" & Emrooz & "-29/12/9369", "daily")
            ' A weekly reminder that starts tomorrow is not due today.
            SaveSetting("SunCalendarJaws", "Events\" & Saat, "2-" & FardaStr & "-29/12/9369", "weekly")
        Next
        Dim t As frmSysTray = Forms.frmSysTray
        t.Show()
        Pump(5000, Function() Baz("frmPayam") IsNot Nothing)
        Dim p As frmPayam = Baz("frmPayam")
        ' The row joins the text and the repeat label; the weekly reminder is absent.
        Assert.Equal({"daily-روزانه"}, p.lstvPayam.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

        ' Snooze: the reminder leaves the window and comes back when tmrSnooze ticks.
        t.tmrSnooze.Interval = 300
        Seda(p, "Snooz")
        Assert.True(p.IsDisposed)
        Assert.True(t.tmrSnooze.Enabled)
        Pump(3000, Function() Baz("frmPayam") IsNot Nothing)
        Assert.Equal({"daily-روزانه"}, DirectCast(Baz("frmPayam"), frmPayam).lstvPayam.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' tmrSnooze stops after it has brought the reminder back once.
        Assert.False(t.tmrSnooze.Enabled)
    End Sub

    <Fact>
    Public Sub PrayerTimeOpensItsWindowAndAzanPlaysOnlyAtAzanTimes()
        SaveSetting("SunCalendarJaws", "Option", "ShahrOwghtSharee", "تهران|51.42|35.69")
        SaveSetting("SunCalendarJaws", "Option", "FileAzan", IO.Path.Combine(MahlNasbBarnameh, "Sounds", "Alarm.wav"))
        Dim t As frmSysTray = Forms.frmSysTray
        t.GerftanOwghatSharee()
        Dim pc As New PersianCalendar
        ' Four inputs, then five slots that Invoke fills from ProcessALL's ByRef parameters.
        Dim o(8) As Object
        o(0) = pc.GetMonth(Now) : o(1) = pc.GetDayOfMonth(Now) : o(2) = 51.42F : o(3) = 35.69F
        Seda(New clsOvghatSharee, "ProcessALL", o)
        Dim Owghat() As String = Meydan(t, "OwghatEmrooz")
        ' The tray's stored times equal a direct calculation for today, in the order dawn,
        ' sunrise, noon, sunset, evening.
        Assert.Equal(o.Skip(4).Cast(Of String), Owghat)

        ' The noon azan and sunrise fall on this minute.
        Dim Saat As String = Now.ToString("HH:mm")
        ' Meydan returned the array itself, so writing to it changes what the tray's timer reads.
        Owghat(2) = Saat
        Owghat(1) = Saat
        Seda(t, "tmrOwghatSharee_Tick", t, EventArgs.Empty)
        Dim Panjerehha = Application.OpenForms.OfType(Of frmOwghatSharee).ToList()
        Assert.Equal({"طلوع آفتاب " & Saat, "اذان ظهر " & Saat}, Panjerehha.Select(Function(f) f.txtInfoOwghat.Text))
        ' Pakhsh is False for the sunrise window and True for the noon azan window.
        Assert.Equal({False, True}, Panjerehha.Select(Function(f) CBool(Meydan(f, "Pakhsh"))))

        ' With no city chosen there is no time to announce.
        SaveSetting("SunCalendarJaws", "Option", "ShahrOwghtSharee", "هیچ کدام|0|0")
        t.GerftanOwghatSharee()
        Assert.Null(Meydan(t, "OwghatEmrooz"))
    End Sub

    <Fact>
    Public Sub HotkeyShowsTodaysDateInBalloon()
        Dim t As frmSysTray = Forms.frmSysTray
        ' Feeds message &H312 straight to SC's WndProc through reflection, since
        ' NativeWindow.WndProc is protected.
        Dim m As Message = Message.Create(t.SC.Handle, &H312, IntPtr.Zero, IntPtr.Zero)
        GetType(NativeWindow).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t.SC, New Object() {m})
        Assert.Equal(TarikhShamsi(NoveKhoroji.ChandShanbehChandomNamMahWithMahSal4), t.NotifyIconTaghvim.BalloonTipText)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposes every open form, default instances included, so the next test starts without
        ' them.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        PakKardanTanzimat()
    End Sub
End Class
