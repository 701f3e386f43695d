Imports System.Reflection

' The tests share the program's registry settings and its default form instances, so they run
' one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Helpers that drive the program's forms the way their events do.</summary>
Module Komak

    ''' <summary>Runs a member of obj (or of the type, for a module) that its events would run.</summary>
    Function Seda(ByVal obj As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf obj Is Type, DirectCast(obj, Type), obj.GetType())
        Dim m As MethodInfo = t.GetMethod(name, BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return m.Invoke(If(TypeOf obj Is Type, Nothing, obj), args)
    End Function

    ''' <summary>A private field of obj.</summary>
    Function Meydan(ByVal obj As Object, ByVal name As String) As Object
        Return obj.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(obj)
    End Function

    ''' <summary>Lets the form timers run for up to ms milliseconds, or until done is True.</summary>
    Sub Pump(ByVal ms As Integer, Optional ByVal done As Func(Of Boolean) = Nothing)
        Dim ta As Date = Now.AddMilliseconds(ms)
        While Now < ta AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Runs action and answers every message box it shows with the button of javab; gives the
    ''' boxes' texts.
    ''' </summary>
    Function BaPayam(ByVal action As Action, Optional ByVal javab As DialogResult = DialogResult.OK) As List(Of String)
        Dim Matnha As New List(Of String)
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
                                     Matnha.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                                     f.DialogResult = javab
                                 Next
                             End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Dispose()
        End Try
        Return Matnha
    End Function

    ''' <summary>The program's default form instances, as its own code reaches them.</summary>
    ReadOnly Property Forms As Global.SunCalendarJaws.My.MyProject.MyForms
        Get
            Return Global.SunCalendarJaws.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs action with the chosen events file swapped for a copy whose events have no links (Nove 0).</summary>
    Sub BaRokhdadBiLink(ByVal action As Action)
        Dim Ghabli As String = RokhdadEntekhaby
        Dim Masir As String = IO.Path.Combine(MahlNasbBarnameh, "Events", "RokhdadBiLink.xml")
        IO.File.WriteAllText(Masir, IO.File.ReadAllText(IO.Path.Combine(MahlNasbBarnameh, "Events", Ghabli & ".xml")) _
            .Replace(Ghabli, "RokhdadBiLink").Replace("<Nove>1</Nove>", "<Nove>0</Nove>"))
        RokhdadEntekhaby = "RokhdadBiLink"
        Try
            action()
        Finally
            RokhdadEntekhaby = Ghabli
            IO.File.Delete(Masir)
        End Try
    End Sub

    ''' <summary>Removes the program's settings that a test wrote.</summary>
    Sub PakKardanTanzimat()
        Try
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\SunCalendarJaws")
        Catch ex As ArgumentException
        End Try
    End Sub

End Module
