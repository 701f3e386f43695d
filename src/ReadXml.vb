''' <summary>
''' Reads the program's XML files. openXml loads a file, and the reads that follow use it until the
''' next openXml.
''' </summary>
Module ReadXml

    Private Sanad As New XmlDocument

    ''' <summary>Loads the XML file at path for the reads that follow.</summary>
    Public Sub openXml(ByVal path As String)
        Sanad = New XmlDocument
        Sanad.Load(path)
    End Sub

    ''' <summary>The text of the node at xpath, or "" where there is none.</summary>
    Public Function ReadNode(ByVal xpath As String) As String
        Dim Gereh As XmlNode = Sanad.SelectSingleNode(xpath)
        If Gereh Is Nothing Then Return ""
        Return Gereh.InnerText
    End Function

    ''' <summary>
    ''' The events (Rokhdad elements) under the day nodes K1, K2 and K3, in that order, with each
    ''' event's link, and its description when asked, at the same index. Where there is no event
    ''' the arrays are Nothing.
    ''' </summary>
    Public Sub ReadListRokhdadha(ByVal K1 As String, ByVal K2 As String, ByVal K3 As String, ByRef Rokhdadha() As String, ByRef Linkha() As String, Optional ByRef Tozihat() As String = Nothing)
        Dim Matnha As New List(Of String), Adresha As New List(Of String), Sharhha As New List(Of String)
        For Each K As String In New String() {K1, K2, K3}
            For Each Rokhdad As XmlElement In Sanad.SelectNodes(K & "/Rokhdad")
                Matnha.Add(Rokhdad.InnerText)
                Adresha.Add(Rokhdad.GetAttribute("Link"))
                Sharhha.Add(Rokhdad.GetAttribute("Tozih"))
            Next
        Next
        Rokhdadha = Nothing
        Linkha = Nothing
        Tozihat = Nothing
        If Matnha.Count > 0 Then
            Rokhdadha = Matnha.ToArray()
            Linkha = Adresha.ToArray()
            Tozihat = Sharhha.ToArray()
        End If
    End Sub

    ''' <summary>The events under the day nodes K1, K2 and K3, without their links.</summary>
    Public Sub ReadListRokhdadhaBiWiki(ByVal K1 As String, ByVal K2 As String, ByVal K3 As String, ByRef Rokhdadha() As String)
        Dim Linkha() As String = Nothing
        ReadListRokhdadha(K1, K2, K3, Rokhdadha, Linkha)
    End Sub

End Module
