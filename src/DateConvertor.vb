Imports System.Globalization

''' <summary>
''' Conversions between the Persian (Shamsi), Gregorian (Miladi) and lunar Hijri calendars.
''' A date that a calendar can't hold gives "". The lunar side is the tabular HijriCalendar
''' with Adjust whole days added to the day before its parts are read.
''' </summary>
Public Module DateConvertor
    ''' <summary>The form of the result of ShamsiToMiladi and ShamsiToHejri.</summary>
    Enum TypeKhoroji
        ''' <summary>Day, month name and four-digit year, e.g. "20 مارس 2024".</summary>
        ChandomNamMahSal4 = 1
        ''' <summary>The month's number only.</summary>
        Mah
        ''' <summary>The day's number only.</summary>
        Rooz
    End Enum

    ''' <summary>
    ''' Index 0 is empty so months 1 to 12 index their names directly.
    ''' </summary>
    Public NamMahMiladi As String() = New String() {"", "ژانویه", "فوریه", "مارس", "آوریل", "مه", "ژوئن", "ژوئیه", "اوت", "سپتامبر", "اکتبر", "نوامبر", "دسامبر"}
    Public NamMahHijri As String() = New String() {"", "محرم", "صفر", "ربیع الاول", "ربیع الثانی", "جمادی الاول", "جمادی الثانی", "رجب", "شعبان", "رمضان", "شوال", "ذیقعده", "ذیحجه"}

    Private ShamsiDate As New PersianCalendar
    Private MiladiDate As New GregorianCalendar
    Private HijriDate As New HijriCalendar

    ''' <summary>The Gregorian date of a Persian date, in the form TypeKhorojiTarikh.</summary>
    Public Function ShamsiToMiladi(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer, ByVal TypeKhorojiTarikh As TypeKhoroji) As String
        Return BaShekl(Sal, Mah, Rooz, 0, MiladiDate, NamMahMiladi, TypeKhorojiTarikh)
    End Function

    ''' <summary>The lunar date of a Persian date, Adjust days added, in the form TypeKhorojiTarikh.</summary>
    Public Function ShamsiToHejri(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer, ByVal Adjust As Integer, ByVal TypeKhorojiTarikh As TypeKhoroji) As String
        Return BaShekl(Sal, Mah, Rooz, Adjust, HijriDate, NamMahHijri, TypeKhorojiTarikh)
    End Function

    ''' <summary>The Persian date of a Gregorian date as "day/month/year".</summary>
    Public Function MiladiToShamsi(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As String
        Return Tabdil(y, m, d, MiladiDate, ShamsiDate, 0)
    End Function

    ''' <summary>The lunar date of a Gregorian date, Adjust days added, as "day/month/year".</summary>
    Public Function MiladiToHijri(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal Adjust As Integer) As String
        Return Tabdil(y, m, d, MiladiDate, HijriDate, Adjust)
    End Function

    ''' <summary>The Gregorian date of a lunar date as "day/month/year".</summary>
    Public Function HijriToMiladi(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As String
        Return Tabdil(y, m, d, HijriDate, MiladiDate, 0)
    End Function

    ''' <summary>The Persian date of a lunar date as "day/month/year".</summary>
    Public Function HijriToShamsi(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As String
        Return Tabdil(y, m, d, HijriDate, ShamsiDate, 0)
    End Function

    ''' <summary>
    ''' The date y/m/d of calendar Az, Adjust days added, in calendar Be as "day/month/year"; "" when
    ''' either calendar can't hold it.
    ''' </summary>
    Private Function Tabdil(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal Az As Calendar, ByVal Be As Calendar, ByVal Adjust As Integer) As String
        Try
            Dim t As Date = New Date(y, m, d, Az).AddDays(Adjust)
            Return Be.GetDayOfMonth(t) & "/" & Be.GetMonth(t) & "/" & Be.GetYear(t)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' A Persian date, Adjust days added, in calendar Be in the form TypeKhorojiTarikh, NamMah naming
    ''' Be's months; "" when either calendar can't hold it.
    ''' </summary>
    Private Function BaShekl(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer, ByVal Adjust As Integer, ByVal Be As Calendar, ByVal NamMah() As String, ByVal TypeKhorojiTarikh As TypeKhoroji) As String
        Try
            Dim t As Date = New Date(Sal, Mah, Rooz, ShamsiDate).AddDays(Adjust)
            Select Case TypeKhorojiTarikh
                Case TypeKhoroji.Mah
                    Return Be.GetMonth(t).ToString
                Case TypeKhoroji.Rooz
                    Return Be.GetDayOfMonth(t).ToString
                Case Else
                    Return Be.GetDayOfMonth(t) & " " & NamMah(Be.GetMonth(t)) & " " & Format(Be.GetYear(t), "0000")
            End Select
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The lunar year, month and day of a Persian date, with AdjustHijriDate days added. On a date
    ''' that can't be converted the three are left as they were.
    ''' </summary>
    Public Sub TabdilShamsiBeHijriGhamary(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer)
        Try
            Dim t As Date = New Date(Sal, Mah, Rooz, ShamsiDate).AddDays(MoteghayerhayEshteraky.AdjustHijriDate)
            year = HijriDate.GetYear(t)
            month = HijriDate.GetMonth(t)
            day = HijriDate.GetDayOfMonth(t)
        Catch ex As Exception
        End Try
    End Sub
End Module
