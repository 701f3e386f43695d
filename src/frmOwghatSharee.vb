' Shows the given text in a small window and can play an audio file whose path comes from saved
' settings. Load places the form at the bottom-right of the screen's working area. AmadehSazi
' fills the text and, when asked, creates the player. The Pakhsh flag records whether a player
' exists, so that closing the form or clicking the exit link stops it.
Option Explicit On
Option Infer Off
Option Strict On

Imports System.Windows.Forms
Imports WMPLib

Public Class frmOwghatSharee

    Private newWmp As WindowsMediaPlayer

    ''' <summary>
    ''' Set to True only when a player was created; newWmp is Nothing otherwise, so each close path
    ''' checks this flag first.
    ''' </summary>
    Private Pakhsh As Boolean = False
    Private Sub FormOnTaskbar()
        Dim xscreen, yscreen As Integer
        ' WorkingArea excludes the taskbar; the form sits 7 pixels inside its bottom-right corner,
        ' e.g. Right 1366, Width 271 gives x 1088.
        xscreen = My.Computer.Screen.WorkingArea.Right - Me.Width - 7

        ' The same 7-pixel inset is applied vertically, which keeps the form above the taskbar.
        yscreen = My.Computer.Screen.WorkingArea.Bottom - Me.Height - 7

        Me.Location = New System.Drawing.Point(xscreen, yscreen)
    End Sub

    Private Sub frmOwghatSharee_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Pakhsh = True Then
            newWmp.close()
        End If
    End Sub

    Private Sub frmOwghatSharee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FormOnTaskbar()
    End Sub

    Public Sub AmadehSazi(ByVal info As String, ByVal Azan As Boolean)
        txtInfoOwghat.Text = info

        If Azan = True Then
            Dim Filepath As String = GetSetting("SunCalendarJaws", "Option", "FileAzan", "")

            ' An empty path means no file is configured, so Pakhsh keeps whatever value it already
            ' had.
            If Filepath <> "" Then
                If My.Computer.FileSystem.FileExists(Filepath) = True Then
                    newWmp = New WindowsMediaPlayer()
                    newWmp.URL = Filepath
                    Pakhsh = True
                Else
                    Pakhsh = False
                End If
            End If
        End If
    End Sub

    Private Sub lLblKhorooj_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lLblKhorooj.LinkClicked
        If Pakhsh = True Then
            ' Stops the audio before the form is disposed.
            newWmp.close()
        End If
        Me.Dispose()
    End Sub

End Class
