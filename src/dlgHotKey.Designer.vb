<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgHotKey
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.chCtrl = New System.Windows.Forms.CheckBox
        Me.chShift = New System.Windows.Forms.CheckBox
        Me.chAlt = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboKeys = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(112, 101)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(76, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "ثبت"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(3, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "انصراف"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(85, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "کلید ترکیبی مد نظر خود را انتخاب کنید"
        '
        'chCtrl
        '
        Me.chCtrl.AutoSize = True
        Me.chCtrl.Location = New System.Drawing.Point(213, 36)
        Me.chCtrl.Name = "chCtrl"
        Me.chCtrl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chCtrl.Size = New System.Drawing.Size(43, 17)
        Me.chCtrl.TabIndex = 2
        Me.chCtrl.Text = "Ctrl"
        Me.chCtrl.UseVisualStyleBackColor = True
        '
        'chShift
        '
        Me.chShift.AutoSize = True
        Me.chShift.Location = New System.Drawing.Point(109, 36)
        Me.chShift.Name = "chShift"
        Me.chShift.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chShift.Size = New System.Drawing.Size(48, 17)
        Me.chShift.TabIndex = 3
        Me.chShift.Text = "Shift"
        Me.chShift.UseVisualStyleBackColor = True
        '
        'chAlt
        '
        Me.chAlt.AutoSize = True
        Me.chAlt.Location = New System.Drawing.Point(14, 36)
        Me.chAlt.Name = "chAlt"
        Me.chAlt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chAlt.Size = New System.Drawing.Size(39, 17)
        Me.chAlt.TabIndex = 4
        Me.chAlt.Text = "Alt"
        Me.chAlt.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(195, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "به همراه کلید"
        '
        'cboKeys
        '
        Me.cboKeys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeys.FormattingEnabled = True
        Me.cboKeys.Location = New System.Drawing.Point(14, 68)
        Me.cboKeys.Name = "cboKeys"
        Me.cboKeys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKeys.Size = New System.Drawing.Size(175, 21)
        Me.cboKeys.TabIndex = 6
        '
        'dlgHotKey
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(270, 142)
        Me.Controls.Add(Me.cboKeys)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chAlt)
        Me.Controls.Add(Me.chShift)
        Me.Controls.Add(Me.chCtrl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgHotKey"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعیین کلید دسترسی سریع"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chShift As System.Windows.Forms.CheckBox
    Friend WithEvents chAlt As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboKeys As System.Windows.Forms.ComboBox

End Class
