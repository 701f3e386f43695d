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
        Try
            Dim t As New Date(Sal, Mah, Rooz, ShamsiDate)
            Select Case TypeKhorojiTarikh
                Case TypeKhoroji.Mah
                    Return MiladiDate.GetMonth(t).ToString
                Case TypeKhoroji.Rooz
                    Return MiladiDate.GetDayOfMonth(t).ToString
                Case Else
                    Return MiladiDate.GetDayOfMonth(t) & " " & NamMahMiladi(MiladiDate.GetMonth(t)) & " " & Format(MiladiDate.GetYear(t), "0000")
            End Select
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>The lunar date of a Persian date, Adjust days added, in the form TypeKhorojiTarikh.</summary>
    Public Function ShamsiToHejri(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer, ByVal Adjust As Integer, ByVal TypeKhorojiTarikh As TypeKhoroji) As String
        Try
            Dim t As Date = New Date(Sal, Mah, Rooz, ShamsiDate).AddDays(Adjust)
            Select Case TypeKhorojiTarikh
                Case TypeKhoroji.Mah
                    Return HijriDate.GetMonth(t).ToString
                Case TypeKhoroji.Rooz
                    Return HijriDate.GetDayOfMonth(t).ToString
                Case Else
                    Return HijriDate.GetDayOfMonth(t) & " " & NamMahHijri(HijriDate.GetMonth(t)) & " " & Format(HijriDate.GetYear(t), "0000")
            End Select
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>The Persian date of a Gregorian date as "day/month/year".</summary>
    Public Function MiladiToShamsi(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As String
        Try
            Dim t As New Date(y, m, d, MiladiDate)
            Return ShamsiDate.GetDayOfMonth(t) & "/" & ShamsiDate.GetMonth(t) & "/" & ShamsiDate.GetYear(t)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>The lunar date of a Gregorian date, Adjust days added, as "day/month/year".</summary>
    Public Function MiladiToHijri(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal Adjust As Integer) As String
        Try
            Dim t As Date = New Date(y, m, d, MiladiDate).AddDays(Adjust)
            Return HijriDate.GetDayOfMonth(t) & "/" & HijriDate.GetMonth(t) & "/" & HijriDate.GetYear(t)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>The Gregorian date of a lunar date as "day/month/year".</summary>
    Public Function HijriToMiladi(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As String
        Try
            Dim t As New Date(y, m, d, HijriDate)
            Return MiladiDate.GetDayOfMonth(t) & "/" & MiladiDate.GetMonth(t) & "/" & MiladiDate.GetYear(t)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>The Persian date of a lunar date as "day/month/year".</summary>
    Public Function HijriToShamsi(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As String
        Try
            Dim t As New Date(y, m, d, HijriDate)
            Return ShamsiDate.GetDayOfMonth(t) & "/" & ShamsiDate.GetMonth(t) & "/" & ShamsiDate.GetYear(t)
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
