<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayam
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
        Me.tlpPayam = New System.Windows.Forms.TableLayoutPanel
        Me.tlpAction = New System.Windows.Forms.TableLayoutPanel
        Me.lblExit = New System.Windows.Forms.LinkLabel
        Me.lblSnooze = New System.Windows.Forms.LinkLabel
        Me.lblDelete = New System.Windows.Forms.LinkLabel
        Me.lstvPayam = New System.Windows.Forms.ListView
        Me.tlpPayam.SuspendLayout()
        Me.tlpAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpPayam
        '
        Me.tlpPayam.ColumnCount = 1
        Me.tlpPayam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPayam.Controls.Add(Me.tlpAction, 0, 1)
        Me.tlpPayam.Controls.Add(Me.lstvPayam, 0, 0)
        Me.tlpPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPayam.Location = New System.Drawing.Point(0, 0)
        Me.tlpPayam.Name = "tlpPayam"
        Me.tlpPayam.RowCount = 2
        Me.tlpPayam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 85.35032!))
        Me.tlpPayam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.64968!))
        Me.tlpPayam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPayam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPayam.Size = New System.Drawing.Size(323, 314)
        Me.tlpPayam.TabIndex = 0
        '
        'tlpAction
        '
        Me.tlpAction.ColumnCount = 3
        Me.tlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAction.Controls.Add(Me.lblExit, 0, 0)
        Me.tlpAction.Controls.Add(Me.lblSnooze, 0, 0)
        Me.tlpAction.Controls.Add(Me.lblDelete, 0, 0)
        Me.tlpAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAction.Location = New System.Drawing.Point(3, 271)
        Me.tlpAction.Name = "tlpAction"
        Me.tlpAction.RowCount = 1
        Me.tlpAction.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAction.Size = New System.Drawing.Size(317, 40)
        Me.tlpAction.TabIndex = 1
        '
        'lblExit
        '
        Me.lblExit.AutoSize = True
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblExit.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblExit.LinkColor = System.Drawing.SystemColors.Highlight
        Me.lblExit.Location = New System.Drawing.Point(3, 0)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(31, 40)
        Me.lblExit.TabIndex = 2
        Me.lblExit.TabStop = True
        Me.lblExit.Text = "خروج"
        '
        'lblSnooze
        '
        Me.lblSnooze.AutoSize = True
        Me.lblSnooze.BackColor = System.Drawing.Color.Transparent
        Me.lblSnooze.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSnooze.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblSnooze.LinkColor = System.Drawing.SystemColors.Highlight
        Me.lblSnooze.Location = New System.Drawing.Point(110, 0)
        Me.lblSnooze.Name = "lblSnooze"
        Me.lblSnooze.Size = New System.Drawing.Size(99, 13)
        Me.lblSnooze.TabIndex = 1
        Me.lblSnooze.TabStop = True
        Me.lblSnooze.Text = "معلق کن"
        Me.lblSnooze.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDelete
        '
        Me.lblDelete.AutoSize = True
        Me.lblDelete.BackColor = System.Drawing.Color.Transparent
        Me.lblDelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDelete.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblDelete.LinkColor = System.Drawing.SystemColors.Highlight
        Me.lblDelete.Location = New System.Drawing.Point(275, 0)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(39, 40)
        Me.lblDelete.TabIndex = 0
        Me.lblDelete.TabStop = True
        Me.lblDelete.Text = "پاک کن"
        '
        'lstvPayam
        '
        Me.lstvPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstvPayam.FullRowSelect = True
        Me.lstvPayam.Location = New System.Drawing.Point(3, 3)
        Me.lstvPayam.MultiSelect = False
        Me.lstvPayam.Name = "lstvPayam"
        Me.lstvPayam.RightToLeftLayout = True
        Me.lstvPayam.Size = New System.Drawing.Size(317, 262)
        Me.lstvPayam.TabIndex = 0
        Me.lstvPayam.UseCompatibleStateImageBehavior = False
        Me.lstvPayam.View = System.Windows.Forms.View.List
        '
        'frmPayam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 314)
        Me.Controls.Add(Me.tlpPayam)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmPayam"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.Text = "پنجره پیام"
        Me.tlpPayam.ResumeLayout(False)
        Me.tlpAction.ResumeLayout(False)
        Me.tlpAction.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpPayam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpAction As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblExit As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSnooze As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents lstvPayam As System.Windows.Forms.ListView
End Class
