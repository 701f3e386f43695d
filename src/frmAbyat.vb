' Shows a small right-to-left HTML panel in the bottom-right corner of the screen with the events
' and a verse for the current Persian date. On load, two HTML fragments are built. The event part
' converts the date to Hijri and Gregorian and looks up event lists in an XML file under three
' calendar keys. The verse part picks a book and verse from registry settings and library XML.
' After the page loads, each link gets an onclick handler and navigation is turned off, so clicks
' go to LinkClicked, which opens a tab of the main form or the wiki window.
Imports Microsoft.VisualBasic

Public Class frmAbyat

    ''' <summary>
    ''' The current Persian date is captured once, when the form is constructed, and the load path
    ''' and Wiki read these fields, so a form left open past midnight keeps the earlier day.
    ''' </summary>
    Dim ShamsiDate As New System.Globalization.PersianCalendar
    Dim SalJary As Integer = ShamsiDate.GetYear(Now)
    Dim MahJary As Integer = ShamsiDate.GetMonth(Now)
    Dim RoozJary As Integer = ShamsiDate.GetDayOfMonth(Now)
    ''' <summary>
    ''' Book and verse state kept between calls of AvardanAbyat: the stepping branch reopens
    ''' NamKetabEntekhaby and moves from ShomarehBayt, wrapping at TedadAbyat.
    ''' </summary>
    Dim NamKetabEntekhaby As String = Nothing
    Dim ShomarehBayt As Integer = Nothing
    Dim TedadAbyat As Integer = Nothing
    Private Sub FormOnTaskbar()
        ' WorkingArea excludes the taskbar, so subtracting the form size places the window flush
        ' in the bottom-right corner of the usable screen.
        Dim xscreen As Long = My.Computer.Screen.WorkingArea.Right - Me.Width
        Dim yscreen As Long = My.Computer.Screen.WorkingArea.Bottom - Me.Height
        Me.Location = New Point(xscreen, yscreen)
    End Sub

    Private Sub frmAbyat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Rokhdad As String = Nothing
        AmadehKardanRokhdadha(Rokhdad)
        Dim Abyat As String = Nothing
        AvardanAbyat(Abyat)
        ' The event block comes first and the verse is wrapped in an AbyatClick link; LinkClicked
        ' tells the links apart by these href words.
        Dim html As String = "<html dir=rtl><head><title>پنجره ابیات تقویم خورشیدی</title></head><body>" & _
            "<font face='Tahoma'>" & "<p>" & Rokhdad & "</p><a href='AbyatClick'>" & Abyat & "</a></font></body></html>"
        ' Navigation is allowed only while DocumentText loads; DocumentCompleted switches it off
        ' after hooking the links, so a click runs LinkClicked instead of leaving the page.
        wbAbyat.AllowNavigation = True
        wbAbyat.DocumentText = html
        FormOnTaskbar()
    End Sub

