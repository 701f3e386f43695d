' Provides the handlers for several tabs of the main form: searching stored message entries,
' opening help topics, converting a date between calendars, and filling the library list from XML
' files. The date converter runs in a fixed order: the combo box handler pre-fills today's date,
' btnTabdil_Click checks the typed date with BarrasyTarikhVorodyMobadel, and only then builds
' three display lines through the DateConvertor helpers. The Enter key in any of the three number
' boxes runs the same conversion. The search reads its data from the search box's own
' AutoCompleteCustomSource, so that list must already hold the pipe-delimited entries.
Imports System.Globalization
Imports System.Math
Imports System.IO
Imports System.Xml
Imports System.Windows.Forms

Partial Public Class frmMain


    ''' <summary>
    ''' Searches the entries held in the search box's autocomplete source and lists the matching
    ''' ones; blank input lists every entry instead. Each entry must split on "|" into at least five
    ''' fields, since fields 0 to 4 become the item text and four subitems; a shorter entry makes
    ''' the indexing throw.
    ''' </summary>
    Private Sub btnJostejooPayamha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJostejooPayamha.Click
        If Trim(txtJostejoo.Text) <> "" Then
            Dim steJostejo As String = txtJostejoo.Text
            lstPayamha.Items.Clear()
            If txtJostejoo.AutoCompleteCustomSource.Count <> -1 Then
                Dim autoCompleteCustomValue As String = Nothing
                Dim autoCompleteCustomValue2 As String = Nothing
                Dim It() As String = Nothing
                For i As Integer = 0 To txtJostejoo.AutoCompleteCustomSource.Count - 1
                    autoCompleteCustomValue = txtJostejoo.AutoCompleteCustomSource.Item(i)
                    ' Pipes are turned into spaces only for the match test, so a search term can
                    ' run across two adjacent fields; the unchanged entry is what gets split
                    ' below.
                    autoCompleteCustomValue2 = Replace(autoCompleteCustomValue, "|", " ")
                    ' InStr with vbTextCompare ignores case and returns a 1-based position, so any
                    ' nonzero result counts as a match. For example, "ab" against "xAb c" returns
                    ' 2.
                    If InStr(1, autoCompleteCustomValue2, steJostejo, vbTextCompare) Then
                        It = Split(autoCompleteCustomValue, "|")
                        Dim mItem As New System.Windows.Forms.ListViewItem(It(0), 0)

                        mItem.SubItems.Add(It(1))
                        mItem.SubItems.Add(It(2))
                        mItem.SubItems.Add(It(3))
                        mItem.SubItems.Add(It(4))
                        lstPayamha.Items.AddRange(New System.Windows.Forms.ListViewItem() {mItem})

                    End If
                Next
            End If
        Else
            ' Blank or whitespace-only input lists every entry, then finishes here with the same
            ' result handling as below, so the shared block after End If runs only for a real
            ' search.
            lstPayamha.Items.Clear()
            Dim It() As String = Nothing
            Dim autoCompleteCustomValue As String = Nothing
            For i As Integer = 0 To txtJostejoo.AutoCompleteCustomSource.Count - 1
                autoCompleteCustomValue = txtJostejoo.AutoCompleteCustomSource.Item(i)
                It = Split(autoCompleteCustomValue, "|")
                Dim mItem As New System.Windows.Forms.ListViewItem(It(0), 0)
                mItem.SubItems.Add(It(1))
                mItem.SubItems.Add(It(2))
                mItem.SubItems.Add(It(3))
                mItem.SubItems.Add(It(4))
                lstPayamha.Items.AddRange(New System.Windows.Forms.ListViewItem() {mItem})
            Next
            ' With no entries at all, the user gets a not-found notice, GetListPaymha is called
            ' and focus goes back to the search box.
            If lstPayamha.Items.Count = 0 Then
                MessageBox.Show("نتیجه یافت نشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                GetListPaymha()
                txtJostejoo.Focus()
            Else
                ' Selecting the first row and sending Tab moves keyboard focus on from the button,
                ' so the user can work with the results at once.
                lstPayamha.Items.Item(0).Selected = True
                SendKeys.Send("{Tab}")
            End If
            Exit Sub
        End If
        If lstPayamha.Items.Count = 0 Then
            MessageBox.Show("نتیجه یافت نشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            GetListPaymha()
            txtJostejoo.Focus()
        Else
            lstPayamha.Items.Item(0).Selected = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub nudSaat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSaat.GotFocus
        ' Selects the first two characters when the box gets focus, so typing a two-digit hour
        ' replaces the old value instead of adding to it.
        nudSaat.Select(0, 2)
    End Sub

    Private Sub nudDaghigheh_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDaghigheh.GotFocus
        nudDaghigheh.Select(0, 2)
    End Sub

    ''' <summary>
    ''' Each HelpRequested handler opens help.chm from the application's startup folder at a fixed
    ''' topic, grouped by tab: message entry, message management, or the date converter.
    ''' </summary>
    Private Sub TabPageSabtPayam_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles TabPageSabtPayam.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "PayamGozary.htm")
    End Sub


    Private Sub btnSabt_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnSabt.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub nudSaat_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles nudSaat.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub nudDaghigheh_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles nudDaghigheh.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub dtShoroPayam_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles dtShoroPayam.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub chTekrarNaMahdood_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles chTekrarNaMahdood.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub dtPayanPayam_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles dtPayanPayam.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "SabtPayam.htm")
    End Sub

    Private Sub txtJostejoo_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtJostejoo.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "ModiryatPayamha.htm")
    End Sub

    Private Sub btnJostejooPayamha_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnJostejooPayamha.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "ModiryatPayamha.htm")
    End Sub
    ''' <summary>
    ''' Checks a year, month and day by building a DateTime in the calendar chosen by noveTaghvim (0
    ''' Persian, 1 Gregorian, 2 Hijri, 3 Hebrew). The DateTime constructor throws for a day, month
    ''' or year the calendar does not have, and that exception becomes False. For example, 2021/2/29
    ''' in case 1 fails and 2020/2/29 passes. Any other index returns False. The function has no
    ''' declared return type, so the Boolean comes back as an Object.
    ''' </summary>
    Private Function BarrasyTarikhVorodyMobadel(ByVal s As Integer, ByVal m As Integer, ByVal r As Integer, ByVal noveTaghvim As Byte)
        Select Case noveTaghvim
            Case 0
                Try
                    Dim tarikh As DateTime = New DateTime(s, m, r, New PersianCalendar)
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            Case 1
                Try
                    Dim tarikh As DateTime = New DateTime(s, m, r, New GregorianCalendar)
                    Return True
                Catch ex As Exception
                    Return False
                End Try

            Case 2
                Try
                    Dim tarikh As DateTime = New DateTime(s, m, r, New HijriCalendar)
                    Return True
                Catch ex As Exception
                    Return False
                End Try

            Case 3
                Try
                    Dim tarikh As DateTime = New DateTime(s, m, r, New HebrewCalendar)
                    Return True
                Catch ex As Exception
                    ' Only the Hebrew case shows the exception text to the user before returning
                    ' False.
                    MsgBox(ex.Message)
                    Return False
                End Try

            Case Else
                Return False

        End Select

    End Function

    Private Sub btnTabdil_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnTabdil.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "MobadelTarikh.htm")
    End Sub

    ''' <summary>
    ''' Converts the date in the three number boxes from the calendar picked in cmbTabdilAz and
    ''' fills the result list. The date must pass BarrasyTarikhVorodyMobadel first, because the
    ''' DateTime constructors below would otherwise throw.
    ''' </summary>
    Private Sub btnTabdil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTabdil.Click
        Dim Sal As Integer = Convert.ToInt32(NumericUpDownSal.Value)
        Dim Mah As Integer = Convert.ToInt32(NumericUpDownMah.Value)
        Dim Roz As Integer = Convert.ToInt32(NumericUpDownRooz.Value)
        If BarrasyTarikhVorodyMobadel(Sal, Mah, Roz, cmbTabdilAz.SelectedIndex) = False Then
            MessageBox.Show("تاریخ ورودی معتبر نمی باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            ' The weekday names are stored from Saturday through Friday, matching Weekday with
            ' FirstDayOfWeek.Saturday, which returns 1 for Saturday up to 7 for Friday. A Friday
            ' therefore gives 7 and uses index 6.
            Dim ArrRooz(6) As String
            ArrRooz(0) = "شنبه"
            ArrRooz(1) = "یکشنبه"
            ArrRooz(2) = "دوشنبه"
            ArrRooz(3) = "سه شنبه"
            ArrRooz(4) = "چهارشنبه"
            ArrRooz(5) = "پنج شنبه"
            ArrRooz(6) = "جمعه"
            Dim RoozHafteh As Integer = -1
            Dim NamRoozHafteh As String = Nothing
            Dim SattrTarikhShamsi As String = Nothing
            Dim SattrTarikhHejri As String = Nothing
            Dim SattrTarikhMiladi As String = Nothing
            Select Case cmbTabdilAz.SelectedIndex
                Case 0
                    ' A DateTime built with a calendar object marks the same day on the common
                    ' timeline, so Weekday works the same whatever calendar the input came from.
                    Dim tarikhMiladi As DateTime = New DateTime(Sal, Mah, Roz, New PersianCalendar)
                    RoozHafteh = Weekday(tarikhMiladi, FirstDayOfWeek.Saturday)

                    ' The weekday's name and a space start all three output lines.
                    NamRoozHafteh = ArrRooz(RoozHafteh - 1) & " "
                    SattrTarikhShamsi = NamRoozHafteh & Roz.ToString & " " & AllShamsiDateType.NamMahShamsi(Mah) & " " & Sal.ToString
                    ' The Hijri result takes the shared adjustment
                    ' MoteghayerhayEshteraky.AdjustHijriDate and comes back already formatted. An
                    ' empty result is kept as it is, with no weekday prefix, so that line shows
                    ' empty.
                    Dim NatijehHejri As String = DateConvertor.ShamsiToHejri(Sal, Mah, Roz, _
                                                                         MoteghayerhayEshteraky.AdjustHijriDate, _
                                                                         DateConvertor.TypeKhoroji.ChandomNamMahSal4)
                    If NatijehHejri <> "" Then
                        SattrTarikhHejri = NamRoozHafteh & NatijehHejri
                    Else
                        SattrTarikhHejri = NatijehHejri
                    End If
                    Dim Natijeh As String = DateConvertor.ShamsiToMiladi(Sal, Mah, Roz, _
                                                                  DateConvertor.TypeKhoroji.ChandomNamMahSal4)
                    If Natijeh <> "" Then
                        SattrTarikhMiladi = NamRoozHafteh & Natijeh
                    Else

                        SattrTarikhMiladi = Natijeh
                    End If
                Case 1
                    Dim tarikhMiladi As DateTime = New DateTime(Sal, Mah, Roz, New GregorianCalendar)
                    RoozHafteh = Weekday(tarikhMiladi, FirstDayOfWeek.Saturday)

                    NamRoozHafteh = ArrRooz(RoozHafteh - 1) & " "
                    SattrTarikhMiladi = NamRoozHafteh & Roz.ToString & " " & DateConvertor.NamMahMiladi(Mah) & " " & Sal.ToString
                    ' MiladiToHijri returns a slash-separated string. The code puts its first
                    ' field in the day position, turns the second into a month name and pads the
                    ' third to four digits. For example, "5/9/45" becomes "5 <month-9 name> 0045"
                    ' after the weekday.
                    Dim NatijehHejri As String = DateConvertor.MiladiToHijri(Sal, Mah, Roz, _
                                                                         MoteghayerhayEshteraky.AdjustHijriDate)
                    If NatijehHejri <> "" Then
                        Dim arr() As String = Split(NatijehHejri, "/")
                        SattrTarikhHejri = NamRoozHafteh & arr(0) & " " & DateConvertor.NamMahHijri(CInt(arr(1))) & " " & Format(CInt(arr(2)), "0000")
                    Else
                        SattrTarikhHejri = NatijehHejri
                    End If
                    ' The Shamsi line is built with the same three-field layout, taking the month
                    ' name from AllShamsiDateType.NamMahShamsi.
                    Dim Natijeh As String = DateConvertor.MiladiToShamsi(Sal, Mah, Roz)
                    If Natijeh <> "" Then
                        Dim arr() As String = Split(Natijeh, "/")
                        SattrTarikhShamsi = NamRoozHafteh & arr(0) & " " & AllShamsiDateType.NamMahShamsi(CInt(arr(1))) & " " & Format(CInt(arr(2)), "0000")
                    Else
                        SattrTarikhShamsi = Natijeh
                    End If
                Case 2
                    ' The Hijri input line is built straight from the typed numbers. The other two
                    ' calendars come from DateConvertor results split on "/" as in case 1.
                    Dim tarikhMiladi As DateTime = New DateTime(Sal, Mah, Roz, New HijriCalendar)
                    RoozHafteh = Weekday(tarikhMiladi, FirstDayOfWeek.Saturday)
                    NamRoozHafteh = ArrRooz(RoozHafteh - 1) & " "
                    SattrTarikhHejri = NamRoozHafteh & Roz.ToString & " " & DateConvertor.NamMahHijri(Mah) & " " & Sal.ToString
                    Dim Natijeh As String = DateConvertor.HijriToMiladi(Sal, Mah, Roz)
                    If Natijeh <> "" Then
                        Dim arr() As String = Split(Natijeh, "/")
                        SattrTarikhMiladi = NamRoozHafteh & arr(0) & " " & DateConvertor.NamMahMiladi(CInt(arr(1))) & " " & Format(CInt(arr(2)), "0000")
                    Else
                        SattrTarikhMiladi = Natijeh
                    End If
                    Natijeh = DateConvertor.HijriToShamsi(Sal, Mah, Roz)
                    If Natijeh <> "" Then
                        Dim arr() As String = Split(Natijeh, "/")
                        SattrTarikhShamsi = NamRoozHafteh & arr(0) & " " & AllShamsiDateType.NamMahShamsi(CInt(arr(1))) & " " & Format(CInt(arr(2)), "0000")
                    Else
                        SattrTarikhShamsi = Natijeh
                    End If
            End Select
            ' The three lines always go in the same order, Shamsi, Gregorian and Hijri, whatever
            ' the source calendar, so the input date appears at its own calendar's position.
            lstJavabMoadelMobadel.Items.Clear()
            lstJavabMoadelMobadel.Items.Add(SattrTarikhShamsi)
            lstJavabMoadelMobadel.Items.Add(SattrTarikhMiladi)
            lstJavabMoadelMobadel.Items.Add(SattrTarikhHejri)
            If lstJavabMoadelMobadel.Visible = False Then
                lstJavabMoadelMobadel.Visible = True
            End If
            ' Selecting every line and focusing the list leaves the whole result ready to copy.
            For i As Integer = 0 To lstJavabMoadelMobadel.Items.Count - 1
                lstJavabMoadelMobadel.SetSelected(i, True)
            Next

            lstJavabMoadelMobadel.Focus()
        End If
    End Sub

    Private Sub cmbTabdilAz_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles cmbTabdilAz.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "MobadelTarikh.htm")
    End Sub

    ''' <summary>
    ''' Pre-fills the number boxes with today's date in the newly chosen calendar, so a conversion
    ''' can run at once. Each box's Minimum and Maximum must allow that calendar's values, or
    ''' assigning Value throws. SelectedIndex -1, meaning nothing is selected, is skipped.
    ''' </summary>
    Private Sub cmbTabdilAz_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTabdilAz.SelectedIndexChanged
        If cmbTabdilAz.SelectedIndex > -1 Then
            Select Case cmbTabdilAz.SelectedIndex
                Case 0
                    Dim shamsi As New System.Globalization.PersianCalendar
                    NumericUpDownSal.Value = shamsi.GetYear(Now)
                    NumericUpDownMah.Value = shamsi.GetMonth(Now)
                    NumericUpDownRooz.Value = shamsi.GetDayOfMonth(Now)
                Case 1
                    Dim miladi As New System.Globalization.GregorianCalendar
                    NumericUpDownSal.Value = miladi.GetYear(Now)
                    NumericUpDownMah.Value = miladi.GetMonth(Now)
                    NumericUpDownRooz.Value = miladi.GetDayOfMonth(Now)
                Case 2
                    Dim hejri As New System.Globalization.HijriCalendar
                    NumericUpDownSal.Value = hejri.GetYear(Now)
                    NumericUpDownMah.Value = hejri.GetMonth(Now)
                    NumericUpDownRooz.Value = hejri.GetDayOfMonth(Now)
                Case 3
                    Dim hebrew As New System.Globalization.HebrewCalendar
                    NumericUpDownSal.Value = hebrew.GetYear(Now)
                    NumericUpDownMah.Value = hebrew.GetMonth(Now)
                    NumericUpDownRooz.Value = hebrew.GetDayOfMonth(Now)
            End Select
        End If
    End Sub

    Private Sub lstJavabMoadelMobadel_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles lstJavabMoadelMobadel.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "MobadelTarikh.htm")
    End Sub

    Private Sub lstJavabMoadelMobadel_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles lstJavabMoadelMobadel.PreviewKeyDown
        ' Ctrl+A selects every line of the result list, the same selection btnTabdil_Click makes
        ' after a conversion.
        If e.Control AndAlso _
         e.KeyCode = Keys.A Then
            For i As Integer = 0 To lstJavabMoadelMobadel.Items.Count - 1
                lstJavabMoadelMobadel.SetSelected(i, True)
            Next
        End If
    End Sub

    Private Sub NumericUpDownRooz_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles NumericUpDownRooz.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "MobadelTarikh.htm")
    End Sub

    ''' <summary>
    ''' Enter in the day, year or month box calls btnTabdil_Click directly, so pressing Enter
    ''' converts just as a click does.
    ''' </summary>
    Private Sub NumericUpDownRooz_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDownRooz.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                btnTabdil_Click(Me, New EventArgs)
        End Select
    End Sub

    Private Sub NumericUpDownSal_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles NumericUpDownSal.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "MobadelTarikh.htm")
    End Sub

    Private Sub NumericUpDownSal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDownSal.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                btnTabdil_Click(Me, New EventArgs)

        End Select
    End Sub

    Private Sub NumericUpDownMah_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles NumericUpDownMah.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "MobadelTarikh.htm")
    End Sub

    Private Sub NumericUpDownMah_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDownMah.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                btnTabdil_Click(Me, New EventArgs)

        End Select
    End Sub
    ''' <summary>
    ''' Fills lstViewKetabkhaneh with one row for each XML file directly inside the Library folder
    ''' under the install path. A row is checked when its book name is among those stored in the
    ''' "SunCalendarJaws\Library" settings. The file list is kept in searchResults.
    ''' </summary>
    Sub AvardanKetabHa()

        searchResults = My.Computer.FileSystem.GetFiles(MoteghayerhayEshteraky.MahlNasbBarnameh & "\Library", FileIO.SearchOption.SearchTopLevelOnly, "*.xml")
        If searchResults Is Nothing Or searchResults.Count < 1 Then
            lstViewKetabkhaneh.Items.Clear()
            MessageBox.Show("هیچ کتابی وجود ندارد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Return
        End If
        ' The settings hold a count under "Tedad" and the book names under keys "1" to "Tedad".
        ' With a count of 3, keys "1", "2" and "3" fill indexes 0 to 2.
        Dim tedad As Integer = GetSetting("SunCalendarJaws", "Library", "Tedad", 0)
        Dim KetabhayeTaghzyyeShode() As String
        If tedad = 0 Then
            ' With no stored books, the array holds a single Nothing, so Array.IndexOf below finds
            ' no file name and every row stays unchecked.
            ReDim KetabhayeTaghzyyeShode(0)
            KetabhayeTaghzyyeShode(0) = Nothing
        Else
            ReDim KetabhayeTaghzyyeShode(tedad - 1)
            For j = 1 To tedad
                KetabhayeTaghzyyeShode(j - 1) = GetSetting("SunCalendarJaws", "Library", CStr(j), "")
            Next
        End If

        lstViewKetabkhaneh.Items.Clear()
        Dim i As Integer
        Dim arr() As String = Nothing
        For Each foundFile As String In searchResults
            arr = Split(foundFile, IO.Path.DirectorySeparatorChar)
            ' The last path part minus its final four characters gives the book name. For example,
            ' "...\Library\Book1.xml" gives "Book1.xml", whose length of 9 leaves "Book1".
            Dim str As String = Mid(arr(UBound(arr)), 1, Len(arr(UBound(arr))) - 4)
            ReadXml.openXml(foundFile)
            ' The XPath queries begin with that book name, so each file's root element must be
            ' named like the file. The running counter i is used as the image index, so the nth
            ' file gets image n-1.
            Dim mItem As New System.Windows.Forms.ListViewItem(ReadXml.ReadNode("/" & str & "/info/Crative"), i)
            mItem.SubItems.Add(ReadXml.ReadNode("/" & str & "/info/Tedad"))
            mItem.SubItems.Add(ReadXml.ReadNode("/" & str & "/info/Authrous"))
            mItem.SubItems.Add(ReadXml.ReadNode("/" & str & "/info/Comment"))
            mItem.SubItems.Add(ReadXml.ReadNode("/" & str & "/info/Web"))
            ' The Tag keeps the bare book name, the same form as the names read from the settings.
            ' The check test below compares against it.
            mItem.Tag = str
            If Array.IndexOf(KetabhayeTaghzyyeShode, str) <> -1 Then mItem.Checked = True
            lstViewKetabkhaneh.Items.AddRange(New System.Windows.Forms.ListViewItem() {mItem})
            i = i + 1
        Next
        arr = Nothing

    End Sub
End Class
