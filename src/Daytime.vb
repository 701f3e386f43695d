Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

''' <summary>
''' Reads the time from a daytime server (RFC 867, TCP port 13) and sets the clock from it.
''' The server's name is the setting ServerZaman (SunCalendarJaws / Option).
''' </summary>
Public Module Daytime
    ''' <summary>Seconds that the clock may differ from the server before it counts as wrong.</summary>
    Private Const TolerancySaniyeh As Integer = 10

    ''' <summary>The layout of kernel32's SYSTEMTIME: eight WORDs.</summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure SYSTEMTIME
        Public wYear As Short
        Public wMonth As Short
        Public wDayOfWeek As Short
        Public wDay As Short
        Public wHour As Short
        Public wMinute As Short
        Public wSecond As Short
        Public wMilliseconds As Short
    End Structure

    Private Declare Function SetLocalTime Lib "kernel32.dll" (ByRef lpSystemTime As SYSTEMTIME) As Boolean

    ''' <summary>
    ''' Asks the daytime server for the time. Its answer is in NIST's form,
    ''' "JJJJJ YY-MM-DD HH:MM:SS TT L H msADV UTC(NIST) *", the date and time in UTC;
    ''' the result is local time.
    ''' </summary>
    Public Function GetTime() As Date
        Dim Server As String = GetSetting("SunCalendarJaws", "Option", "ServerZaman", "time.nist.gov")
        Dim Javab As String
        Using Client As New TcpClient(Server, 13)
            Using Reader As New StreamReader(Client.GetStream())
                Javab = Reader.ReadToEnd()
            End Using
        End Using
        ' Field 0 is the Modified Julian Date, fields 1 and 2 the date and the time.
        Dim Fields() As String = Javab.Trim().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Return Date.ParseExact(Fields(1) & " " & Fields(2), "yy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal)
    End Function

    ''' <summary>True when this machine's clock and the server's time differ by more than the tolerance.</summary>
    Public Function WindowsClockIncorrect() As Boolean
        Return Math.Abs((Now - GetTime()).TotalSeconds) > TolerancySaniyeh
    End Function

    ''' <summary>Sets the clock to the given local time through kernel32's SetLocalTime.</summary>
    Public Sub SetWindowsClock(ByVal Zaman As Date)
        Dim St As New SYSTEMTIME
        St.wYear = CShort(Zaman.Year)
        St.wMonth = CShort(Zaman.Month)
        St.wDayOfWeek = CShort(Zaman.DayOfWeek)
        St.wDay = CShort(Zaman.Day)
        St.wHour = CShort(Zaman.Hour)
        St.wMinute = CShort(Zaman.Minute)
        St.wSecond = CShort(Zaman.Second)
        St.wMilliseconds = CShort(Zaman.Millisecond)
        SetLocalTime(St)
    End Sub
End Module
