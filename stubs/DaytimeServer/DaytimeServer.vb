' Stand-in for a NIST daytime server (RFC 867), for running and testing the clock update here:
' listens on 127.0.0.1, port 13 or the port given as the first argument, answers each connection
' with this machine's current UTC time in NIST's form, then closes it. Runs until killed.
Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module DaytimeServer
    Sub Main(ByVal args() As String)
        Serve(If(args.Length > 0, Integer.Parse(args(0)), 13))
    End Sub

    ''' <summary>Serves the daytime on 127.0.0.1 at the given port; never returns.</summary>
    Public Sub Serve(ByVal port As Integer)
        Dim Listener As New TcpListener(IPAddress.Loopback, port)
        Listener.Start()
        Do
            Using Client As TcpClient = Listener.AcceptTcpClient()
                Dim Bytes() As Byte = Encoding.ASCII.GetBytes(Javab(Date.UtcNow))
                Client.GetStream().Write(Bytes, 0, Bytes.Length)
            End Using
        Loop
    End Sub

    ''' <summary>NIST's form: "JJJJJ YY-MM-DD HH:MM:SS TT L H msADV UTC(NIST) *", JJJJJ the Modified Julian Date.</summary>
    Public Function Javab(ByVal Utc As Date) As String
        Dim Mjd As Integer = (Utc.Date - New Date(1858, 11, 17)).Days
        Return vbLf & Mjd.ToString("00000") & " " & Utc.ToString("yy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " 00 0 0  50.0 UTC(NIST) *" & vbLf
    End Function
End Module
