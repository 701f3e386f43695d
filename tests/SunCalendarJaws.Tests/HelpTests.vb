Imports System.IO
Imports System.Text

''' <summary>F1 help: the topics that the program's help handlers open.</summary>
Public Class HelpTests

    <Fact>
    Public Sub HelpFileBesideTheProgramHoldsEveryTopic()
        ' A CHM keeps the names of the files it holds as plain text.
        Dim Matn As String = Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(MahlNasbBarnameh, "help.chm")))
        For Each Mozoo As String In {"DatePicker", "RokhdadhaVaMoadelHa", "PayamGozary", "SabtPayam", "ModiryatPayamha", "MobadelTarikh",
                                     "KetabKhaneh", "Tanzimat", "TanzimatOwghat", "PanjrehPayam", "PanjrehKetab"}
            Assert.Contains("/" & Mozoo & ".htm", Matn)
        Next
    End Sub

End Class
