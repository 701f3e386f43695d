''' <summary>Shows the text and the description of an event whose link was clicked.</summary>
Public Class frmWiki

    ''' <summary>
    ''' Finds, under the day nodes K1, K2 and K3 of the events file, the event whose link less its
    ''' first eight characters (the "https://" that LinkClicked drops) is address, and shows its
    ''' text and description. An address that no event has leaves the box empty.
    ''' </summary>
    ''' <param name="sender">The element the click came from; the callers pass Nothing and it is not read.</param>
    Public Sub AmadehSazi(ByVal address As String, ByVal K1 As String, ByVal K2 As String, ByVal K3 As String, ByVal sender As Object)
        Dim Rokhdadha() As String = Nothing
        Dim Linkha() As String = Nothing
        Dim Tozihat() As String = Nothing
        txtMatn.Text = ""
        openXml(MahlNasbBarnameh & "/Events/" & RokhdadEntekhaby & ".xml")
        ReadListRokhdadha(K1, K2, K3, Rokhdadha, Linkha, Tozihat)
        If Not IsArray(Rokhdadha) Then Exit Sub
        For i As Integer = 0 To Rokhdadha.Length - 1
            If Mid(Linkha(i), 9) = address Then
                txtMatn.Text = Rokhdadha(i) & vbCrLf & Tozihat(i)
                Exit For
            End If
        Next
    End Sub

End Class
