Imports System.IO 'کتابخانه ورودی خروجی
Imports System.Xml

Imports WMPLib

Partial Public Class frmMain

    Private Sub PerviewKeyDownTaghvimRooz(ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)

        Select Case e.KeyCode
            Case Keys.Space
                DatePicker1.Focus()
            Case Keys.Enter
                ' Shift+Enter is sent again after focus moves, so the date picker handles it
                ' instead of the browser.
                If e.Shift Then
                    DatePicker1.Focus()
                    SendKeys.Send("+{Enter}")
                End If
        End Select
    End Sub

    'قرائت و تبدیل رخدادها به قالب و گویایی html تقویم روزانه
    ''' <summary>قرائت و تبدیل رخدادها به قالب و گویایی html تقویم روزانه</summary>
    Private Sub GerftanRokhdad(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer, ByRef tRokhdad As String, ByRef linkha As String)
        ' Any error from here on is skipped. If reading fails, rokhdadha stays Nothing and the
        ' page reports zero events.
        On Error Resume Next
        openXml(MahlNasbBarnameh & "/Events/" & RokhdadEntekhaby & ".xml")

        ' The tag is overwritten with 1 or 0 below when Nove is read.
        wbTaghvimRooz.Tag = Sal & "/" & Mah & "/" & Rooz

        Dim K1 As String
        K1 = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & Format(Mah, "00") & Format(Rooz, "00")
        Dim SalHijri, MahHijri, RoozHijri, MahMiladi, RoozMiladi As Integer

        'دریافت تاریخ هجری
        SalHijri = 0
        MahHijri = 0
        RoozHijri = 0
        TabdilShamsiBeHijriGhamary(Sal, Mah, Rooz, SalHijri, MahHijri, RoozHijri)
        ' Adding 12 lifts the lunar month above the solar months of K1: 1 to 12 becomes 13 to 24,
        ' so a lunar key such as "_1305" cannot collide with a solar key such as "_0105".
        MahHijri = MahHijri + 12

        Dim K2 As String
        K2 = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & Format(MahHijri, "00") & Format(RoozHijri, "00")

        'تاریخ شروع برای جستجو رخدادهای ماه جاری یازده ماه جلوتر
        'تاریخ پایان برای جستجو رخدادهای ماه جاری یک ماه عقب‌تر
        MahHijri = 0
        RoozHijri = 0
        'تاریخ برای جستجو رخدادهای ماه جاری یازده ماه عقب‌تر
        MahMiladi = ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Mah) + 24
        'تاریخ برای جستجو رخدادهای ماه جاری یک ماه جلوتر
        RoozMiladi = ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Rooz)
        Dim K3 As String
        K3 = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & Format(MahMiladi, "00") & Format(RoozMiladi, "00")

        'تاریخ برای جستجو رخدادهای پیش از 11 ماه عقبتر
        MahMiladi = 0
        RoozMiladi = 0

        Dim rokhdadha() As String = Nothing
        Dim linkharokhdadha() As String = Nothing
        ' Nove 1 means events have links and Nove 0 means they have none. Any other value leaves
        ' rokhdadha empty.
        Select Case ReadNode("/" & RokhdadEntekhaby & "/Info/Nove")
            Case 1
                ReadListRokhdadha(K1, K2, K3, rokhdadha, linkharokhdadha)
                wbTaghvimRooz.Tag = 1
            Case 0
                ReadListRokhdadhaBiWiki(K1, K2, K3, rokhdadha)
                wbTaghvimRooz.Tag = 0
        End Select
        K1 = Nothing
        K2 = Nothing
        K3 = Nothing
        linkha = Nothing
        If IsArray(rokhdadha) Then
            Dim i As Byte = 0
            For Each r As String In rokhdadha
                ' Events of a file without links (Nove 0) are listed as plain text.
                If IsArray(linkharokhdadha) Then
                    linkha += "</br><a href=' " & linkharokhdadha(i) & "'>" & r & "</a>"
                Else
                    linkha += "</br>" & r
                End If
                i += 1
            Next
            tRokhdad = "</br>" & rokhdadha.Length.ToString() & " رخداد برای " & TarikhShamsi(NoveKhoroji.ChandomNamMahSal4, Sal, Mah, Rooz)
        Else
            linkha = ""
            tRokhdad = "0 رخداد برای " & TarikhShamsi(NoveKhoroji.ChandomNamMahSal4, Sal, Mah, Rooz)

        End If
    End Sub

    ''' <summary>قرائت و تبدیل پیام به قالب و گویایی html تقویم روزانه</summary>
    Private Sub GerftanPayamhayRoozEntekhaby(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Byte, ByRef TedadPayamha As Integer, ByRef LinkPayamHa As String)
        ' GetAllSettings returns a two-column array of key and value, or no array when nothing is
        ' saved.
        Dim Tanzimat As Object = GetAllSettings("SunCalendarJaws", "Events")
        Dim tsplit() As String
        Dim txtpayam As String
        Dim param() As String
        Dim param2() As String
        'بازیابی ثبت پیام ها
        If Not IsArray(Tanzimat) Then
            ' TedadPayamha is only ever added to, so the caller must set it to zero first.
            ' LinkPayamHa is left as the caller passed it on this path.
            TedadPayamha = 0
            Exit Sub
        Else
            LinkPayamHa = Nothing
            ' A zero part stands for today's date in that field.
            If Sal = 0 Then Sal = ShamsiDate.GetYear(Now)
            If Mah = 0 Then Mah = ShamsiDate.GetMonth(Now)
            If Rooz = 0 Then Rooz = ShamsiDate.GetDayOfMonth(Now)
            'تاریخ را به میلادی تبدیل میکنیم تا با تاریخ پیام آتی مقایسه شود
            Dim tDate As New System.DateTime(Sal, Mah, Rooz, New Globalization.PersianCalendar)
            Dim t1, t2 As Date
            Dim L, i As Integer
            ' On a two-dimensional array, LBound and UBound give the bounds of the rows.
            L = LBound(Tanzimat)
            Dim UB As Integer
            UB = UBound(Tanzimat)
            For i = L To UB
                ' The setting key is split on "-" into four fields: 0 is kept in the link, 1 is
                ' the repeat mode from 0 to 4, 2 is the start date and 3 is the end date. The
                ' dates are day/month/year, so param(2) is the year.
                tsplit = Split(Tanzimat(i, 0), "-")
                param = Split(tsplit(2), "/")
                t1 = New System.DateTime(param(2), param(1), param(0), New Globalization.PersianCalendar)
                param2 = Split(tsplit(3), "/")
                t2 = New System.DateTime(param2(2), param2(1), param2(0), New Globalization.PersianCalendar)
                ' The start and end dates are both inclusive. Reminders outside that range are
                ' skipped before the repeat rule is checked.
                If tDate < t1 OrElse tDate > t2 Then
                    Continue For
                Else
                    'تبدیل و نمایش تکرار پیام با توجه به حالت تکرار آن:
                    txtpayam = Nothing
                    Select Case tsplit(1)
                        Case "0" '"بدون تکرار"
                            txtpayam = "vpayam:" & Tanzimat(i, 1) & "|" & tsplit(0) & "|" & tsplit(2) & "|" & tsplit(3) & "|" & "هرگز"
                            LinkPayamHa += "</br><a href=' " & txtpayam & "'>" & Tanzimat(i, 1) & "-" & "پیام بدون تکرار" & "</a>"
                            TedadPayamha += 1
                        Case "1" '"روزانه"
                            txtpayam = "vpayam:" & Tanzimat(i, 1) & "|" & tsplit(0) & "|" & tsplit(2) & "|" & tsplit(3) & "|" & "روزانه"
                            LinkPayamHa += "</br><a href=' " & txtpayam & "'>" & Tanzimat(i, 1) & "-" & "روزانه" & "</a>"
                            TedadPayamha += 1
                        Case "2" '"هفتگی"
                            ' A weekly reminder shows only on the same weekday as its start date.
                            If Weekday(tDate, FirstDayOfWeek.Saturday) = Weekday(t1, FirstDayOfWeek.Saturday) Then
                                txtpayam = "vpayam:" & Tanzimat(i, 1) & "|" & tsplit(0) & "|" & tsplit(2) & "|" & tsplit(3) & "|" & "هفتگی"
                                LinkPayamHa += "</br><a href=' " & txtpayam & "'>" & Tanzimat(i, 1) & "-" & "هفتگی" & "</a>"
                                TedadPayamha += 1
                            End If
                        Case "3" '"ماهانه"
                            ' This matches the start date's day of the month. A start on day 31
                            ' never appears in months 7 to 12, which have at most 30 days.
                            If ShamsiDate.GetDayOfMonth(tDate) = CInt(param(0)) Then
                                txtpayam = "vpayam:" & Tanzimat(i, 1) & "|" & tsplit(0) & "|" & tsplit(2) & "|" & tsplit(3) & "|" & "ماهانه"
                                LinkPayamHa += "</br><a href=' " & txtpayam & "'>" & Tanzimat(i, 1) & "-" & "ماهانه" & "</a>"
                                TedadPayamha += 1
                            End If
                        Case "4" '"سالانه"
                            ' Only the last Persian month varies in length, so a day of the year
                            ' always falls on the same month and day. A reminder starting on day
                            ' 366 therefore appears only in leap years.
                            If ShamsiDate.GetDayOfYear(tDate) = ShamsiDate.GetDayOfYear(t1) Then
                                txtpayam = "vpayam:" & Tanzimat(i, 1) & "|" & tsplit(0) & "|" & tsplit(2) & "|" & tsplit(3) & "|" & "سالانه"
                                LinkPayamHa += "</br><a href=' " & txtpayam & "'>" & Tanzimat(i, 1) & "-" & "سالانه" & "</a>"
                                TedadPayamha += 1
                            End If
                    End Select
                End If
            Next
        End If


    End Sub

    'باز کردن معادل های برخی رخدادها
    ''' <summary>باز کردن معادل های برخی رخدادها</summary>
    Private Sub Wiki(ByVal address As String)
        Dim K1 As String
        Dim K2 As String
        Dim K3 As String
        Dim Sal As Integer = DatePicker1.SalEntekhaby
        Dim Mah As Integer = DatePicker1.MahEntekhaby
        Dim Rooz As Integer = DatePicker1.RoozEntekhaby
        K1 = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & Format(Mah, "00") & Format(Rooz, "00")
        Dim SalHijri, MahHijri, RoozHijri, MahMiladi, RoozMiladi As Integer

        'دریافت تاریخ هجری
        SalHijri = 0
        MahHijri = 0
        RoozHijri = 0
        TabdilShamsiBeHijriGhamary(Sal, Mah, Rooz, SalHijri, MahHijri, RoozHijri)
        MahHijri = MahHijri + 12
        K2 = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & MahHijri.ToString("00") & RoozHijri.ToString("00")

        'تاریخ شروع برای جستجو رخدادهای ماه جاری یازده ماه جلوتر
        'تاریخ پایان برای جستجو رخدادهای ماه جاری یک ماه عقب‌تر
        MahHijri = 0
        RoozHijri = 0
        'تاریخ برای جستجو رخدادهای ماه جاری یازده ماه عقب‌تر
        MahMiladi = ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Mah) + 24
        'تاریخ برای جستجو رخدادهای ماه جاری یک ماه جلوتر
        RoozMiladi = ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Rooz)
        K3 = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & Format(MahMiladi, "00") & Format(RoozMiladi, "00")

        'تاریخ برای جستجو رخدادهای پیش از 11 ماه عقبتر
        MahMiladi = 0
        RoozMiladi = 0

        frmWiki.AmadehSazi(address, K1, K2, K3, Nothing)
        frmWiki.Show()
    End Sub

    ''' <summary>کلیک پیوند در تقویم روزانه</summary>
    Private Sub LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        'clicked link on page
        Dim currentElement As HtmlElement = wbTaghvimRooz.Document.ActiveElement
        Dim hrefValue As String = currentElement.GetAttribute("href")
        Dim i As Integer

        ' The summary link only sends focus back to the date picker.
        If hrefValue.Contains("NegahDarandeh") Then
            DatePicker1.Focus()
            Exit Sub
        ElseIf hrefValue.Contains("vpayam:") Then
            GetListPaymha()
            ' Starting at position 8 drops the seven characters of "vpayam:". The index found in
            ' the autocomplete list is then used to pick the ListView item, so GetListPaymha must
            ' fill both in the same order.
            i = txtJostejoo.AutoCompleteCustomSource.IndexOf(Mid$(hrefValue, 8))
            TabMain.SelectedTab = TabPageSabtPayam
            TabPageSabtPayam.Focus()
            lstPayamha.Focus()
            ' This lets the tab switch finish before an item is selected.
            Application.DoEvents()
            lstPayamha.Items(i).Selected = True
            Virayesh()
            Exit Sub
        Else
            ' This drops the first eight characters of the href before the rest is handed to Wiki.
            hrefValue = Mid$(hrefValue, 9)
            Wiki(hrefValue)
        End If
    End Sub

    ''' <summary>تبدیل تاریخ تقویم روزانه به تعیین ابتدا و انتهای ثبت پیام</summary>
    Private Sub DatePicker1_BoroBePayamGozary(ByVal s As Integer, ByVal m As Integer, ByVal r As Integer) Handles DatePicker1.BoroBePayamGozary
        ' The tab is shown first: the date pickers on it load, and so reset to today, when first shown.
        TabMain.SelectedTab = TabPageSabtPayam
        ' A new reminder starts and ends on the chosen day until the user changes it.
        dtPayanPayam.BoroBeTarikh(s, m, r)
        dtShoroPayam.BoroBeTarikh(s, m, r)
        GetListPaymha()
        TabPageSabtPayam.Focus()
        txtPayam.Focus()
    End Sub

    'نمایش راهنمای "فرم تقویم روزانه"
    ''' <summary>نمایش راهنمای "فرم تقویم روزانه"</summary>
    Private Sub DatePicker1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles DatePicker1.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "DatePicker.htm")
    End Sub

    'تغییر تاریخ از مقادیر خور و ماه و سال
    ''' <summary>تغییر تاریخ از مقادیر خور و ماه و سال</summary>
    Private Sub DatePicker1_TaghirTarikh(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer) Handles DatePicker1.TaghirTarikh
        Dim Matn, tRokhdad, tPayam, linkha As String
        Dim TedadPayamha As Integer
        Dim SalHijri, MahHijri, RoozHijri As Integer
        SalHijri = 0
        MahHijri = 0
        RoozHijri = 0
        TabdilShamsiBeHijriGhamary(DatePicker1.SalEntekhaby, DatePicker1.MahEntekhaby, DatePicker1.RoozEntekhaby, SalHijri, MahHijri, RoozHijri)
        Dim t1 As String
        t1 = " برای" & TarikhShamsi(NoveKhoroji.ChandomNamMahSal4, DatePicker1.SalEntekhaby, DatePicker1.MahEntekhaby, DatePicker1.RoozEntekhaby) & " برابر"
        Matn = "</br>" & ShamsiToMiladi(DatePicker1.SalEntekhaby, DatePicker1.MahEntekhaby, DatePicker1.RoozEntekhaby, TypeKhoroji.ChandomNamMahSal4) & "</br>" & RoozHijri.ToString & " " & NamMahHijri(MahHijri) & " " & SalHijri
        tRokhdad = Nothing
        linkha = Nothing
        GerftanRokhdad(DatePicker1.SalEntekhaby, DatePicker1.MahEntekhaby, DatePicker1.RoozEntekhaby, tRokhdad, linkha)
        TedadPayamha = Nothing
        tPayam = Nothing
        GerftanPayamhayRoozEntekhaby(DatePicker1.SalEntekhaby, DatePicker1.MahEntekhaby, CByte(DatePicker1.RoozEntekhaby), TedadPayamha, tPayam)
        If TedadPayamha = 0 Then
            tRokhdad = tRokhdad & " برابر"
        Else
            ' The word "رخداد" in the event summary is expanded to also give the message count.
            tRokhdad = Replace(tRokhdad, "رخداد", "رخداد و " & TedadPayamha.ToString & " پیام")

        End If

        ' Navigation stays on only while the new DocumentText loads. It is turned off again after
        ' the links are wired.
        wbTaghvimRooz.AllowNavigation = True
        Dim html As String
        html = "<html dir=rtl><head><title>معادل ها ،رخدادها،پیام ها</title></head><body><font face='Tahoma'><p>معادل ها ،رخدادها،پیام ها</p><a href='NegahDarandeh'>" & tRokhdad & Matn & linkha & tPayam & "</font></body></html>"
        wbTaghvimRooz.DocumentText = html
    End Sub

    Private Sub WebBrowserTaghvimRooz_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles wbTaghvimRooz.GotFocus
        ' This moves focus into the page itself, so keyboard and screen-reader reading starts in
        ' the content.
        wbTaghvimRooz.Document.Focus()

    End Sub

    'آماده کردن پیوندهای وب در دی اچ تی ام ال برای افزودن تابع رویداد کلیک
    Private Sub WebBrowserTaghvimRooz_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbTaghvimRooz.DocumentCompleted
        Dim links As HtmlElementCollection = wbTaghvimRooz.Document.Links

        For Each link As HtmlElement In links
            'Add handler to code for all links
            link.AttachEventHandler("onclick", AddressOf LinkClicked)
        Next
        ' With navigation off, clicking a link runs LinkClicked instead of leaving the page.
        wbTaghvimRooz.AllowNavigation = False

    End Sub

    'کلید های کاربردی در تقویم روزانه
    ''' <summary>کلید های کاربردی در تقویم روزانه</summary>
    Private Sub wbTaghvimRooz_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles wbTaghvimRooz.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "RokhdadhaVaMoadelHa.htm")
        End Select
    End Sub

    Private Sub lstMoadelTaghvimRooz_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs)
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "MoadelTarikh.htm")
    End Sub

    Private Sub lstMoadelTaghvimRooz_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lstMoadelTaghvimRooz_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)
        ' Ctrl+A is left to the control's own select-all.
        If e.Control = True AndAlso e.KeyCode = Keys.A Then Exit Sub
        PerviewKeyDownTaghvimRooz(e)
    End Sub

    Private Sub TabPageTaghvimRooz_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles TabPageTaghvimRooz.PreviewKeyDown
        PerviewKeyDownTaghvimRooz(e)
    End Sub
End Class
