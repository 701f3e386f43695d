''' <summary>
''' Tests the settings tab of frmMain and the hotkey dialog. Saving a city writes
''' "name|longitude|latitude" to ShahrOwghtSharee and makes the tray's default instance reload
''' today's prayer times. Snooze minutes go both to a setting and to the tray's snooze timer.
''' Dispose removes every setting a test wrote.
''' </summary>
Public Class TanzimatTests
    Implements IDisposable

    ''' <summary>
    ''' The default instance, the same one the settings tab updates.
    ''' </summary>
    Private ReadOnly SysTray As frmSysTray = Global.SunCalendarJaws.My.MyProject.Forms.frmSysTray

    Private Function BazKardan() As frmMain
        Dim f As New frmMain
        f.Show()
        f.TabMain.SelectedTab = f.TabPageTanzimat
        Return f
    End Function

    Private Function Shahr() As String
        Return GetSetting("SunCalendarJaws", "Option", "ShahrOwghtSharee", "")
    End Function

    <Fact>
    Public Sub PickedCityFillsItsCoordinatesAndIsSaved()
        ' Run before the save, so that the NotNull check below shows the save filled the times,
        ' not an earlier state.
        SysTray.GerftanOwghatSharee() ' no city saved yet: no times
        Using f As frmMain = BazKardan()
            f.cmbShahr.SelectedItem = "تهران"
            Assert.Equal({"51.42", "35.69"}, {f.txtTool.Text, f.txtArz.Text})
            ' A city from the list locks the coordinate boxes; the own-city entry leaves them
            ' editable.
            Assert.False(f.txtTool.Enabled OrElse f.txtArz.Enabled)
            Assert.Empty(BaPayam(Sub() f.btnZakhirehOwghatShareeTanzimat.PerformClick()))
            Assert.Equal("تهران|51.42|35.69", Shahr())
            ' frmSysTray now holds today's times for the city.
            Assert.NotNull(Meydan(SysTray, "OwghatEmrooz"))
        End Using
    End Sub

    <Fact>
    Public Sub FreshSettingsTabSavesWithoutAskingForACity()
        Using f As frmMain = BazKardan()
            ' The default "no city" must be the list's item, or saving says the city does not exist.
            Assert.Empty(BaPayam(Sub() f.btnZakhirehOwghatShareeTanzimat.PerformClick()))
            Assert.Equal(0, f.cmbShahr.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub OwnCityTakesTypedCoordinatesAndRefusesBadInput()
        SaveSetting("SunCalendarJaws", "Option", "ToolShahrMan", "50.5")
        SaveSetting("SunCalendarJaws", "Option", "ArzShahrMan", "30.25")
        Using f As frmMain = BazKardan()
            f.cmbShahr.SelectedItem = "شهر من"
            Assert.Equal({"50.5", "30.25"}, {f.txtTool.Text, f.txtArz.Text})
            Assert.True(f.txtTool.Enabled AndAlso f.txtArz.Enabled)

            f.txtTool.Text = "شرق"
            ' A longitude that is not a number is refused with one message, and nothing is saved.
            Assert.Equal({"لطفا طول و عرض جغرافیایی را به درستی وارد کنید"}, BaPayam(Sub() f.btnZakhirehOwghatShareeTanzimat.PerformClick()))
            Assert.Equal("", Shahr())

            f.txtTool.Text = "51"
            Assert.Empty(BaPayam(Sub() f.btnZakhirehOwghatShareeTanzimat.PerformClick()))
            ' The typed longitude is also saved as the own city's, so it comes back next time.
            Assert.Equal("شهر من|51|30.25", Shahr())
            Assert.Equal("51", GetSetting("SunCalendarJaws", "Option", "ToolShahrMan", ""))

            ' A name typed into the combo that is not in its list is refused, and the saved city
            ' is kept.
            f.cmbShahr.Text = "ناکجاآباد"
            Assert.Equal({"شهر انتخابی شما وجود ندارد"}, BaPayam(Sub() f.btnZakhirehOwghatShareeTanzimat.PerformClick()))
            Assert.Equal("شهر من|51|30.25", Shahr())
        End Using
    End Sub

    <Fact>
    Public Sub SnoozeMinutesAreSavedAndSetTheTimer()
        ' tmrSnooze belongs to the shared tray instance, so its interval is put back for later
        ' tests.
        Dim Ghabli As Integer = SysTray.tmrSnooze.Interval
        Try
            Using f As frmMain = BazKardan()
                f.nudTanzimatMoallagh.Value = 3
                f.btnTanzimatTaeydMoallagh.PerformClick()
                Assert.Equal("3", GetSetting("SunCalendarJaws", "Option", "ZamanNeshanDadanPayamhayMoalghShodeh", ""))
                ' 3 minutes times 60000 ms.
                Assert.Equal(180000, SysTray.tmrSnooze.Interval)
            End Using
        Finally
            SysTray.tmrSnooze.Interval = Ghabli
        End Try
    End Sub

    <Fact>
    Public Sub HotKeyDialogNeedsKeyAndModifierThenSavesIt()
        Using d As New dlgHotKey
            d.Show()
            Assert.Equal({"لطفا یک کلید را انتخاب کنید"}, BaPayam(Sub() d.OK_Button.PerformClick()))
            d.cboKeys.SelectedItem = "F5"
            ' With a key but no modifier box checked the dialog refuses and saves nothing, so the
            ' default "None" comes back.
            Assert.Equal({"شما باید یکی از چک باکس ها را انتخاب کنید"}, BaPayam(Sub() d.OK_Button.PerformClick()))
            Assert.Equal("None", GetSetting("SunCalendarJaws", "Option", "HotKeyTarikh", "None"))
            d.chCtrl.Checked = True
            Assert.Empty(BaPayam(Sub() d.OK_Button.PerformClick()))
        End Using
        ' Ctrl is written as "^" followed by the key code of F5, 116; the settings tab shows the
        ' same setting as "Ctrl+F5".
        Assert.Equal("^116", GetSetting("SunCalendarJaws", "Option", "HotKeyTarikh", ""))
        Using f As frmMain = BazKardan()
            Assert.Equal("Ctrl+F5", f.txtHotKey.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutTabBuildsItsPageAndF1HandsOffToHelp()
        Using f As New frmMain
            f.Show()
            ' Set to False first, so the True below shows that opening the tab turned navigation
            ' on.
            f.wbDarbareh.AllowNavigation = False
            f.TabMain.SelectedTab = f.TabPageDarbareh
            Assert.True(f.wbDarbareh.AllowNavigation)
            ' F1 on a control raises HelpRequested, whose handler calls Help.ShowHelp.
            Seda(f.txtTool, "OnHelpRequested", New HelpEventArgs(Drawing.Point.Empty))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PakKardanTanzimat()
    End Sub

End Class
