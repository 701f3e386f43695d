' Formats a Persian-calendar date as text in one of the styles listed in NoveKhoroji. The caller
' passes a year, month and day, or leaves them out to use today's date from PersianCalendar.
' TarikhShamsi turns those numbers into a Date so it can find the weekday. It then builds the
' chosen style from the numbers, the NamMahShamsi month names and a local weekday table.
Imports System.Globalization

Friend Module AllShamsiDateType
    ''' <summary>
    ''' Members count up from 1. Any value outside them reaches Case Else in TarikhShamsi.
    ''' </summary>
    Enum NoveKhoroji
        ChandShanbehChandomNamMahWithMahSal4 = 1
        ChandShanbehChandomNamMahWithMahSal2
        ChandShanbehChandomNamMahSal4
        ChandShanbehChandomNamMahSal2
        ChandShanbehChandomNamMah
        ChandomNamMahSal4
        ChandomNamMahSal2
        ChandomNamMah
        BaSlashSal4
        BaSlashSal2
        ChandShanbehChandomNamMahWithMahSal4JodaBaKama
        BaSlashSal4Baraks
        BaSlashSal2Baraks
    End Enum

    ''' <summary>
    ''' Slot 0 is empty so a month number from 1 to 12 picks its name directly.
    ''' </summary>
    Public NamMahShamsi = New String() {"", "فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"}
    Private ShamsiDate As New PersianCalendar

    Public Function TarikhShamsi(ByVal TypeKhorojiShamsiDate As NoveKhoroji, Optional ByVal Sal As Integer = Nothing, Optional ByVal Mah As Byte = Nothing, Optional ByVal Rooz As Byte = Nothing) As String
        Dim SReturn As Integer, MReturn As Integer, RReturn As Integer

        ' An omitted Optional numeric argument is 0. If any one part is zero, all three parts come
        ' from Now, so a partly given date is dropped entirely.
        If Sal = Nothing Or Mah = Nothing Or Rooz = Nothing Then
            SReturn = ShamsiDate.GetYear(Now)
            MReturn = ShamsiDate.GetMonth(Now)
            RReturn = ShamsiDate.GetDayOfMonth(Now)
        Else
            SReturn = Sal
            MReturn = Mah
            RReturn = Rooz
        End If


        ' The PersianCalendar constructor reads the numbers as Persian year, month and day. An
        ' impossible combination, such as month 13, throws here before any formatting.
        Dim MilaDateShamsi As New Date(SReturn, MReturn, RReturn, New PersianCalendar)

        Dim NamRoozHafteh() As String = New String() {"شنبه", "یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنج شنبه", "جمعه"}
        ' With Saturday first, Weekday gives 1 for Saturday through 7 for Friday, matching
        ' NamRoozHafteh after subtracting 1.
        Dim RoozHafteh As Integer = Weekday(MilaDateShamsi, FirstDayOfWeek.Saturday)


        Select Case TypeKhorojiShamsiDate
            Case NoveKhoroji.BaSlashSal2
                ' Mid from position 3 keeps the last two digits of a four-digit year. Parts are
                ' not zero-padded: day 5, month 3, year 1402 gives "5/3/02".
                Return CStr(RReturn) & "/" & CStr(MReturn) & "/" & Mid(CStr(SReturn), 3)
            Case NoveKhoroji.BaSlashSal4
                Return CStr(RReturn) & "/" & CStr(MReturn) & "/" & CStr(SReturn)
            Case NoveKhoroji.BaSlashSal2Baraks
                ' The Baraks styles put the year first: 1402, 3, 5 gives "02/3/5".
                Return Mid(CStr(SReturn), 3) & "/" & CStr(MReturn) & "/" & CStr(RReturn)
            Case NoveKhoroji.BaSlashSal4Baraks
                Return CStr(SReturn) & "/" & CStr(MReturn) & "/" & CStr(RReturn)
            Case NoveKhoroji.ChandomNamMah
                Return RReturn & " " & NamMahShamsi(MReturn)
            Case NoveKhoroji.ChandomNamMahSal2
                Return RReturn & " " & NamMahShamsi(MReturn) & " " & Mid(CStr(SReturn), 3)
            Case NoveKhoroji.ChandomNamMahSal4
                Return RReturn & " " & NamMahShamsi(MReturn) & " " & SReturn
            Case NoveKhoroji.ChandShanbehChandomNamMah
                ' RoozHafteh runs 1 to 7, so subtracting 1 gives a zero-based index.
                Return NamRoozHafteh(RoozHafteh - 1) & " " & RReturn & " " & NamMahShamsi(MReturn)
            Case NoveKhoroji.ChandShanbehChandomNamMahSal2
                Return NamRoozHafteh(RoozHafteh - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & Mid(CStr(SReturn), 3)
            Case NoveKhoroji.ChandShanbehChandomNamMahSal4
                Return NamRoozHafteh(RoozHafteh - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & SReturn
            Case NoveKhoroji.ChandShanbehChandomNamMahWithMahSal2
                ' A fixed word sits between the month name and the year.
                Return NamRoozHafteh(RoozHafteh - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & "ماه" & " " & Mid(CStr(SReturn), 3)
            Case NoveKhoroji.ChandShanbehChandomNamMahWithMahSal4
                Return NamRoozHafteh(RoozHafteh - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & "ماه" & " " & SReturn
            Case NoveKhoroji.ChandShanbehChandomNamMahWithMahSal4JodaBaKama
                ' Commas replace the spaces around the day-and-month part.
                Return NamRoozHafteh(RoozHafteh - 1) & "," & RReturn & " " & NamMahShamsi(MReturn) & "," & SReturn
            Case Else
                ' The Integer 0 is converted to the String "0", which becomes the result.
                Return 0
        End Select

    End Function

End Module
