' Manages a library of books stored as XML files, plus a settings tab, on the main form. Opening a
' book turns its XML into a cached HTML file under Library\Temp and shows it in wbNamyeshKetab.
' Deleting a book first unchecks it, which updates the stored selection. It then removes the
' book's XML, its .xml.bmp and its cached HTML, and calls AvardanKetabHa to reload the list.
' Checked books are stored under the "SunCalendarJaws\Library" settings as a count plus numbered
' tags. The settings handlers read the stored hotkey, snooze minutes, city coordinates and azan
' file into controls, write the snooze value back, and can reset the Windows clock.
Imports System.Xml
Imports System.Runtime.InteropServices

Partial Public Class frmMain

    ''' <summary>
    ''' Shows the book whose file base name is NamKetabEntekhaby. If Library\Temp\&lt;name&gt;.html
    ''' already exists, it is shown as is and the XML is not read again, so later XML changes appear
    ''' only after that cached file is deleted. Otherwise the HTML is built from
    ''' Library\&lt;name&gt;.xml, written to the cache, and then shown.
    ''' </summary>
    Private Sub AvardanMohtavyatKetab(ByVal NamKetabEntekhaby As String)
        If My.Computer.FileSystem.FileExists(MahlNasbBarnameh & "\Library\Temp\" & NamKetabEntekhaby & ".html") Then
            Try
                wbNamyeshKetab.Navigate(MahlNasbBarnameh & "\Library\Temp\" & NamKetabEntekhaby & ".html")
            Catch ex As Exception
                Throw ex
            End Try
        Else
            ' The Temp folder is created on first use so that the WriteAllText call below has a
            ' folder to write into.
            If My.Computer.FileSystem.DirectoryExists(MahlNasbBarnameh & "\Library\Temp\") = False Then
                My.Computer.FileSystem.CreateDirectory(MahlNasbBarnameh & "\Library\Temp\")
            End If
            ReadXml.openXml(MahlNasbBarnameh & "\Library\" & NamKetabEntekhaby & ".xml")
            Dim TedadAbyat, i As Integer
            ' The XML root element is named after the book, and info/Tedad holds the number of
            ' entries. For example, book "X" with Tedad 3 is read from /X/X1, /X/X2 and /X/X3.
            TedadAbyat = ReadXml.ReadNode("/" & NamKetabEntekhaby & "/info/Tedad")
            Dim cont As String = Nothing
            ' DoEvents lets the form process pending messages before the loop, which can be long
            ' for large books.
            Windows.Forms.Application.DoEvents()
            Dim HTML As String = Nothing
            ' When Tedad is 0 the loop does not run and HTML stays Nothing. That concatenates as
            ' an empty string, so the page shows only the heading.
            For i = 1 To TedadAbyat
                ' Each entry has four children, M1 to M4. They are joined with line breaks, and a
                ' blank line follows each group. The Arabic tatweel character "ـ" is removed from
                ' each part first.
                cont = Replace(ReadXml.ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & i & "/M1"), "ـ", "") _
                & "</br>" & Replace(ReadXml.ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & i & "/M2"), "ـ", "") _
                & "</br>" & Replace(ReadXml.ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & i & "/M3"), "ـ", "") _
                & "</br>" & Replace(ReadXml.ReadNode("/" & NamKetabEntekhaby & "/" & NamKetabEntekhaby & i & "/M4"), "ـ", "") _
                & "</br></br>"
                HTML = HTML & cont

            Next i
            Dim CreativeKetab As String
            ' The info/Crative value is used for both the page title and the heading.
            CreativeKetab = ReadXml.ReadNode("/" & NamKetabEntekhaby & "/info/Crative")
            ' dir=rtl lays the page out right to left to suit the Persian text.
            Dim KetabHTML As String = "<html dir=rtl><head><title>" & CreativeKetab & "</title></head><body><font face='Tahoma'><h1>متن کتاب " & CreativeKetab & "</h1><p>" & HTML & "</p></font></body></html>"
            HTML = Nothing
            ' Passing False overwrites any existing file, and the next call for this book takes
            ' the cached branch above.
            My.Computer.FileSystem.WriteAllText(MahlNasbBarnameh & "\Library\Temp\" & NamKetabEntekhaby & ".html", KetabHTML, False)
            Windows.Forms.Application.DoEvents()
            wbNamyeshKetab.Navigate(MahlNasbBarnameh & "\Library\Temp\" & NamKetabEntekhaby & ".html")
        End If
        ' Runs on both branches, so the browser is shown whether the page came from the cache or
        ' was just built.
        wbNamyeshKetab.Visible = True

    End Sub

    ''' <summary>
    ''' Moving focus to the browser when a page finishes loading raises the GotFocus handler below,
    ''' which passes focus on to the document.
    ''' </summary>
    Private Sub wbNamyeshKetab_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbNamyeshKetab.DocumentCompleted
        wbNamyeshKetab.Focus()
    End Sub

    ''' <summary>
    ''' Document can be Nothing while no page is loaded, so any exception from focusing it is
    ''' ignored.
    ''' </summary>
    Private Sub wbNamyeshKetab_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles wbNamyeshKetab.GotFocus
        'fokus roye webbrowser
        wbNamyeshKetab.Refresh()
        Try
            wbNamyeshKetab.Document.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub wbNamyeshKetab_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles wbNamyeshKetab.PreviewKeyDown
        ' F1 pressed inside the browser opens the library topic of help.chm in the program folder.
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "KetabKhaneh.htm")
            Exit Sub
        End If
    End Sub

    Private Sub lstViewKetabkhaneh_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles lstViewKetabkhaneh.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "KetabKhaneh.htm")
    End Sub

    ''' <summary>
    ''' Rewrites the stored selection each time an item's check state changes. Keys "1" to "n"
    ''' receive the Tags of the checked items in order, and "Tedad" receives n. For example, two
    ''' checked books with Tags A and B store "1"=A, "2"=B and Tedad=2. Keys above the new count
    ''' keep their old values, but Tedad limits how many are meant to be read.
    ''' </summary>
    Private Sub lstViewKetabkhaneh_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstViewKetabkhaneh.ItemChecked
        Dim CKV As System.Windows.Forms.ListView.CheckedListViewItemCollection
        Dim count As Integer
        CKV = lstViewKetabkhaneh.CheckedItems
        ' From here on, any error in SaveSetting or item access is skipped silently instead of
        ' raised.
        On Error Resume Next
        If CKV Is Nothing Then
            SaveSetting("SunCalendarJaws", "Library", "Tedad", 0)
        Else
            If CKV.Count = 0 Then
                SaveSetting("SunCalendarJaws", "Library", "Tedad", 0)
                Exit Sub
            End If
            For count = 0 To CKV.Count - 1
                If CKV.Item(count).Checked = True Then
                    SaveSetting("SunCalendarJaws", "Library", count + 1, CKV.Item(count).Tag)
                    ' Written on every pass, so the value left after the loop is the number of
                    ' checked items.
                    SaveSetting("SunCalendarJaws", "Library", "Tedad", count + 1)
                End If
            Next
        End If
    End Sub

    Private Sub lstViewKetabkhaneh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstViewKetabkhaneh.KeyDown
        Dim NamKetab As String
        Dim Javab As Integer
        Select Case e.KeyCode
            ' The Delete key follows the same steps as the delete menu item below.
            Case Keys.Delete
                If lstViewKetabkhaneh.SelectedIndices.Count <= 0 Then
                    Exit Sub
                End If
                ' An item's Tag holds the book's file base name, used to build every path below.
                NamKetab = lstViewKetabkhaneh.SelectedItems(0).Tag
                Javab = MessageBox.Show("آیا می خواهید کتاب " & lstViewKetabkhaneh.SelectedItems(0).Text & " را پاک کنید؟", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If Javab = vbYes Then
                    ' Unchecking first raises ItemChecked, which rewrites the stored selection
                    ' without this book before its file goes away.
                    lstViewKetabkhaneh.SelectedItems(0).Checked = False
                    Try
                        ' If the XML cannot be deleted, the image and cache deletions are skipped
                        ' and the error message is shown. A missing image or cache file is
                        ' ignored.
                        My.Computer.FileSystem.DeleteFile(MahlNasbBarnameh & "\Library\" & NamKetab & ".xml")
                        Try
                            My.Computer.FileSystem.DeleteFile(MahlNasbBarnameh & "\Library\" & NamKetab & ".xml.bmp")
                        Catch ex As Exception
                        End Try
                        Try
                            My.Computer.FileSystem.DeleteFile(MahlNasbBarnameh & "\Library\Temp\" & NamKetab & ".html")
                        Catch ex As Exception
                        End Try
                    Catch ex As Exception
                        MsgBox("خطا در پاک کردن کتاب رخ داده است.")
                    End Try
                    ' The list is reloaded even when deletion failed.
                    AvardanKetabHa()
                End If
            Case Keys.Enter
                Try
                    ' SelectedItems(0) throws when nothing is selected. In that case the first
                    ' book in the list is opened, if there is one.
                    AvardanMohtavyatKetab(lstViewKetabkhaneh.SelectedItems(0).Tag)
                Catch ex As Exception
                    If lstViewKetabkhaneh.Items.Count > 0 Then AvardanMohtavyatKetab(lstViewKetabkhaneh.Items(0).Tag)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' A double-click opens the selected book, or falls back to the first book when nothing is
    ''' selected.
    ''' </summary>
    Private Sub lstViewKetabkhaneh_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstViewKetabkhaneh.MouseDoubleClick
        Try
            AvardanMohtavyatKetab(lstViewKetabkhaneh.SelectedItems(0).Tag)
        Catch ex As Exception
            If lstViewKetabkhaneh.Items.Count > 0 Then AvardanMohtavyatKetab(lstViewKetabkhaneh.Items(0).Tag)
        End Try
    End Sub

    ''' <summary>
    ''' The menu command uses the same open-or-first-book fallback as the Enter key and a
    ''' double-click.
    ''' </summary>
    Private Sub mnuNamyeshMohtavyat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNamyeshMohtavyat.Click
        Try
            AvardanMohtavyatKetab(lstViewKetabkhaneh.SelectedItems(0).Tag)
        Catch ex As Exception
            If lstViewKetabkhaneh.Items.Count > 0 Then AvardanMohtavyatKetab(lstViewKetabkhaneh.Items(0).Tag)
        End Try
    End Sub

    ''' <summary>
    ''' Same confirmation and deletion sequence as the Delete key in lstViewKetabkhaneh_KeyDown.
    ''' </summary>
    Private Sub mnuPakKardanKetab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPakKardanKetab.Click
        Dim NamKetab As String
        Dim Javab As Integer
        If lstViewKetabkhaneh.SelectedIndices.Count <= 0 Then
            Exit Sub
        End If
        NamKetab = lstViewKetabkhaneh.SelectedItems(0).Tag
        Javab = MessageBox.Show("آیا می خواهید کتاب " & lstViewKetabkhaneh.SelectedItems(0).Text & " را پاک کنید؟", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If Javab = vbYes Then
            lstViewKetabkhaneh.SelectedItems(0).Checked = False
            Try
                My.Computer.FileSystem.DeleteFile(MahlNasbBarnameh & "\Library\" & NamKetab & ".xml")
                Try
                    My.Computer.FileSystem.DeleteFile(MahlNasbBarnameh & "\Library\" & NamKetab & ".xml.bmp")
                Catch ex As Exception
                End Try
                Try
                    My.Computer.FileSystem.DeleteFile(MahlNasbBarnameh & "\Library\Temp\" & NamKetab & ".html")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("خطا در پاک کردن کتاب رخ داده است.")
            End Try
            AvardanKetabHa()
        End If
    End Sub

    Private Function InternetConnectionAvailable() As Boolean
        ' Returns the result of the WinINet InternetCheckConnection call against a public site.
        ' Its result decides whether the clock update is attempted at all.
        InternetConnectionAvailable = InternetCheckConnection("http://www.google.com", 1, 0)
    End Function

    Private Sub btnBeroozResanyTarikh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBeroozResanyTarikh.Click
        If InternetConnectionAvailable() Then
            Try
                ' The clock is first set to the current local time. WindowsClockIncorrect then
                ' decides whether Daytime.GetTime is used to set it again.
                Dim dtWindowsTime As Date = Now.ToLocalTime
                Call Daytime.SetWindowsClock(dtWindowsTime)
                If Daytime.WindowsClockIncorrect() Then
                    Try
                        ' A failure here gets its own message and returns, so the date picker is
                        ' not recalculated.
                        Call Daytime.SetWindowsClock(Daytime.GetTime)
                    Catch ex As Exception
                        MessageBox.Show("وجود اشکال در بروزرسانی تاریخ", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    End Try
                    MessageBox.Show("عملیات بروزرسانی با موفقیت انجام شد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    ' DoBarehHesabKon on the date picker is called only on the path where the
                    ' clock was reset from GetTime.
                    DatePicker1.DoBarehHesabKon()
                Else
                    MessageBox.Show("عملیات بروزرسانی با موفقیت انجام شد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                End If
            Catch ex As Exception
                MessageBox.Show("وجود اشکال در بروزرسانی", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End Try
        Else
            MessageBox.Show("عدم وجود ارتباط با اینترنت", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>
    ''' Help requests from the settings controls in the handlers below all open the Tanzimat.htm
    ''' topic.
    ''' </summary>
    Private Sub btnBeroozResanyTarikh_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnBeroozResanyTarikh.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "Tanzimat.htm")
    End Sub

    Private Sub nudTanzimatMoallagh_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles nudTanzimatMoallagh.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "Tanzimat.htm")
    End Sub

    Private Sub btnTanzimatTaeydMoallagh_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnTanzimatTaeydMoallagh.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "Tanzimat.htm")
    End Sub

    Private Sub txtHotKey_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtHotKey.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "Tanzimat.htm")
    End Sub

    Private Sub btnTanzimatChangeHotKey_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnTanzimatChangeHotKey.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "Tanzimat.htm")
    End Sub

    ''' <summary>
    ''' Loads the stored settings into the settings tab controls. The hotkey is stored as modifier
    ''' marks followed by a key code: ^ for Ctrl, + for Shift and % for Alt. For example, "^%116"
    ''' shows as "Ctrl+Alt+F5" and "^65" as "Ctrl+A". Modifiers are always shown in Ctrl, Shift, Alt
    ''' order, whatever their stored order.
    ''' </summary>
    Public Sub GerftanTanzimat()
        Dim hotTemp As String = GetSetting("SunCalendarJaws", "Option", "HotKeyTarikh", "None")
        Dim hotkey As String
        If hotTemp = "None" Then
            txtHotKey.Text = "هیچ کلیدی تنظیم نشده است"
        Else
            hotkey = Nothing
            If InStr(hotTemp, "^") <> 0 Then
                hotkey = hotkey & "Ctrl+"
            End If
            If InStr(hotTemp, "+") <> 0 Then
                hotkey = hotkey & "Shift+"
            End If
            If InStr(hotTemp, "%") <> 0 Then
                hotkey = hotkey & "Alt+"
            End If
            ' Removing the marks leaves only the numeric key code. Codes 112 to 123 map to F1 to
            ' F12, and any other code is shown as its character through Chr.
            hotTemp = Replace(hotTemp, "^", "")
            hotTemp = Replace(hotTemp, "+", "")
            hotTemp = Replace(hotTemp, "%", "")
            Select Case hotTemp
                Case "112"
                    hotkey = hotkey & "F1"
                Case "113"
                    hotkey = hotkey & "F2"
                Case "114"
                    hotkey = hotkey & "F3"
                Case "115"
                    hotkey = hotkey & "F4"
                Case "116"
                    hotkey = hotkey & "F5"
                Case "117"
                    hotkey = hotkey & "F6"
                Case "118"
                    hotkey = hotkey & "F7"
                Case "119"
                    hotkey = hotkey & "F8"
                Case "120"
                    hotkey = hotkey & "F9"
                Case "121"
                    hotkey = hotkey & "F10"
                Case "122"
                    hotkey = hotkey & "F11"
                Case "123"
                    hotkey = hotkey & "F12"
                Case Else
                    hotkey = hotkey & Chr(hotTemp)
            End Select
            txtHotKey.Text = hotkey
        End If
        ' The number of minutes defaults to 10 when nothing is stored.
        nudTanzimatMoallagh.Value = CInt(GetSetting("SunCalendarJaws", "Option", "ZamanNeshanDadanPayamhayMoalghShodeh", "10"))

        ' Stored as three pipe-separated fields. The first goes to cmbShahr, the second to txtTool
        ' and the third to txtArz; the default gives zeros for the last two. A stored value with
        ' fewer than three fields makes the indexing below throw.
        Dim arr() As String = Split(GetSetting("SunCalendarJaws", "Option", "ShahrOwghtSharee", "هیچ کدام|0|0"), "|")
        cmbShahr.Text = arr(0)
        txtTool.Text = arr(1)
        txtArz.Text = arr(2)
        txtFileAzan.Text = GetSetting("SunCalendarJaws", "Option", "FileAzan", "")
        ' The azan checkbox is checked exactly when a file path is stored.
        If txtFileAzan.Text = "" Then
            chPakhshAzan.Checked = False
        Else
            chPakhshAzan.Checked = True
        End If
    End Sub

    Private Sub btnTanzimatChangeHotKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTanzimatChangeHotKey.Click
        ' After the dialog closes with OK, the stored hotkey is read again and formatted exactly
        ' as in GerftanTanzimat. The text box then shows whatever value is stored at that point.
        If dlgHotKey.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim hotTemp As String = GetSetting("SunCalendarJaws", "Option", "HotKeyTarikh", "None")
            Dim hotkey As String
            If hotTemp = "None" Then
                txtHotKey.Text = "هیچ کلیدی تنظیم نشده است"
            Else
                hotkey = Nothing
                If InStr(hotTemp, "^") <> 0 Then
                    hotkey = hotkey & "Ctrl+"
                End If
                If InStr(hotTemp, "+") <> 0 Then
                    hotkey = hotkey & "Shift+"
                End If
                If InStr(hotTemp, "%") <> 0 Then
                    hotkey = hotkey & "Alt+"
                End If
                hotTemp = Replace(hotTemp, "^", "")
                hotTemp = Replace(hotTemp, "+", "")
                hotTemp = Replace(hotTemp, "%", "")
                Select Case hotTemp
                    Case "112"
                        hotkey = hotkey & "F1"
                    Case "113"
                        hotkey = hotkey & "F2"
                    Case "114"
                        hotkey = hotkey & "F3"
                    Case "115"
                        hotkey = hotkey & "F4"
                    Case "116"
                        hotkey = hotkey & "F5"
                    Case "117"
                        hotkey = hotkey & "F6"
                    Case "118"
                        hotkey = hotkey & "F7"
                    Case "119"
                        hotkey = hotkey & "F8"
                    Case "120"
                        hotkey = hotkey & "F9"
                    Case "121"
                        hotkey = hotkey & "F10"
                    Case "122"
                        hotkey = hotkey & "F11"
                    Case "123"
                        hotkey = hotkey & "F12"
                    Case Else
                        hotkey = hotkey & Chr(hotTemp)
                End Select
                txtHotKey.Text = hotkey
            End If
        End If
    End Sub

    Private Sub btnTanzimatTaeydMoallagh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTanzimatTaeydMoallagh.Click
        ' Saves the minutes and applies them to frmSysTray's snooze timer at once, at 60000 ms per
        ' minute. For example, 10 gives an interval of 600000.
        SaveSetting("SunCalendarJaws", "Option", "ZamanNeshanDadanPayamhayMoalghShodeh", nudTanzimatMoallagh.Value)
        frmSysTray.tmrSnooze.Interval = Convert.ToInt32(nudTanzimatMoallagh.Value) * 60000
    End Sub

    Private Sub cmbShahr_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles cmbShahr.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "TanzimatOwghat.htm")
    End Sub

    ''' <summary>
    ''' Text typed into the combo that matches no list item is ignored, so the coordinate fields are
    ''' left unchanged.
    ''' </summary>
    Private Sub cmbShahr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbShahr.SelectedIndexChanged
        If cmbShahr.Items.Contains(cmbShahr.Text) = False Then
            Exit Sub
        End If
        Dim ShahrOwghtSharee As New clsOvghatSharee
        Dim tool, arz As Double
        ' The values in tool and arz after coord, looked up by the selected index, fill the two
        ' text boxes.
        ShahrOwghtSharee.coord(cmbShahr.SelectedIndex, tool, arz)
        txtArz.Text = arz
        txtTool.Text = tool
        ' For this entry, the boxes are refilled from the ToolShahrMan and ArzShahrMan settings
        ' (default 0) and unlocked for editing. For every other city the boxes are locked.
        If cmbShahr.Text = "شهر من" Then
            txtTool.Text = GetSetting("SunCalendarJaws", "Option", "ToolShahrMan", 0)
            txtArz.Text = GetSetting("SunCalendarJaws", "Option", "ArzShahrMan", 0)
            txtArz.Enabled = True
            txtTool.Enabled = True
        Else
            txtTool.Enabled = False
            txtArz.Enabled = False
        End If
    End Sub

End Class