#Region "Rokhdadha"

    ''' <summary>
    ''' Builds the event block for the current date: the NegahDarandeh link start, the count line
    ''' from GerftanRokhdad, the Gregorian date, the Hijri day, month name and year, then the event
    ''' lines.
    ''' </summary>
    Private Sub AmadehKardanRokhdadha(ByRef rokh As String)
        Dim HijriSal As Integer = 0
        Dim HijriMah As Integer = 0
        Dim HijriRooz As Integer = 0
        TabdilShamsiBeHijriGhamary(SalJary, MahJary, RoozJary, HijriSal, HijriMah, HijriRooz)
        Dim MiladiTarikh As String = "</br>" & _
            ShamsiToMiladi(SalJary, MahJary, RoozJary, TypeKhoroji.ChandomNamMahSal4) & "</br>"
        Dim HijriTarikh As String = MiladiTarikh & HijriRooz.ToString & " " & NamMahHijri(HijriMah) & " " & HijriSal
        Dim strRokhdad, linkha As String
        GerftanRokhdad(SalJary, MahJary, RoozJary, strRokhdad, linkha)
        rokh = "<a href='NegahDarandeh'>" & strRokhdad & HijriTarikh & linkha
    End Sub

    Private Sub GerftanRokhdad(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer, ByRef tRokhdad As String, Optional ByRef linkha As String = Nothing)

        ' Any failing step is skipped. If rokhdadha is never filled, it stays Nothing and the
        ' zero-event text is shown.
        On Error Resume Next

        ' The events file is named after RokhdadEntekhaby, and the same name is the root and the
        ' prefix of every key element read below.
        openXml(MahlNasbBarnameh & "/Events/" & RokhdadEntekhaby & ".xml")

        wbAbyat.Tag = Sal & "/" & Mah & "/" & Rooz

        ' K1 keys a Shamsi date by two-digit month and day; month 1 day 5 gives the suffix _0105.
        Dim K1 As String = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & _
            Format(Mah, "00") & Format(Rooz, "00")
        Dim HMah As Integer = Nothing
        Dim HRooz As Integer = Nothing
        Dim MiladiMah As Integer = Nothing
        Dim MiladiRooz As Integer = Nothing
        Dim HSal As Integer = Nothing
        TabdilShamsiBeHijriGhamary(Sal, Mah, Rooz, HSal, HMah, HRooz)
        ' Hijri months are shifted by 12 into 13..24 so they cannot clash with Shamsi keys; Hijri
        ' month 9 day 1 gives _2101.
        HMah = HMah + 12
        Dim K2 As String = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & _
            Format(HMah, "00") & Format(HRooz, "00")
        HMah = Nothing
        HRooz = Nothing
        ' Gregorian months are shifted by 24 into 25..36, so March 21 gives _2721; one file can
        ' thus hold events of all three calendars.
        MiladiMah = CInt(ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Mah)) + 24
        MiladiRooz = ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Rooz)
        Dim K3 As String = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & _
            Format(MiladiMah, "00") & Format(MiladiRooz, "00")
        MiladiMah = Nothing
        MiladiRooz = Nothing
        Dim rokhdadha As String()
        Dim linkharokhdadha As String()


        ' Nove 1 means each event has a link and 0 means plain text; any other value reads
        ' nothing. The Tag then holds that flag in place of the date set above.
        Select Case ReadNode("/" & RokhdadEntekhaby & "/Info/Nove")
            Case 1
                ReadListRokhdadha(K1, K2, K3, rokhdadha, linkharokhdadha)
                wbAbyat.Tag = 1
            Case 0
                ReadListRokhdadhaBiWiki(K1, K2, K3, rokhdadha)
                wbAbyat.Tag = 0
        End Select

        K1 = Nothing
        K2 = Nothing
        K3 = Nothing
        ' linkha is ByRef and is appended to below, so it is cleared first.
        linkha = Nothing

        If IsArray(rokhdadha) Then
            Dim Rokhdad As String
            Dim i As Byte = Nothing
            ' linkharokhdadha is read at the same index as rokhdadha, so both arrays must list
            ' events in the same order.
            For Each Rokhdad In rokhdadha
                ' Events of a file without links (Nove 0) are listed as plain text.
                If IsArray(linkharokhdadha) Then
                    ' The href keeps a space before the link value; LinkClicked cuts eight
                    ' characters off the front of the href before passing the rest to Wiki.
                    linkha = linkha & "</br>" & _
                        "<a href=' " & linkharokhdadha(i) & "'>" & Rokhdad & "</a>"
                Else
                    linkha = linkha & "</br>" & Rokhdad
                End If
                i += 1
            Next

            'تعداد رخداد ها و نمایش پیغام هشدار آمیز
            tRokhdad = "</br>" & rokhdadha.Length.ToString & " رخداد برای " & _
                 TarikhShamsi(NoveKhoroji.ChandShanbehChandomNamMahWithMahSal4, Sal, Mah, Rooz)
        Else
            ' With no event list, the count line starts with 0 without a leading line break, and
            ' no event lines follow.
            linkha = ""
            tRokhdad = "0" & " رخداد برای " & _
                 TarikhShamsi(NoveKhoroji.ChandShanbehChandomNamMahWithMahSal4, Sal, Mah, Rooz)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the same three keys as GerftanRokhdad, but for the date captured when the form was
    ''' made, and hands them with the clicked address to the wiki window.
    ''' </summary>
    Private Sub Wiki(ByVal address As String)
        Dim Sal As Integer = SalJary, Mah As Integer = MahJary, Rooz As Integer = RoozJary

        Dim K1 As String = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & _
            Format(Mah, "00") & Format(Rooz, "00")
        Dim HMah As Integer = Nothing
        Dim HRooz As Integer = Nothing
        Dim MiladiMah As Integer = Nothing
        Dim MiladiRooz As Integer = Nothing
        Dim HSal As Integer = Nothing
        TabdilShamsiBeHijriGhamary(Sal, Mah, Rooz, HSal, HMah, HRooz)
        HMah = HMah + 12
        Dim K2 As String = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & _
            HMah.ToString("00") & HRooz.ToString("00")
        HMah = Nothing
        HRooz = Nothing
        MiladiMah = CInt(ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Mah)) + 24
        MiladiRooz = ShamsiToMiladi(Sal, Mah, Rooz, TypeKhoroji.Rooz)
        Dim K3 As String = "/" & RokhdadEntekhaby & "/" & RokhdadEntekhaby & "_" & _
            Format(MiladiMah, "00") & Format(MiladiRooz, "00")
        MiladiMah = Nothing
        MiladiRooz = Nothing

        frmWiki.AmadehSazi(address, K1, K2, K3, Nothing)
        frmWiki.Show()
    End Sub

    Private Sub LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' To get the element that fired the event, use:
        Dim element As HtmlElement = wbAbyat.Document.ActiveElement

        Dim hrefValue As String = element.GetAttribute("href")

        ' Substring tests in a fixed order: the date link, then the verse link; any other href is
        ' treated as an event link.
        If hrefValue.Contains("NegahDarandeh") = True Then
            frmMain.TabMain.SelectedTab = frmMain.TabPageTaghvimRooz
            frmMain.Show()
            frmMain.DatePicker1.Focus()
            Exit Sub
        End If

        If hrefValue.Contains("AbyatClick") = True Then
            frmMain.AvardanKetabHa()
            frmMain.TabMain.SelectedTab = frmMain.TabPageKetabKhaneh
            frmMain.Show()
            Exit Sub
        End If

        ' Drops the first eight characters of the href and passes the remainder to Wiki as the
        ' address.
        hrefValue = Mid(hrefValue, 9)

        Wiki(hrefValue)

    End Sub

#End Region

#Region "kitaab khaneh"

    ''' <summary>
    ''' Fills Abyat with a header and the lines M1..M4 of one verse. With AzKetab False it picks a
    ''' random book and verse; otherwise it reopens the last book and steps to the next verse, or
    ''' the previous one when Ghably is True.
    ''' </summary>
    Private Sub AvardanAbyat(ByRef Abyat As String, Optional ByVal AzKetab As Boolean = False, Optional ByVal Ghably As Boolean = False, Optional ByVal ShomarehBaytDarkhasty As Integer = 1)
        ' The book count and names live in the SunCalendarJaws registry settings under Library,
        ' names under keys 1..Tedad; a missing count reads as 0 and gives the instruction text.
        Dim TedadKitab As Integer = CInt(GetSetting("SunCalendarJaws", "Library", "Tedad", 0))

        If TedadKitab = 0 Then
            Abyat = "هیچ کتابخانه ای را انتخاب نکردید</br>" & _
                "برای انتخاب کتاب مسیر زیر را دنبال کنید" & _
                "کتابخانه</br>"
        ElseIf AzKetab = False Then
            Dim RandomKetab As Integer = RandomSelect(TedadKitab + 1, 1)
            ' A draw equal to TedadKitab + 1 is folded back onto the last book.
            If RandomKetab = TedadKitab + 1 Then RandomKetab = TedadKitab
            Dim Name As String = GetSetting("SunCalendarJaws", "Library", RandomKetab, "")
            NamKetabEntekhaby = Name
            openXml(MahlNasbBarnameh & "\Library\" & Name & ".xml")
            Abyat = Abyat & ReadNode("/" & Name & "/info/Crative") & "</br>"
            TedadAbyat = CInt(ReadNode("/" & Name & "/info/Tedad"))
            ' This local shadows the field, so the chosen number is copied into Me.ShomarehBayt
            ' for later stepping.
            Dim ShomarehBayt As Integer = RandomSelect(TedadAbyat, 1)
            Me.ShomarehBayt = ShomarehBayt
            ' A verse is the element named after the book plus its number; book X verse 7 is read
            ' from /X/X7/M1 through /X/X7/M4.
            Abyat = Abyat & ReadNode("/" & Name & "/" & Name & ShomarehBayt & "/M1") & "</br>"
            Abyat = Abyat & ReadNode("/" & Name & "/" & Name & ShomarehBayt & "/M2") & "</br>"
            Abyat = Abyat & ReadNode("/" & Name & "/" & Name & ShomarehBayt & "/M3") & "</br>"
            Abyat = Abyat & ReadNode("/" & Name & "/" & Name & ShomarehBayt & "/M4") & "</br>"
        Else
            openXml(MahlNasbBarnameh & "\Library\" & NamKetabEntekhaby & ".xml")
            Abyat = Abyat & ReadNode("/" & NamKetabEntekhaby & "/info/Crative") & "</br>"
            TedadAbyat = CInt(ReadNode("/" & NamKetabEntekhaby & "/info/Tedad"))
            Dim ShomarehBayt As Integer = Nothing
            ' Stepping wraps around: with 50 verses, next after 50 is 1 and previous before 1 is
            ' 50.
            If Ghably = False Then
                ShomarehBayt = Me.ShomarehBayt + 1
                If ShomarehBayt > TedadAbyat Then ShomarehBayt = 1
            Else
                ShomarehBayt = Me.ShomarehBayt - 1
                If ShomarehBayt < 1 Then ShomarehBayt = TedadAbyat
            End If
            ' Only a requested number of 0 keeps the stepped verse; any other value, including the
            ' default 1, overrides it, so a caller that wants to step must pass 0.
            If ShomarehBaytDarkhasty = 0 Then
                Me.ShomarehBayt = ShomarehBayt
            Else
                Me.ShomarehBayt = ShomarehBaytDarkhasty
                ShomarehBayt = Me.ShomarehBayt
            End If

            Abyat = Abyat & ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & ShomarehBayt & "/M1") & "</br>"
            Abyat = Abyat & ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & ShomarehBayt & "/M2") & "</br>"
            Abyat = Abyat & ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & ShomarehBayt & "/M3") & "</br>"
            Abyat = Abyat & ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & ShomarehBayt & "/M4") & "</br>"
        End If

        Application.DoEvents()
    End Sub

#End Region

#Region "Click link"

    Private Sub wbAbyat_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbAbyat.DocumentCompleted
        ' The document is now loaded into the WebBrowser control.
        For Each element As HtmlElement In wbAbyat.Document.Links
            ' Attach the event handler to the client side onclick event:
            element.AttachEventHandler("onclick", AddressOf LinkClicked)
        Next
        wbAbyat.AllowNavigation = False
    End Sub

#End Region

#Region "Keyboard"

    Private Sub wbAbyat_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles wbAbyat.PreviewKeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens the library window topic of help.chm in the program folder.
            Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "PanjrehKetab.htm")
        End If

        If e.KeyCode = Keys.Escape Then
            ' Disposing the form closes the window and releases it together with its browser
            ' control.
            Me.Dispose()
        End If
    End Sub

#End Region

End Class
