Imports System.Globalization

''' <summary>Job 4: the reminders tab of frmMain, driven through its controls and handlers.</summary>
Public Class PayamGozaryTests
    Implements IDisposable

    ''' <summary>
    ''' Registry application name under which the program's settings are read and written.
    ''' </summary>
    Private Const A As String = "SunCalendarJaws"
    Private ReadOnly f As New frmMain
    Private ReadOnly P As New PersianCalendar

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with no settings and its own
    ''' frmMain on the reminders tab; Dispose removes what the test wrote.
    ''' </summary>
    Public Sub New()
        PakKardanTanzimat()
        f.Show()
        f.TabMain.SelectedTab = f.TabPageSabtPayam
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        PakKardanTanzimat()
    End Sub

    ''' <summary>Today plus n days as DatePicker.Tag gives it: day/month/year.</summary>
    Private Function T(ByVal n As Integer) As String
        ' The parts are not zero-padded, which gives strings such as "5/11/1402", the same form
        ' the reminder keys and the date pickers' Tag use.
        Dim d As Date = Today.AddDays(n)
        Return P.GetDayOfMonth(d) & "/" & P.GetMonth(d) & "/" & P.GetYear(d)
    End Function

    ''' <summary>Fills the fields (minute 30) and presses Save; gives the message boxes' texts.</summary>
    Private Function Sabt(ByVal matn As String, ByVal saat As Integer, ByVal tekrar As Integer, ByVal shoro As String,
                          Optional ByVal payan As String = Nothing, Optional ByVal naMahdood As Boolean = False) As List(Of String)
        f.txtPayam.Text = matn
        f.nudSaat.Value = saat
        f.nudDaghigheh.Value = 30
        ' Repeat index: 0 once, 1 daily, 2 weekly, 3 monthly, 4 yearly, as the keys and list
        ' labels in these tests show.
        f.comboTekrar.SelectedIndex = tekrar
        f.dtShoroPayam.BoroBeTarikh(shoro)
        If payan IsNot Nothing Then f.dtPayanPayam.BoroBeTarikh(payan)
        f.chTekrarNaMahdood.Checked = naMahdood
        ' The returned list is empty when Save showed no message box.
        Return BaPayam(Sub() f.btnSabt.PerformClick())
    End Function

    ''' <summary>What the three places Sabt writes hold for key ("" where absent).</summary>
    Private Function Jaha(ByVal key As String) As String()
        ' For key "08:30-1-5/11/1402-10/11/1402" these are the value in Events, the value
        ' "1-5/11/1402-10/11/1402" under Events\08:30 (Left takes the time and Mid from position 7
        ' skips its dash), and the entry in Events\ListEntezar, whose value starts with "0|".
        Return {GetSetting(A, "Events", key, ""), GetSetting(A, "Events\" & Left(key, 5), Mid(key, 7), ""),
                GetSetting(A, "Events\ListEntezar", key, "")}
    End Function

    Private Function Satrha() As List(Of String)
        ' Row texts are sorted, so the assertions do not depend on the order in which rows were
        ' added.
        Return f.lstPayamha.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToList()
    End Function

    Private Sub Entekhab(ByVal matn As String)
        ' Throws if no row has this text, which fails the test at once.
        f.lstPayamha.Items.Cast(Of ListViewItem).First(Function(i) i.Text = matn).Selected = True
    End Sub

    Private Function Jostejoo(ByVal matn As String) As List(Of String)
        f.txtJostejoo.Text = matn
        Return BaPayam(Sub() f.btnJostejooPayamha.PerformClick())
    End Function

    Private Sub Kelid(ByVal k As Keys)
        ' Calls the KeyDown handler through reflection, with the list as sender, as a key press on
        ' it would.
        Seda(f, "lstPayamha_KeyDown", f.lstPayamha, New KeyEventArgs(k))
    End Sub

    <Fact>
    Public Sub AddStoresReminderInAllThreePlacesAndListsIt()
        Assert.Empty(Sabt("جلسه", 8, 1, "5/11/1402", "10/11/1402"))
        ' The hour 8 and fixed minute 30 become "08:30" at the head of the key.
        Assert.Equal({"جلسه", "جلسه", "0|جلسه"}, Jaha("08:30-1-5/11/1402-10/11/1402"))
        Dim Satr = f.lstPayamha.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)
        Assert.Equal({"جلسه", "08:30", "5/11/1402", "10/11/1402", "روزانه"}, Satr)
        ' Never ends on its start; unlimited ends on 29/12/9369.
        Assert.Empty(Sabt("یکبار", 9, 0, "5/11/1402"))
        Assert.Equal("یکبار", Jaha("09:30-0-5/11/1402-5/11/1402")(0))
        Assert.Empty(Sabt("همیشه", 10, 2, "5/11/1402", naMahdood:=True))
        Assert.Equal("همیشه", Jaha("10:30-2-5/11/1402-29/12/9369")(0))
        ' Three different keys give three rows.
        Assert.Equal(3, f.lstPayamha.Items.Count)
    End Sub

    <Fact>
    Public Sub AddRefusesEmptyTextEndBeforeStartAndSameKey()
        ' Each refusal shows one box and writes nothing, so the Events section does not exist yet.
        Assert.Equal({"لطفا متن پیام را وارد کنید را وارد کنید"}, Sabt("", 8, 1, "5/11/1402", "10/11/1402"))
        Assert.Equal({"تاریخ پایان کوچکتر از تاریخ شروع است"}, Sabt("جلسه", 8, 1, "10/11/1402", "5/11/1402"))
        Assert.Null(GetAllSettings(A, "Events"))
        Assert.Empty(Sabt("جلسه", 8, 1, "5/11/1402", "10/11/1402"))
        ' The key is built only from time, repeat and dates, so different text with the same four
        ' fields is refused and the first entry stays in all three places.
        Dim Payam = Sabt("دیگر", 8, 1, "5/11/1402", "10/11/1402")
        Assert.StartsWith("شمایک پیام با همین مشخصات دارید", Payam.Single())
        Assert.Equal({"جلسه", "جلسه", "0|جلسه"}, Jaha("08:30-1-5/11/1402-10/11/1402"))
        Assert.Equal({"جلسه"}, Satrha())
        ' an edit onto another reminder's time, repeat and dates is refused and keeps the old entry
        Sabt("دوم", 9, 1, "5/11/1402", "10/11/1402")
        Entekhab("دوم")
        ' Enter loads the row into the fields; only the hour is then changed, which makes its key
        ' collide with the first reminder's key.
        Kelid(Keys.Enter)
        f.nudSaat.Value = 8
        Assert.StartsWith("شمایک پیام با همین مشخصات دارید", BaPayam(Sub() f.btnSabt.PerformClick()).Single())
        Assert.Equal({"دوم", "دوم", "0|دوم"}, Jaha("09:30-1-5/11/1402-10/11/1402"))
        Assert.Equal({"جلسه", "دوم"}, Satrha())
    End Sub

    <Fact>
    Public Sub EnterLoadsRowForEditAndSaveReplacesOldEntry()
        Sabt("جلسه", 8, 1, "5/11/1402", "10/11/1402")
        Sabt("دیگر", 10, 1, "5/11/1402", "10/11/1402")
        Entekhab("جلسه")
        Kelid(Keys.Enter)
        ' The Tag of btnSabt becomes "edit", and the date pickers' Tags hold the row's dates.
        Assert.Equal({"جلسه", "8", "30", "1", "5/11/1402", "10/11/1402", "edit"},
                     {f.txtPayam.Text, CStr(f.nudSaat.Value), CStr(f.nudDaghigheh.Value), CStr(f.comboTekrar.SelectedIndex),
                      CStr(f.dtShoroPayam.Tag), CStr(f.dtPayanPayam.Tag), CStr(f.btnSabt.Tag)})
        f.txtPayam.Text = "جلسه دوم"
        f.nudSaat.Value = 9
        ' the save replaces the row loaded for editing, though another row is selected now
        Entekhab("دیگر")
        Assert.Empty(BaPayam(Sub() f.btnSabt.PerformClick()))
        ' The old key is gone from all three places and the new one is written to each.
        Assert.Equal({"", "", ""}, Jaha("08:30-1-5/11/1402-10/11/1402"))
        Assert.Equal({"جلسه دوم", "جلسه دوم", "0|جلسه دوم"}, Jaha("09:30-1-5/11/1402-10/11/1402"))
        Assert.Equal({"جلسه دوم", "دیگر"}, Satrha())
    End Sub

    <Fact>
    Public Sub DeleteRemovesOneEverywhereAndDeleteAllRemovesEverything()
        Sabt("الف", 8, 0, "5/11/1402")
        Sabt("ب", 9, 0, "5/11/1402")
        Sabt("ج", 10, 0, "5/11/1402")
        Entekhab("الف")
        Dim Pak As Action = Sub() Kelid(Keys.Delete)
        ' Answering No to the confirmation keeps all three rows.
        BaPayam(Pak, DialogResult.No)
        Assert.Equal(3, f.lstPayamha.Items.Count)
        BaPayam(Pak, DialogResult.Yes)
        Assert.Equal({"", "", ""}, Jaha("08:30-0-5/11/1402-5/11/1402"))
        ' nothing is selected after the delete, so its links are off
        Assert.False(f.lblDelete.Enabled OrElse f.lblVirayesh.Enabled)
        Entekhab("ب")
        ' The handler is called with Nothing for its event args and deletes the selected row after
        ' a Yes.
        BaPayam(Sub() Seda(f, "lblDelete_LinkClicked", f.lblDelete, Nothing), DialogResult.Yes)
        Assert.Equal({"", "", ""}, Jaha("09:30-0-5/11/1402-5/11/1402"))
        Assert.Equal({"ج"}, Satrha())
        BaPayam(Sub() Seda(f, "lblDeleteAll_LinkClicked", f.lblDeleteAll, Nothing), DialogResult.Yes)
        Assert.Empty(f.lstPayamha.Items)
        ' Delete all removes the whole Events key, not just its values.
        Assert.Null(My.Computer.Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\SunCalendarJaws\Events"))
    End Sub

    <Fact>
    Public Sub DeleteExpiredKeepsRunningRemindersAndDropsEndedOnes()
        ' A reminder counts as ended when its end date is before today: the one-time reminder for
        ' today and the unlimited one stay, and the one that ended yesterday goes.
        Sabt("روزانه", 8, 1, T(-7), T(365))
        Sabt("بی پایان", 9, 1, T(-7), naMahdood:=True)
        Sabt("امروز", 10, 0, T(0))
        Sabt("گذشته", 11, 1, T(-30), T(-1))
        BaPayam(Sub() Seda(f, "llblDeleteMonghazy_LinkClicked", f.llblDeleteMonghazy, Nothing), DialogResult.Yes)
        Assert.Equal({"امروز", "بی پایان", "روزانه"}, Satrha())
        Assert.Equal({"", "", ""}, Jaha("11:30-1-" & T(-30) & "-" & T(-1)))
    End Sub

    <Fact>
    Public Sub SearchListsAllOrMatchesOrSaysNothingFound()
        Sabt("خرید نان", 8, 0, "5/11/1402")
        Sabt("جلسه کاری", 9, 0, "5/11/1402")
        ' An empty search lists every reminder and shows no message.
        Assert.Empty(Jostejoo(""))
        Assert.Equal({"جلسه کاری", "خرید نان"}, Satrha())
        Assert.Empty(Jostejoo("جلسه"))
        Assert.Equal({"جلسه کاری"}, Satrha())
        ' With no match a message is shown and the list goes back to all reminders.
        Assert.Equal({"نتیجه یافت نشد"}, Jostejoo("هیچ"))
        Assert.Equal({"جلسه کاری", "خرید نان"}, Satrha())
    End Sub

    <Fact>
    Public Sub SearchAfterDeleteDoesNotListTheDeletedReminder()
        Sabt("الف", 8, 0, "5/11/1402")
        Sabt("ب", 9, 0, "5/11/1402")
        Entekhab("ب")
        BaPayam(Sub() Kelid(Keys.Delete), DialogResult.Yes)
        ' The rebuilt list comes from what is stored, so the deleted row does not come back.
        Assert.Empty(Jostejoo(""))
        Assert.Equal({"الف"}, Satrha())
    End Sub

    <Fact>
    Public Sub EnterOnCalendarDayOpensRemindersTabOnThatDay()
        Using g As New frmMain
            g.Show()
            g.DatePicker1.BoroBeTarikh(1403, 5, 10)
            ' Enter on a day of the main calendar selects the reminders tab and sets both date
            ' pickers to that day, in day/month/year form.
            Seda(g.DatePicker1, "lstRoozha_KeyDown", g.DatePicker1.lstRoozha, New KeyEventArgs(Keys.Enter))
            Assert.Same(g.TabPageSabtPayam, g.TabMain.SelectedTab)
            Assert.Equal({"10/5/1403", "10/5/1403"}, {CStr(g.dtShoroPayam.Tag), CStr(g.dtPayanPayam.Tag)})
        End Using
    End Sub

End Class
