Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Each case uses port 13 on the loopback with ServerZaman at 127.0.0.1. xUnit calls Dispose after
''' each case, which clears the saved settings.
''' </summary>
Public Class DaytimeTests
    Implements IDisposable

    ''' <summary>A server on port 13 that answers each connection with the UTC time an hour ahead, until stopped.</summary>
    Private Function SaatJolo() As TcpListener
        ' Binding port 13 throws while another listener holds it, so this must run before the
        ' Serve thread below takes the port.
        Dim l As New TcpListener(IPAddress.Loopback, 13)
        l.Start()
        ' The loop ends when l.Stop makes AcceptTcpClient throw a SocketException, which the empty
        ' Catch swallows and the thread exits.
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Using c As TcpClient = l.AcceptTcpClient()
                                            ' Javab's format is used one hour ahead, so GetTime
                                            ' should read about 60 minutes past Now.
                                            Dim b() As Byte = Text.Encoding.ASCII.GetBytes(DaytimeServer.Javab(Date.UtcNow.AddHours(1)))
                                            c.GetStream().Write(b, 0, b.Length)
                                        End Using
                                    Loop
                                Catch ex As SocketException
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
        Return l
    End Function

    ' Serve can't be stopped, so the cases without it come first, in one test.
    <Fact>
    Public Sub GetTimeReadsTheServerAndFlagsAWrongClock()
        SaveSetting("SunCalendarJaws", "Option", "ServerZaman", "127.0.0.1")
        ' No listener is running yet, so the connection is refused and the SocketException must
        ' reach the caller.
        Assert.ThrowsAny(Of SocketException)(Function() Daytime.GetTime())

        Dim l As TcpListener = SaatJolo()
        Try
            ' The band of 59.9 to 60.1 minutes allows six seconds either way for the round trip
            ' and for Javab dropping fractions of a second.
            Assert.InRange((Daytime.GetTime() - Now).TotalMinutes, 59.9, 60.1)
            Assert.True(Daytime.WindowsClockIncorrect())
        Finally
            l.Stop()
        End Try

        ' Serve never returns, so this thread keeps port 13 for the rest of the process; the Catch
        ' only covers a failed bind.
        Dim t As New Thread(Sub()
                                Try
                                    DaytimeServer.Serve(13)
                                Catch ex As SocketException
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
        Dim Zaman As Date = Nothing
        ' The function returns False while Serve is not yet listening, and True once GetTime has
        ' stored a time in Zaman.
        Pump(3000, Function()
                       Try
                           Zaman = Daytime.GetTime()
                           Return True
                       Catch ex As SocketException
                           Return False
                       End Try
                   End Function)
        ' Serve answers with the current UTC, so the result should be within three seconds of Now.
        Assert.InRange((Zaman - Now).TotalSeconds, -3, 3)
        Assert.False(Daytime.WindowsClockIncorrect())
    End Sub

    <Fact>
    Public Sub SetWindowsClockGoesThroughKernel32()
        ' Setting the clock to Now leaves it where it was; the case passes if the call does not
        ' throw.
        Daytime.SetWindowsClock(Now)
    End Sub

    <Fact>
    Public Sub ClockButtonWithoutInternetSaysSo()
        Using f As New frmMain
            f.Show()
            f.TabMain.SelectedTab = f.TabPageTanzimat
            ' The settings tab is selected before the click, and exactly one message is expected
            ' from the button.
            Assert.Equal({"عدم وجود ارتباط با اینترنت"}, BaPayam(Sub() f.btnBeroozResanyTarikh.PerformClick()))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PakKardanTanzimat()
    End Sub

End Class
