''' <summary>
''' Tests the daily calendar tab: frmMain's event and reminder lookups for a chosen day, the
''' DatePicker's keyboard navigation across month and year ends, and the event description window.
''' Private methods are called through reflection, and their ByRef results are read back out of the
''' argument array. DatePicker moves are checked through its selected year, month and day.
''' </summary>
Public Class TaghvimRoozTests

    ' GerftanRokhdad's page parts (event count line, event links) for a day.
    Private Function Rokhdadha(ByVal f As frmMain, ByVal s As Integer, ByVal m As Integer, ByVal r As Integer) As String()
        ' Slots 3 and 4 are ByRef outputs, which Invoke writes back into args.
        Dim args() As Object = {s, m, r, Nothing, Nothing}
        Seda(f, "GerftanRokhdad", args)
        Return {CStr(args(3)), CStr(args(4))}
    End Function

    Private Function Roz(ByVal dp As DatePicker) As String
        ' Year/month/day with no padding, such as "1403/1/1".
        Return dp.SalEntekhaby & "/" & dp.MahEntekhaby & "/" & dp.RoozEntekhaby
    End Function

    ' Presses a key on the date picker's day list, as its KeyDown handler gets it.
    Private Function Kelid(ByVal dp As DatePicker, ByVal k As Keys) As String
        Seda(dp, "lstRoozha_KeyDown", dp.lstRoozha, New KeyEventArgs(k))
        Return Roz(dp)
    End Function

    <Fact>
    Public Sub DayListsEventsOfAllThreeCalendars()
        Using f As New frmMain
            f.Show()
            f.TabMain.SelectedTab = f.TabPageTaghvimRooz
            ' 11 Dey 1404 = 1 January 2026 = 13 Rajab 1447
            Dim j = Rokhdadha(f, 1404, 10, 11)
            ' When there are events the count line starts with a line break; with none, as on
            ' 1403/2/5, it does not, and the links part is empty.
            Assert.StartsWith("</br>2 رخداد برای ", j(0))
            Assert.Contains("<a href=' https://fa.wikipedia.org/wiki/علی_بن_ابی_طالب'>ولادت امام علی، روز پدر</a>", j(1))
            Assert.Contains(">آغاز سال نو میلادی</a>", j(1))
            Assert.Contains(">آغاز نوروز و سال نو خورشیدی</a>", Rokhdadha(f, 1403, 1, 1)(1))
            j = Rokhdadha(f, 1403, 2, 5)
            Assert.StartsWith("0 رخداد برای ", j(0))
            Assert.Equal("", j(1))
            ' a file whose events have no links lists their text
            BaRokhdadBiLink(Sub() j = Rokhdadha(f, 1404, 10, 11))
            Assert.StartsWith("</br>2 رخداد برای ", j(0))
            ' Without links, each event text follows its own "</br>" in file order.
            Assert.Equal("</br>ولادت امام علی، روز پدر</br>آغاز سال نو میلادی", j(1))
        End Using
    End Sub

    <Fact>
    Public Sub RemindersOfADayFollowTheirRepeatRules()
        Try
            ' due on 11 Dey 1404: once, daily, weekly (Thursday start), monthly (11th), yearly
            For Each k In {"10:00-0-11/10/1404-11/10/1404", "10:00-1-1/10/1404-30/10/1404", "10:00-2-4/10/1404-29/12/1404",
                           "10:00-3-11/7/1404-29/12/1404", "10:00-4-11/10/1403-29/12/1410",
                           "11:00-2-5/10/1404-29/12/1404", "11:00-3-12/7/1404-29/12/1404", "11:00-4-12/10/1403-29/12/1410",
                           "11:00-1-12/10/1404-29/12/1404", "11:00-1-1/10/1404-10/10/1404"}
                ' Keys are written straight into the Events section, the first of the three places
                ' the reminders tab writes.
                SaveSetting("SunCalendarJaws", "Events", k, "پیام " & k)
            Next
            Using f As New frmMain
                ' Slot 3 receives the count and slot 4 the text.
                Dim args() As Object = {1404, 10, CByte(11), 0, Nothing}
                Seda(f, "GerftanPayamhayRoozEntekhaby", args)
                ' Only the 10:00 keys are due: the weekly one starts exactly 7 days earlier, the
                ' monthly one on an 11th and the yearly one on 11/10 a year before. Each 11:00 key
                ' is off by one day or lies outside its date range.
                Assert.Equal(5, args(3))
                Assert.DoesNotContain("11:00", CStr(args(4)))
                ' Each line is the stored text, a dash and the repeat label.
                Assert.Contains("پیام 10:00-4-11/10/1403-29/12/1410-سالانه", CStr(args(4)))
            End Using
        Finally
            PakKardanTanzimat()
        End Try
    End Sub

    <Fact>
    Public Sub DatePickerKeysMoveAcrossMonthAndYearEnds()
        Using f As New frmMain
            f.Show()
            f.TabMain.SelectedTab = f.TabPageTaghvimRooz
            Dim dp As DatePicker = f.DatePicker1
            dp.BoroBeTarikh(1402, 12, 29)
            ' Left moves one day forward; 29 Esfand is the last day of 1402 here, so the next day
            ' is 1403/1/1.
            Assert.Equal("1403/1/1", Kelid(dp, Keys.Left))
            Assert.Equal("1402/12/29", Kelid(dp, Keys.Right))
            dp.BoroBeTarikh(1403, 12, 30)
            ' 1403 has a 30th day in its last month, so the date is kept as given.
            Assert.Equal("1403/12/30", Roz(dp))
            Assert.Equal("1404/1/1", Kelid(dp, Keys.Left))
            ' Down goes back 7 days: from 1404/1/1 that is 30 − 6 = 24 in month 12 of 1403.
            Assert.Equal("1403/12/24", Kelid(dp, Keys.Down))
            Assert.Equal("1404/1/1", Kelid(dp, Keys.Up))
            dp.BoroBeTarikh(1403, 6, 31)
            ' PageUp moves one month forward and clamps the day: month 7 has 30 days, so 31
            ' becomes 30.
            Assert.Equal("1403/7/30", Kelid(dp, Keys.PageUp))
            Assert.Equal("1403/6/30", Kelid(dp, Keys.PageDown))
            dp.BoroBeTarikh(1403, 12, 30)
            Assert.Equal("1404/1/30", Kelid(dp, Keys.PageUp))
            Assert.Equal("1403/12/30", Kelid(dp, Keys.PageDown))
            ' Shift moves a whole year: the last month of 1404 ends on 29, so day 30 is clamped to
            ' 29, and the move back keeps 29.
            Assert.Equal("1404/12/29", Kelid(dp, Keys.Shift Or Keys.PageUp))
            Assert.Equal("1403/12/29", Kelid(dp, Keys.Shift Or Keys.PageDown))
            Assert.Equal("1403/12/1", Kelid(dp, Keys.Home))
            Assert.Equal("1403/12/30", Kelid(dp, Keys.End))
            ' Shift+Enter opens the date fields; Enter in one applies them (30 Esfand 1400 is clamped)
            Kelid(dp, Keys.Shift Or Keys.Enter)
            Assert.True(dp.PanelTarikh.Visible)
            dp.NumericUpDownSal.Value = 1400
            Seda(dp, "NumericUpDownRooz_KeyDown", dp.NumericUpDownRooz, New KeyEventArgs(Keys.Enter))
            ' Year 1400 with the shown 12/30 gives 1400/12/29, since month 12 of 1400 has 29 days.
            Assert.Equal("1400/12/29", Roz(dp))
            ' day offset: Ctrl+Shift+Enter, then the button or Enter in the field
            Kelid(dp, Keys.Control Or Keys.Shift Or Keys.Enter)
            Assert.True(dp.PanelRoozShomar.Visible)
            dp.NumericUpDownRoozShomar.Value = 2
            Seda(dp, "btnGoRoozhShomar_Click", dp.btnGoRoozhShomar, EventArgs.Empty)
            ' The offset counts from the shown date: two days after 1400/12/29 is 1401/1/2.
            Assert.Equal("1401/1/2", Roz(dp))
            dp.NumericUpDownRoozShomar.Value = -366
            Seda(dp, "NumericUpDownRoozShomar_PreviewKeyDown", dp.NumericUpDownRoozShomar, New PreviewKeyDownEventArgs(Keys.Enter))
            ' 366 days back from 1401/1/2: the 365 days of 1400 reach 1400/1/2 and one more day
            ' gives 1400/1/1. Enter also hides the panel.
            Assert.Equal("1400/1/1", Roz(dp))
            Assert.False(dp.PanelRoozShomar.Visible)
        End Using
        ' a picker let grow past its 255-pixel maximum, so its day list is taller than a list item
        ' may be, still selects dates
        Using g As New Form, dp As New DatePicker With {.MaximumSize = Drawing.Size.Empty, .Height = 300}
            g.Controls.Add(dp)
            g.Show()
            dp.BoroBeTarikh(1403, 1, 1)
            Assert.Equal("1403/1/1", Roz(dp))
        End Using
    End Sub

    <Fact>
    Public Sub EventDescriptionShowsTextAndDescription()
        Using w As New frmWiki
            Dim r = "/Rokhdadha/Rokhdadha_"
            ' The first link is found in the event files and gives the event text, a line break
            ' and its description; a link that is not found leaves the box empty.
            w.AmadehSazi("fa.wikipedia.org/wiki/نوروز", r & "0101", r & "1313", r & "2520", Nothing)
            Assert.Equal("آغاز نوروز و سال نو خورشیدی" & vbCrLf & "نوروز، جشن آغاز سال نو ایرانی در نخستین روز بهار.", w.txtMatn.Text)
            w.AmadehSazi("fa.wikipedia.org/wiki/نیست", r & "0101", r & "1313", r & "2520", Nothing)
            Assert.Equal("", w.txtMatn.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DailyPageLinkOpensDescriptionOfThatDaysEvent()
        Using f As New frmMain
            f.Show()
            f.TabMain.SelectedTab = f.TabPageTaghvimRooz
            f.DatePicker1.BoroBeTarikh(1404, 10, 11)
            ' the same link is on 13 Rajab and 21 Ramadan; the lunar key picks the first
            Seda(f, "Wiki", "fa.wikipedia.org/wiki/علی_بن_ابی_طالب")
            ' frmWiki opens on its own, not inside f, so it is disposed here even if the assertion
            ' fails.
            Dim w = Application.OpenForms.OfType(Of frmWiki)().Single()
            Try
                Assert.StartsWith("ولادت امام علی، روز پدر" & vbCrLf & "سالروز ولادت", w.txtMatn.Text)
            Finally
                w.Dispose()
            End Try
        End Using
    End Sub

End Class
