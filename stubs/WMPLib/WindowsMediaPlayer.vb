' Stand-in for Windows Media Player's COM interop (WMPLib), which this system lacks: only what
' SunCalendarJaws calls. It reports what it plays on standard output instead of playing it.
Namespace WMPLib
    Public Class WindowsMediaPlayer
        Private mUrl As String

        ''' <summary>Setting the URL starts playback.</summary>
        Public Property URL As String
            Get
                Return mUrl
            End Get
            Set(ByVal value As String)
                mUrl = value
                Console.Out.WriteLine("WMPLib: playing " & mUrl)
                Console.Out.Flush()
            End Set
        End Property

        ''' <summary>Stops playback.</summary>
        Public Sub close()
            Console.Out.WriteLine("WMPLib: stopped " & mUrl)
            Console.Out.Flush()
        End Sub
    End Class
End Namespace
