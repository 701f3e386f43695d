Imports System.Globalization

Friend Module AllShamsiDateType
    ''' <summary>
    ''' The Select in TarikhShamsi matches these members by number, so reordering or inserting
    ''' members changes which format each one produces.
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
    ''' Index 0 is empty so months 1 to 12 index their names directly.
    ''' </summary>
    Public NamMahShamsi = New String() {"", "فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"}
    Private ShamsiDate As New PersianCalendar

    Public Function TarikhShamsi(ByVal TypeKhorojiShamsiDate As NoveKhoroji, Optional ByVal Sal As Integer = Nothing, Optional ByVal Mah As Byte = Nothing, Optional ByVal Rooz As Byte = Nothing) As String
        Dim DReturn As Integer, MReturn As Integer, RReturn As Integer

        ' Nothing for Integer and Byte is 0, so a zero in any one part makes the whole result use
        ' today's date.
        If Sal = Nothing Or Mah = Nothing Or Rooz = Nothing Then
            DReturn = ShamsiDate.GetYear(Now)
            MReturn = ShamsiDate.GetMonth(Now)
            RReturn = ShamsiDate.GetDayOfMonth(Now)
        Else
            DReturn = Sal
            MReturn = Mah
            RReturn = Rooz
        End If


        ' Throws if the solar parts do not form a valid date, such as month 13.
        Dim MilaDateShamsi As New Date(DReturn, MReturn, RReturn, New PersianCalendar)

        Dim RooleHafteStr() As String = New String() {"شنبه", "یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنج شنبه", "جمعه"}
        ' With Saturday first, Weekday gives 1 for Saturday through 7 for Friday, matching
        ' RooleHafteStr after subtracting 1.
        Dim RooleHafteByte As Byte = CByte(Weekday(MilaDateShamsi, FirstDayOfWeek.Saturday))


        Select Case TypeKhorojiShamsiDate
            Case 10
                ' Mid from position 3 keeps the year's last two digits: 1403 becomes "03".
                Return CStr(RReturn) & "/" & CStr(MReturn) & "/" & Mid(CStr(DReturn), 3)
            Case 9
                Return CStr(RReturn) & "/" & CStr(MReturn) & "/" & CStr(DReturn)
            Case 13
                Return Mid(CStr(DReturn), 3) & "/" & CStr(MReturn) & "/" & CStr(RReturn)
            Case 12
                Return CStr(DReturn) & "/" & CStr(MReturn) & "/" & CStr(RReturn)
            Case 8
                Return RReturn & " " & NamMahShamsi(MReturn)
            Case 7
                Return RReturn & " " & NamMahShamsi(MReturn) & " " & Mid(CStr(DReturn), 3)
            Case 6
                Return RReturn & " " & NamMahShamsi(MReturn) & " " & DReturn
            Case 5
                Return RooleHafteStr(RooleHafteByte - 1) & " " & RReturn & " " & NamMahShamsi(MReturn)
            Case 4
                Return RooleHafteStr(RooleHafteByte - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & Mid(CStr(DReturn), 3)
            Case 3
                Return RooleHafteStr(RooleHafteByte - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & DReturn
            Case 2
                Return RooleHafteStr(RooleHafteByte - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & "ماه" & " " & Mid(CStr(DReturn), 3)
            Case 1
                Return RooleHafteStr(RooleHafteByte - 1) & " " & RReturn & " " & NamMahShamsi(MReturn) & " " & "ماه" & " " & DReturn
            Case 11
                Return RooleHafteStr(RooleHafteByte - 1) & "," & RReturn & " " & NamMahShamsi(MReturn) & "," & DReturn
            Case Else
                ' Any value outside 1 to 13 gives the text "0".
                Return 0
        End Select

    End Function

End Module
