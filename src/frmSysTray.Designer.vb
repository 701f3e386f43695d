<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSysTray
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
    Friend WithEvents NotifyIconTaghvim As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStripSysTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTaghvim As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbyat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKhorooj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrPayam As System.Windows.Forms.Timer
    Friend WithEvents tmrSnooze As System.Windows.Forms.Timer
    Friend WithEvents tmrOwghatSharee As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSysTray))
        Me.NotifyIconTaghvim = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStripSysTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTaghvim = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbyat = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKhorooj = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrPayam = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSnooze = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOwghatSharee = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStripSysTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIconTaghvim
        '
        Me.NotifyIconTaghvim.ContextMenuStrip = Me.ContextMenuStripSysTray
        Me.NotifyIconTaghvim.Icon = CType(resources.GetObject("NotifyIconTaghvim.Icon"), System.Drawing.Icon)
        Me.NotifyIconTaghvim.Text = "تقویم خورشید"
        Me.NotifyIconTaghvim.Visible = True
        '
        'ContextMenuStripSysTray
        '
        Me.ContextMenuStripSysTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTaghvim, Me.mnuAbyat, Me.mnuKhorooj})
        Me.ContextMenuStripSysTray.Name = "ContextMenuStripSysTray"
        Me.ContextMenuStripSysTray.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'mnuTaghvim
        '
        Me.mnuTaghvim.Name = "mnuTaghvim"
        Me.mnuTaghvim.Text = "تقویم خورشید"
        '
        'mnuAbyat
        '
        Me.mnuAbyat.Name = "mnuAbyat"
        Me.mnuAbyat.Text = "پنجره ابیات"
        '
        'mnuKhorooj
        '
        Me.mnuKhorooj.Name = "mnuKhorooj"
        Me.mnuKhorooj.Text = "خروج"
        '
        'tmrPayam
        '
        Me.tmrPayam.Interval = 1000
        '
        'tmrSnooze
        '
        Me.tmrSnooze.Interval = 600000
        '
        'tmrOwghatSharee
        '
        Me.tmrOwghatSharee.Interval = 1000
        '
        'frmSysTray
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(120, 40)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSysTray"
        Me.Opacity = 0
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "تقویم خورشید"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ContextMenuStripSysTray.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
