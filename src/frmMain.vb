' Defines the main window as a partial Windows Forms class: the constructor builds the controls
' through InitializeComponent, a Persian calendar and a read-only string collection are kept as
' fields, and a Win32 connection check is imported from wininet.dll.
Imports System
Imports System.ComponentModel
Imports System.Globalization
Imports System.Collections.ObjectModel
Imports Microsoft.VisualBasic
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports WMPLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private ShamsiDate As New PersianCalendar
    Private searchResults As ReadOnlyCollection(Of String)

    ''' <summary>
    ''' Aliased to the ANSI entry point, so the URL string is marshalled as ANSI text.
    ''' </summary>
    Private Declare Ansi Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal lpszUrl As String, ByVal dwFlags As Integer, ByVal dwReserved As Integer) As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPageDarbareh As System.Windows.Forms.TabPage
    Friend WithEvents wbDarbareh As System.Windows.Forms.WebBrowser
#End Region

End Class
