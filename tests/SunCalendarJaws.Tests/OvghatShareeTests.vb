''' <summary>
''' Checks the prayer time calculation in clsOvghatSharee. ProcessALL takes a solar month and day
''' plus longitude and latitude, and fills five ByRef "HH:mm" strings that are compared as minutes
''' against ranges. coord looks up a city's coordinates by its index in frmMain's city list.
''' </summary>
Public Class OvghatShareeTests

    <Fact>
    Public Sub TehranOnNowruzGivesThePublishedTimes()
        Dim Fajr, Toloo, Zohr, Ghoroob, Maghreb As String
        Fajr = Nothing : Toloo = Nothing : Zohr = Nothing : Ghoroob = Nothing : Maghreb = Nothing
        Call New clsOvghatSharee().ProcessALL(1, 1, 51.42, 35.69, Fajr, Toloo, Zohr, Ghoroob, Maghreb)
        ' Turns "HH:mm" into minutes since midnight, so "06:04" becomes 364 and ranges and
        ' differences compare as numbers.
        Dim Saat = Function(s As String) TimeSpan.Parse(s).TotalMinutes
        Assert.InRange(Saat(Toloo), Saat("06:04"), Saat("06:10"))
        Assert.InRange(Saat(Zohr), Saat("12:09"), Saat("12:13"))
        Assert.InRange(Saat(Ghoroob), Saat("18:14"), Saat("18:19"))
        ' Dawn (17.7 degrees) comes well before sunrise, the evening prayer (4.5) a little after sunset.
        Assert.InRange(Saat(Toloo) - Saat(Fajr), 75, 95)
        Assert.InRange(Saat(Maghreb) - Saat(Ghoroob), 15, 25)
    End Sub

    <Fact>
    Public Sub CoordFollowsTheCityList()
        Dim Shahrha As New List(Of Object)
        Using f As New frmMain
            Shahrha.AddRange(f.cmbShahr.Items.Cast(Of Object))
        End Using
        Dim c As New clsOvghatSharee
        Dim tool, arz As Double
        ' The first and last entries of the list give zero for both coordinates.
        c.coord(0, tool, arz)
        Assert.Equal({0.0, 0.0}, {tool, arz})
        c.coord(Shahrha.Count - 1, tool, arz)
        Assert.Equal({0.0, 0.0}, {tool, arz})
        c.coord(Shahrha.IndexOf("تهران"), tool, arz)
        Assert.Equal({51.42, 35.69}, {tool, arz})
        c.coord(Shahrha.IndexOf("مشهد"), tool, arz)
        Assert.Equal({59.61, 36.3}, {tool, arz})
    End Sub

End Class
