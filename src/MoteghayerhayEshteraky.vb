''' <summary>Values shared by the program's forms and modules.</summary>
Module MoteghayerhayEshteraky

    ''' <summary>The program's folder; Events\, Library\ and Sounds\ lie in it.</summary>
    Public MahlNasbBarnameh As String = My.Application.Info.DirectoryPath

    ''' <summary>Name of the events file in Events\ and of its root element.</summary>
    Public RokhdadEntekhaby As String = "Rokhdadha"

    ''' <summary>Whole days added to the lunar calendar.</summary>
    Public AdjustHijriDate As Integer = 0

    Private Tasadofi As New Random()

    ''' <summary>A random whole number from Min to Max, both included.</summary>
    Public Function RandomSelect(ByVal Max As Integer, ByVal Min As Integer) As Integer
        Return Tasadofi.Next(Min, Max + 1)
    End Function

End Module
