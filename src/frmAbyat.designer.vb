<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbyat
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
        Me.components = New System.ComponentModel.Container
        Me.wbAbyat = New System.Windows.Forms.WebBrowser
        Me.tmrMakhfy = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'wbAbyat
        '
        Me.wbAbyat.AllowNavigation = False
        Me.wbAbyat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbAbyat.Location = New System.Drawing.Point(0, 0)
        Me.wbAbyat.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbAbyat.Name = "wbAbyat"
        Me.wbAbyat.Size = New System.Drawing.Size(345, 347)
        Me.wbAbyat.TabIndex = 0
        '
        'tmrMakhfy
        '
        Me.tmrMakhfy.Interval = 1000
        '
        'frmAbyat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 347)
        Me.Controls.Add(Me.wbAbyat)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmAbyat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.Text = "پنجره کتاب"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wbAbyat As System.Windows.Forms.WebBrowser
    Friend WithEvents tmrMakhfy As System.Windows.Forms.Timer
End Class
