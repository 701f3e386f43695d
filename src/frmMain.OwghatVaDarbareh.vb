' Handles the prayer-times settings tab and the About tab of the main form, plus tab switching and
' Escape-to-close. The adhan checkbox controls the file picker. The save button checks the chosen
' city and, for the custom "شهر من" entry, its coordinates. It then writes them with SaveSetting
' and asks frmSysTray to reload the times. TabMain_Selected loads each tab's content every time
' that tab is selected, so no tab keeps its state from the last visit.
Imports System.Globalization

Partial Public Class frmMain

#Region "Events"


    ''' <summary>
    ''' Keeps the path box and browse button enabled only while adhan playback is checked; the save
    ''' handler reads the same checkbox to decide whether to store or clear the path.
    ''' </summary>
    Private Sub chPakhshAzan_CheckStateChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles chPakhshAzan.CheckStateChanged
        If chPakhshAzan.Checked = True Then
            txtFileAzan.Enabled = True
            btnVorodSeda.Enabled = True
        Else
            txtFileAzan.Enabled = False
            btnVorodSeda.Enabled = False
        End If
    End Sub

    Private Sub btnVorodSeda_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnVorodSeda.Click
        ' On Cancel the text box keeps its previous path.
        If OpenFileDialogAzan.ShowDialog() = DialogResult.OK Then
            Me.txtFileAzan.Text = OpenFileDialogAzan.FileName
        End If
    End Sub

    Private Sub btnZakhirehOwghatShareeTanzimat_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnZakhirehOwghatShareeTanzimat.Click
        ' Only text matching an existing list item passes, so a typed city name that is not in the
        ' list falls to the Else branch.
        If cmbShahr.Items.Contains(cmbShahr.Text) Then
            If cmbShahr.Text = "شهر من" Then
                Dim OwghatSharee As New clsOvghatSharee
                Dim Fajr As String = Nothing
                Dim TolooAftab As String = Nothing
                Dim Zohr As String = Nothing
                Dim GhoroobAftab As String = Nothing
                Dim Maghreb As String = Nothing

                Try
                    ' The computed times are discarded; the call only checks that both fields
                    ' convert with CSng and that ProcessALL accepts them. Non-numeric input
                    ' throws, shows the message and leaves every setting unchanged.
                    OwghatSharee.ProcessALL(1, 1, CSng(txtTool.Text), CSng(txtArz.Text), Fajr, TolooAftab, Zohr, GhoroobAftab, Maghreb)
                Catch ex As Exception
                    MessageBox.Show("لطفا طول و عرض جغرافیایی را به درستی وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End Try

            End If
            ' These keys are written from the current text boxes whichever city is chosen, not
            ' only for the custom entry.
            SaveSetting("SunCalendarJaws", "Option", "ToolShahrMan", txtTool.Text)
            SaveSetting("SunCalendarJaws", "Option", "ArzShahrMan", txtArz.Text)
            ' All three values go into one string separated by pipes, so values 51.4 and 35.7 for
            ' a city give "Name|51.4|35.7".
            SaveSetting("SunCalendarJaws", "Option", "ShahrOwghtSharee", cmbShahr.Text + "|" + txtTool.Text + "|" + txtArz.Text)
            ' Runs after the city settings are written so the tray form reloads from the new
            ' values. It also runs before the adhan file check, so a bad file path does not undo
            ' the saved city.
            frmSysTray.GerftanOwghatSharee()

        Else
            MessageBox.Show("شهر انتخابی شما وجود ندارد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Me.cmbShahr.Focus()
            Exit Sub
        End If


        If chPakhshAzan.Checked = True Then
            If txtFileAzan.Text IsNot Nothing Then
                Try
                    ' The path is stored only when the file exists; otherwise focus returns to the
                    ' box and the earlier stored path stays.
                    If My.Computer.FileSystem.FileExists(txtFileAzan.Text) Then
                        SaveSetting("SunCalendarJaws", "Option", "FileAzan", txtFileAzan.Text)
                    Else
                        MessageBox.Show("آدرس فایل اذان صحیح نمی باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Me.txtFileAzan.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
            End If

        Else
            ' With playback off, the stored path is cleared to an empty string.
            SaveSetting("SunCalendarJaws", "Option", "FileAzan", "")

        End If


    End Sub

    Private Sub txtTool_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtTool.HelpRequested
        ' All five help handlers open the same topic of help.chm in the application folder.
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "TanzimatOwghat.htm")
    End Sub

    Private Sub txtArz_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtArz.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "TanzimatOwghat.htm")
    End Sub

    Private Sub txtFileAzan_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtFileAzan.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "TanzimatOwghat.htm")
    End Sub

    Private Sub btnVorodSeda_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnVorodSeda.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "TanzimatOwghat.htm")
    End Sub

    Private Sub btnZakhirehOwghatShareeTanzimat_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnZakhirehOwghatShareeTanzimat.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic, "TanzimatOwghat.htm")
    End Sub

#End Region




#Region "Functions"

    Public Sub AmadehSaziDarbareh()
        Dim HTMLCode As String = "<html dir=rtl><head><title>About SunCalendarJaws</title></head><body><font face='Tahoma'><p>تقویم خورشید : نگارش 1.0 </p><p>تهیه شده توسط : نویسنده اول - نویسنده دوم </p><p>خواهشمند است نظرات ، انتقادات و پیشنهاد های خود را درجهت بهبود این برنامه با ما از طریق ایمیل زیر در میان بگذارید </p><a href='mailto:author@mail.example?subject=SunCalendarJaws1.0'>author@mail.example</a></br><a href='http://www.calendar.example/'>www.calendar.example</a><p>همیشه دست هایی که به تو کمک می کنند بهتر از دست هایی است که برایت دعا می کنند. کوروش بزرگ</p></font></body></html>"
        ' Lets links in the generated page be followed inside the browser control.
        wbDarbareh.AllowNavigation = True
        wbDarbareh.DocumentText = HTMLCode
    End Sub

#End Region

    Private Sub TabMain_Selected(sender As Object, e As System.Windows.Forms.TabControlEventArgs) Handles TabMain.Selected
        If e.TabPage Is TabPageMobadelTarikh Then
            ' Picks the first conversion option only when none is selected, so an earlier choice
            ' survives a return to the tab.
            If cmbTabdilAz.SelectedIndex = -1 Then
                cmbTabdilAz.SelectedIndex = 0
            End If


        ElseIf e.TabPage Is TabPageTaghvimRooz Then
            DatePicker1_TaghirTarikh(ShamsiDate.GetYear(Now), ShamsiDate.GetMonth(Now), ShamsiDate.GetDayOfMonth(Now))

        ElseIf e.TabPage Is TabPageSabtPayam Then
            ' Resets the repeat option and the time fields to the current hour and minute on every
            ' visit.
            Me.comboTekrar.SelectedIndex = 0
            Me.nudSaat.Value = Now.Hour
            Me.nudDaghigheh.Value = Now.Minute
            GetListPaymha()

        ElseIf e.TabPage Is TabPageKetabKhaneh Then
            AvardanKetabHa()


        ElseIf e.TabPage Is TabPageTanzimat Then
            GerftanTanzimat()

        ElseIf e.TabPage Is TabPageDarbareh Then
            AmadehSaziDarbareh()


        End If

    End Sub

    Private Sub frmMain_PreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()

        End Select

    End Sub


End Class
