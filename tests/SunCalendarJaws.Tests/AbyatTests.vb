Imports System.Globalization
Imports System.Xml

''' <summary>
''' Drives frmAbyat through Seda with real settings. Cases that save settings clear them in Finally
''' with PakKardanTanzimat, and the no-book case clears them first, so no case sees another case's
''' ticks.
''' </summary>
Public Class AbyatTests

    Private Function Abyat(ByVal a As frmAbyat) As String
        ' The four slots are the arguments AvardanAbyat receives, in order: a slot for the result,
        ' two False values and 1. The text is read back from args(0) after Seda returns, so the
        ' first parameter must be written back through the array.
        Dim args() As Object = {Nothing, False, False, 1}
        Seda(a, "AvardanAbyat", args)
        Return CStr(args(0))
    End Function

    <Fact>
    Public Sub TickedBookGivesItsTitleAndAStanza()
        Try
            ' Tedad 1 with key "1" set to Khayyam is the same pair that KetabkhanehTests expects a
            ' tick to save.
            SaveSetting("SunCalendarJaws", "Library", "Tedad", "1")
            SaveSetting("SunCalendarJaws", "Library", "1", "Khayyam")
            Dim Ketab As New XmlDocument
            Ketab.Load(IO.Path.Combine(MahlNasbBarnameh, "Library", "Khayyam.xml"))
            ' Each expected stanza comes from one node under the root that has an M1 child: its
            ' children's inner texts joined by "</br>", plus a trailing "</br>". A node with
            ' children a and b gives "a</br>b</br>".
            Dim Bandha = Ketab.SelectNodes("/Khayyam/*[M1]").Cast(Of XmlNode) _
                .Select(Function(n) String.Join("</br>", n.ChildNodes.Cast(Of XmlNode).Select(Function(m) m.InnerText)) & "</br>").ToList()
            Using a As New frmAbyat
                a.Show()
                ' Ten calls, each checked on its own: every result must be the title line followed
                ' by one of the built stanzas.
                For i = 1 To 10
                    Dim Matn = Abyat(a)
                    Assert.StartsWith("رباعیات خیام</br>", Matn)
                    ' The text after the title must equal a whole list element, not just contain
                    ' one.
                    Assert.Contains(Matn.Substring("رباعیات خیام</br>".Length), Bandha)
                Next
            End Using
        Finally
            PakKardanTanzimat()
        End Try
    End Sub

    <Fact>
    Public Sub NoTickedBookGivesTheMessage()
        ' Clearing first leaves no book ticked, whatever earlier cases saved.
        PakKardanTanzimat()
        Using a As New frmAbyat
            Assert.StartsWith("هیچ کتابخانه ای را انتخاب نکردید", Abyat(a))
        End Using
    End Sub

    <Fact>
    Public Sub EventsPartGivesTodayEquivalentsAndEvents()
        Using a As New frmAbyat
            Dim args() As Object = {Nothing}
            Seda(a, "AmadehKardanRokhdadha", args)
            Dim h As New HijriCalendar
            ' The expected Gregorian line is the day, the month name from NamMahMiladi, then the
            ' year, with no leading zeros. The Hijri line comes from HijriCalendar, so this check
            ' follows today's date.
            Dim Miladi = Now.Day & " " & NamMahMiladi(Now.Month) & " " & Now.Year
            Assert.Contains(" رخداد برای ", CStr(args(0)))
            Assert.Contains("</br>" & Miladi & "</br>" & h.GetDayOfMonth(Now) & " " & NamMahHijri(h.GetMonth(Now)) & " " & h.GetYear(Now), CStr(args(0)))
            ' 11 Dey 1404 = 1 January 2026 = 13 Rajab 1447
            For Each p In {("SalJary", 1404), ("MahJary", 10), ("RoozJary", 11)}
                ' The private fields are set by reflection to fix the day. A renamed field makes
                ' GetField return Nothing, and SetValue then throws.
                GetType(frmAbyat).GetField(p.Item1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(a, p.Item2)
            Next
            Seda(a, "AmadehKardanRokhdadha", args)
            Dim Matn = CStr(args(0))
            ' The count 2 comes right after the opening link and a "</br>".
            Assert.StartsWith("<a href='NegahDarandeh'></br>2 رخداد برای ", Matn)
            Assert.Contains("</br>1 ژانویه 2026</br>13 رجب 1447</br>", Matn)
            Assert.Contains("<a href=' https://fa.wikipedia.org/wiki/علی_بن_ابی_طالب'>ولادت امام علی، روز پدر</a>", Matn)
            Assert.Contains(">آغاز سال نو میلادی</a>", Matn)
            ' a file whose events have no links lists their text
            BaRokhdadBiLink(Sub() Seda(a, "AmadehKardanRokhdadha", args))
            ' With link-less events, the two texts follow each other separated only by "</br>".
            Assert.Contains("</br>ولادت امام علی، روز پدر</br>آغاز سال نو میلادی", CStr(args(0)))
        End Using
    End Sub

End Class
