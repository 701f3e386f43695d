''' <summary>
''' Drives the date converter tab of frmMain and the DateConvertor functions behind it. Tabdil sets
''' the source calendar and a year, month and day, clicks Convert, and returns the texts of any
''' message boxes, so an empty list means the conversion ran. The tests then read the result list,
''' whose three lines come solar, Gregorian, lunar, each with its weekday.
''' </summary>
Public Class MobadelTarikhTests

    Private Function Tabdil(ByVal f As frmMain, ByVal az As Integer, ByVal s As Integer, ByVal m As Integer, ByVal r As Integer) As List(Of String)
        f.TabMain.SelectedTab = f.TabPageMobadelTarikh
        ' Index 0 reads the fields as a solar date, 1 as Gregorian and 2 as lunar, as the three
        ' tests use them.
        f.cmbTabdilAz.SelectedIndex = az
        f.NumericUpDownSal.Value = s
        f.NumericUpDownMah.Value = m
        f.NumericUpDownRooz.Value = r
        ' Cleared first so that afterwards the list holds only this click's lines; a refused date
        ' leaves it empty.
        f.lstJavabMoadelMobadel.Items.Clear()
        Dim Payamha As List(Of String) = BaPayam(Sub() f.btnTabdil.PerformClick())
        Return Payamha
    End Function

    <Fact>
    Public Sub SolarDateGivesAllThreeWithWeekday()
        Using f As New frmMain
            f.Show()
            Assert.Empty(Tabdil(f, 0, 1403, 1, 1))
            Dim Javab = f.lstJavabMoadelMobadel.Items.Cast(Of String).ToList()
            Assert.Equal({"چهارشنبه 1 فروردین 1403", "چهارشنبه 20 مارس 2024", "چهارشنبه 11 رمضان 1445"}, Javab)
        End Using
    End Sub

    <Fact>
    Public Sub InvalidDateIsRefused()
        Using f As New frmMain
            f.Show()
            ' Month 7 of the solar calendar has 30 days, so day 31 is refused.
            Assert.Equal({"تاریخ ورودی معتبر نمی باشد"}, Tabdil(f, 0, 1403, 7, 31))
            Assert.Empty(f.lstJavabMoadelMobadel.Items)
        End Using
    End Sub

    <Fact>
    Public Sub GregorianAndLunarDatesGiveTheOtherTwo()
        Dim Javab = {"چهارشنبه 1 فروردین 1403", "چهارشنبه 20 مارس 2024", "چهارشنبه 11 رمضان 1445"}
        Using f As New frmMain
            f.Show()
            Assert.Empty(Tabdil(f, 1, 2024, 3, 20))
            Assert.Equal(Javab, f.lstJavabMoadelMobadel.Items.Cast(Of String))
            Assert.Empty(Tabdil(f, 2, 1445, 9, 11))
            Assert.Equal(Javab, f.lstJavabMoadelMobadel.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub DateACalendarCantHoldGivesEmpty()
        ' Each function returns an empty string instead of throwing when the date lies outside its
        ' calendar or is invalid, such as Gregorian year 1 or lunar month 13.
        Assert.Equal("", DateConvertor.MiladiToShamsi(1, 1, 1))
        Assert.Equal("", DateConvertor.MiladiToHijri(1, 1, 1, 0))
        Assert.Equal("", DateConvertor.HijriToMiladi(1445, 13, 1))
        Assert.Equal("", DateConvertor.HijriToShamsi(1445, 13, 1))
        Assert.Equal("", DateConvertor.ShamsiToMiladi(1403, 7, 31, DateConvertor.TypeKhoroji.Rooz))
        Assert.Equal("", DateConvertor.ShamsiToHejri(1403, 7, 31, 0, DateConvertor.TypeKhoroji.Mah))
    End Sub

End Class
