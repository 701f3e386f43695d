''' <summary>
''' Lets the user choose one key plus at least one of Ctrl, Shift and Alt, saves the choice, and
''' registers it as hotkey id 0 through frmSysTray.SC. The saved string holds "^", "+" and "%" for
''' Ctrl, Shift and Alt, followed by a decimal key code. F1–F12 map to 112–123, and every other key
''' maps to the character code of its text. On load the saved string is parsed back into the check
''' boxes and the combo box.
''' </summary>
Public Class dlgHotKey

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If cboKeys.SelectedIndex = -1 Then
            MessageBox.Show("لطفا یک کلید را انتخاب کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            cboKeys.Focus()
            Exit Sub
        End If
        If chCtrl.Checked = False AndAlso chShift.Checked = False AndAlso chAlt.Checked = False Then
            MessageBox.Show("شما باید یکی از چک باکس ها را انتخاب کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            chCtrl.Focus()
            Exit Sub
        End If

        ' The result is set before Close, so a caller showing this dialog modally sees OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim Str As String = Nothing

        ' Str starts as Nothing, which string concatenation treats as empty. For example,
        ' Ctrl+Alt+F5 builds "^%116".
        If chCtrl.Checked Then Str += "^"
        If chShift.Checked Then Str += "+"
        If chAlt.Checked Then Str += "%"

        Select Case cboKeys.Text
            Case "F1"
                Str += "112"
            Case "F2"
                Str += "113"
            Case "F3"
                Str += "114"
            Case "F4"
                Str += "115"
            Case "F5"
                Str += "116"
            Case "F6"
                Str += "117"
            Case "F7"
                Str += "118"
            Case "F8"
                Str += "119"
            Case "F9"
                Str += "120"
            Case "F10"
                Str += "121"
            Case "F11"
                Str += "122"
            Case "F12"
                Str += "123"
            Case Else
                ' Asc uses the first character only, so "A" gives "65" and "7" gives "55".
                Str += Asc(cboKeys.Text).ToString
        End Select

        ' The old registration for id 0 is removed before the new one is stored and registered, so
        ' only one combination stays active under that id.
        frmSysTray.SC.Unregister(0)
        SaveSetting("SunCalendarJaws", "Option", "HotKeyTarikh", Str)

        If Str <> Nothing Then
            Dim Modifiers As Integer = 0

            ' Flags are Ctrl 2, Shift 4, Alt 1. For example, "^%116" yields 3, and once the
            ' prefixes are stripped, CInt gets "116".
            If InStr(Str, "^") <> 0 Then Modifiers += 2
            If InStr(Str, "+") <> 0 Then Modifiers += 4
            If InStr(Str, "%") <> 0 Then Modifiers += 1
            Str = Replace(Str, "^", "")
            Str = Replace(Str, "+", "")
            Str = Replace(Str, "%", "")
            frmSysTray.SC.Register(0, Modifiers, CInt(Str))
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgHotKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Keys() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "H", "K", "L", "M", "N", "O", "P", _
            "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", _
             "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12"}

        cboKeys.Items.Clear()
        cboKeys.Items.AddRange(Keys)

        ' "None" is returned when nothing was saved, and the controls then keep their defaults.
        Dim MyStr As String = GetSetting("SunCalendarJaws", "Option", "HotKeyTarikh", "None")
        If MyStr = "None" Then Exit Sub

        If InStr(MyStr, "^") <> 0 Then chCtrl.Checked = True
        If InStr(MyStr, "+") <> 0 Then chShift.Checked = True
        If InStr(MyStr, "%") <> 0 Then chAlt.Checked = True
        MyStr = Replace(MyStr, "^", "")
        MyStr = Replace(MyStr, "+", "")
        MyStr = Replace(MyStr, "%", "")

        Select Case MyStr
            Case "112"
                cboKeys.Text = "F1"
            Case "113"
                cboKeys.Text = "F2"
            Case "114"
                cboKeys.Text = "F3"
            Case "115"
                cboKeys.Text = "F4"
            Case "116"
                cboKeys.Text = "F5"
            Case "117"
                cboKeys.Text = "F6"
            Case "118"
                cboKeys.Text = "F7"
            Case "119"
                cboKeys.Text = "F8"
            Case "120"
                cboKeys.Text = "F9"
            Case "121"
                cboKeys.Text = "F10"
            Case "122"
                cboKeys.Text = "F11"
            Case "123"
                cboKeys.Text = "F12"
            Case Else
                ' Chr reverses the Asc encoding from OK_Button_Click, so "65" restores "A".
                cboKeys.Text = Chr(CInt(MyStr))
        End Select

    End Sub
End Class
