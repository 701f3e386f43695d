Imports System.IO

''' <summary>
''' These cases work on the real Library folder beside the program. Files they write and settings
''' they save are removed in Finally blocks.
''' </summary>
Public Class KetabkhanehTests

    Private ReadOnly Library As String = Path.Combine(MahlNasbBarnameh, "Library")

    ''' <summary>
    ''' Opens frmMain on the library tab, where the key and menu handlers below are called; each
    ''' caller disposes the form through Using.
    ''' </summary>
    Private Function Ketabkhaneh() As frmMain
        Dim f As New frmMain
        f.Show()
        f.TabMain.SelectedTab = f.TabPageKetabKhaneh
        Return f
    End Function

    Private Function Ketab(ByVal f As frmMain, ByVal nam As String) As ListViewItem
        ' Books are matched by Tag, the file name without ".xml". SingleOrDefault gives Nothing
        ' for a missing book and throws if two items share a Tag.
        Return f.lstViewKetabkhaneh.Items.Cast(Of ListViewItem).SingleOrDefault(Function(i) CStr(i.Tag) = nam)
    End Function

    <Fact>
    Public Sub TabListsBooksAndTickingSavesTheBook()
        Try
            Using f = Ketabkhaneh()
                Dim k = Ketab(f, "Khayyam")
                ' These are the row's columns in order, the first being the item's own text.
                Assert.Equal({"رباعیات خیام", "5", "عمر خیام نیشابوری", "چند رباعی از خیام", "https://fa.wikipedia.org/wiki/رباعیات_خیام"},
                             k.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                ' Ticking alone saves: Tedad becomes the count of ticked books and the name goes
                ' under key "1".
                k.Checked = True
                Assert.Equal("1", GetSetting("SunCalendarJaws", "Library", "Tedad"))
                Assert.Equal("Khayyam", GetSetting("SunCalendarJaws", "Library", "1"))
            End Using
            ' a new window shows the saved tick
            Using f = Ketabkhaneh()
                ' A new frmMain can only get this tick from the saved settings.
                Assert.True(Ketab(f, "Khayyam").Checked)
            End Using
        Finally
            PakKardanTanzimat()
        End Try
    End Sub

    <Fact>
    Public Sub EnterWritesTheWholeBookPage()
        Dim Safheh = Path.Combine(Library, "Temp", "Khayyam.html")
        ' TempBood records whether Temp already existed, so Finally removes the folder only if
        ' this case created it.
        Dim TempBood = Directory.Exists(Path.Combine(Library, "Temp"))
        Try
            Using f = Ketabkhaneh()
                Ketab(f, "Khayyam").Selected = True
                Seda(f, "lstViewKetabkhaneh_KeyDown", f.lstViewKetabkhaneh, New KeyEventArgs(Keys.Enter))
                ' with no book in the list, Enter and the menu open nothing
                f.lstViewKetabkhaneh.Items.Clear()
                ' After the list is emptied, Enter and the menu must run without throwing. The
                ' page checked below comes from the first Enter.
                Seda(f, "lstViewKetabkhaneh_KeyDown", f.lstViewKetabkhaneh, New KeyEventArgs(Keys.Enter))
                Seda(f, "mnuNamyeshMohtavyat_Click", f.mnuNamyeshMohtavyat, EventArgs.Empty)
            End Using
            Dim html = File.ReadAllText(Safheh)
            Assert.Contains("<title>رباعیات خیام</title>", html)
            Assert.Contains("این قافله عمر عجب می گذرد</br>دریاب دمی که با طرب می گذرد</br>", html)
            ' Every stanza line is followed by "</br>", and a stanza's last line by two.
            Assert.Contains("حالی خوش باش و عمر بر باد مکن</br></br>", html)
        Finally
            File.Delete(Safheh)
            ' Directory.Delete without recursion throws if the folder still holds files.
            If Not TempBood AndAlso Directory.Exists(Path.Combine(Library, "Temp")) Then Directory.Delete(Path.Combine(Library, "Temp"))
        End Try
    End Sub

    <Fact>
    Public Sub DeleteRemovesABookOnlyWhenConfirmed()
        Dim Noskheh = Path.Combine(Library, "KetabAzmoon.xml")
        ' Only the Latin "Khayyam" is replaced, so the copy's Tag becomes KetabAzmoon while its
        ' title stays that of Khayyam.xml. That is why the confirmation names the same title.
        File.WriteAllText(Noskheh, File.ReadAllText(Path.Combine(Library, "Khayyam.xml")).Replace("Khayyam", "KetabAzmoon"))
        Try
            Using f = Ketabkhaneh()
                Dim k = Ketab(f, "KetabAzmoon")
                ' The book is ticked first so the case can check that deleting it also drops the
                ' tick.
                k.Checked = True
                k.Selected = True
                ' menu, answered No: the book stays
                Dim Payamha = BaPayam(Sub() Seda(f, "mnuPakKardanKetab_Click", f.mnuPakKardanKetab, EventArgs.Empty), DialogResult.No)
                Assert.Equal({"آیا می خواهید کتاب رباعیات خیام را پاک کنید؟"}, Payamha)
                Assert.True(File.Exists(Noskheh))
                ' Delete key, answered Yes: file, list item and tick are gone
                BaPayam(Sub() Seda(f, "lstViewKetabkhaneh_KeyDown", f.lstViewKetabkhaneh, New KeyEventArgs(Keys.Delete)), DialogResult.Yes)
                Assert.False(File.Exists(Noskheh))
                Assert.Null(Ketab(f, "KetabAzmoon"))
                Assert.NotNull(Ketab(f, "Khayyam"))
                ' Tedad falls back to "0" once the only ticked book is deleted.
                Assert.Equal("0", GetSetting("SunCalendarJaws", "Library", "Tedad"))
            End Using
        Finally
            ' File.Delete does not throw for a missing file, so this works whether or not the Yes
            ' path already removed it.
            File.Delete(Noskheh)
            PakKardanTanzimat()
        End Try
    End Sub

End Class
