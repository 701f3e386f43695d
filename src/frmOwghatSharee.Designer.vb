<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOwghatSharee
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
    Friend WithEvents tlpOwghatSharee As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtInfoOwghat As System.Windows.Forms.TextBox
    Friend WithEvents lLblKhorooj As System.Windows.Forms.LinkLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpOwghatSharee = New System.Windows.Forms.TableLayoutPanel
        Me.txtInfoOwghat = New System.Windows.Forms.TextBox
        Me.lLblKhorooj = New System.Windows.Forms.LinkLabel
        Me.tlpOwghatSharee.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpOwghatSharee
        '
        Me.tlpOwghatSharee.ColumnCount = 1
        Me.tlpOwghatSharee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpOwghatSharee.Controls.Add(Me.txtInfoOwghat, 0, 0)
        Me.tlpOwghatSharee.Controls.Add(Me.lLblKhorooj, 0, 1)
        Me.tlpOwghatSharee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpOwghatSharee.Location = New System.Drawing.Point(0, 0)
        Me.tlpOwghatSharee.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpOwghatSharee.Name = "tlpOwghatSharee"
        Me.tlpOwghatSharee.RowCount = 2
        Me.tlpOwghatSharee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOwghatSharee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOwghatSharee.Size = New System.Drawing.Size(255, 72)
        Me.tlpOwghatSharee.TabIndex = 0
        '
        'txtInfoOwghat
        '
        Me.txtInfoOwghat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInfoOwghat.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtInfoOwghat.Location = New System.Drawing.Point(3, 4)
        Me.txtInfoOwghat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtInfoOwghat.Name = "txtInfoOwghat"
        Me.txtInfoOwghat.ReadOnly = True
        Me.txtInfoOwghat.Size = New System.Drawing.Size(249, 27)
        Me.txtInfoOwghat.TabIndex = 0
        Me.txtInfoOwghat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lLblKhorooj
        '
        Me.lLblKhorooj.AutoSize = True
        Me.lLblKhorooj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lLblKhorooj.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lLblKhorooj.Location = New System.Drawing.Point(3, 36)
        Me.lLblKhorooj.Name = "lLblKhorooj"
        Me.lLblKhorooj.Size = New System.Drawing.Size(249, 36)
        Me.lLblKhorooj.TabIndex = 1
        Me.lLblKhorooj.TabStop = True
        Me.lLblKhorooj.Text = "خروج"
        Me.lLblKhorooj.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmOwghatSharee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(255, 72)
        Me.Controls.Add(Me.tlpOwghatSharee)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmOwghatSharee"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.Text = "اوقات شرعی"
        Me.tlpOwghatSharee.ResumeLayout(False)
        Me.tlpOwghatSharee.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
