<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DatePicker
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lstRoozha = New System.Windows.Forms.ListBox
        Me.PanelTarikh = New System.Windows.Forms.Panel
        Me.btnGoTaikhEntekhaby = New System.Windows.Forms.Button
        Me.NumericUpDownSal = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumericUpDownMah = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.NumericUpDownRooz = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelRoozShomar = New System.Windows.Forms.Panel
        Me.btnGoRoozhShomar = New System.Windows.Forms.Button
        Me.NumericUpDownRoozShomar = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelTarikh.SuspendLayout()
        CType(Me.NumericUpDownSal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRooz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRoozShomar.SuspendLayout()
        CType(Me.NumericUpDownRoozShomar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstRoozha
        '
        Me.lstRoozha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRoozha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstRoozha.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstRoozha.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lstRoozha.FormattingEnabled = True
        Me.lstRoozha.IntegralHeight = False
        Me.lstRoozha.Items.AddRange(New Object() {"000"})
        Me.lstRoozha.Location = New System.Drawing.Point(0, 0)
        Me.lstRoozha.Name = "lstRoozha"
        Me.lstRoozha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstRoozha.Size = New System.Drawing.Size(287, 62)
        Me.lstRoozha.TabIndex = 0
        '
        'PanelTarikh
        '
        Me.PanelTarikh.AutoSize = True
        Me.PanelTarikh.Controls.Add(Me.btnGoTaikhEntekhaby)
        Me.PanelTarikh.Controls.Add(Me.NumericUpDownSal)
        Me.PanelTarikh.Controls.Add(Me.Label4)
        Me.PanelTarikh.Controls.Add(Me.NumericUpDownMah)
        Me.PanelTarikh.Controls.Add(Me.Label3)
        Me.PanelTarikh.Controls.Add(Me.NumericUpDownRooz)
        Me.PanelTarikh.Controls.Add(Me.Label2)
        Me.PanelTarikh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTarikh.Location = New System.Drawing.Point(0, 0)
        Me.PanelTarikh.Name = "PanelTarikh"
        Me.PanelTarikh.Size = New System.Drawing.Size(287, 62)
        Me.PanelTarikh.TabIndex = 1
        Me.PanelTarikh.Visible = False
        '
        'btnGoTaikhEntekhaby
        '
        Me.btnGoTaikhEntekhaby.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGoTaikhEntekhaby.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnGoTaikhEntekhaby.Location = New System.Drawing.Point(0, 0)
        Me.btnGoTaikhEntekhaby.Name = "btnGoTaikhEntekhaby"
        Me.btnGoTaikhEntekhaby.Size = New System.Drawing.Size(108, 21)
        Me.btnGoTaikhEntekhaby.TabIndex = 7
        Me.btnGoTaikhEntekhaby.Text = "برو به تاریخ انتخابی"
        Me.btnGoTaikhEntekhaby.UseVisualStyleBackColor = True
        '
        'NumericUpDownSal
        '
        Me.NumericUpDownSal.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumericUpDownSal.Location = New System.Drawing.Point(108, 0)
        Me.NumericUpDownSal.Maximum = New Decimal(New Integer() {9369, 0, 0, 0})
        Me.NumericUpDownSal.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownSal.Name = "NumericUpDownSal"
        Me.NumericUpDownSal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NumericUpDownSal.Size = New System.Drawing.Size(44, 21)
        Me.NumericUpDownSal.TabIndex = 6
        Me.NumericUpDownSal.Value = New Decimal(New Integer() {1390, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(152, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "سال"
        '
        'NumericUpDownMah
        '
        Me.NumericUpDownMah.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumericUpDownMah.Location = New System.Drawing.Point(180, 0)
        Me.NumericUpDownMah.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownMah.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownMah.Name = "NumericUpDownMah"
        Me.NumericUpDownMah.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NumericUpDownMah.Size = New System.Drawing.Size(33, 21)
        Me.NumericUpDownMah.TabIndex = 4
        Me.NumericUpDownMah.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(213, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "ماه"
        '
        'NumericUpDownRooz
        '
        Me.NumericUpDownRooz.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumericUpDownRooz.Location = New System.Drawing.Point(234, 0)
        Me.NumericUpDownRooz.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDownRooz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownRooz.Name = "NumericUpDownRooz"
        Me.NumericUpDownRooz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NumericUpDownRooz.Size = New System.Drawing.Size(33, 21)
        Me.NumericUpDownRooz.TabIndex = 2
        Me.NumericUpDownRooz.Value = New Decimal(New Integer() {28, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(267, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "روز"
        '
        'PanelRoozShomar
        '
        Me.PanelRoozShomar.Controls.Add(Me.btnGoRoozhShomar)
        Me.PanelRoozShomar.Controls.Add(Me.NumericUpDownRoozShomar)
        Me.PanelRoozShomar.Controls.Add(Me.Label1)
        Me.PanelRoozShomar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRoozShomar.Location = New System.Drawing.Point(0, 0)
        Me.PanelRoozShomar.Name = "PanelRoozShomar"
        Me.PanelRoozShomar.Size = New System.Drawing.Size(287, 62)
        Me.PanelRoozShomar.TabIndex = 2
        Me.PanelRoozShomar.Visible = False
        '
        'btnGoRoozhShomar
        '
        Me.btnGoRoozhShomar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGoRoozhShomar.Location = New System.Drawing.Point(0, 0)
        Me.btnGoRoozhShomar.Name = "btnGoRoozhShomar"
        Me.btnGoRoozhShomar.Size = New System.Drawing.Size(202, 23)
        Me.btnGoRoozhShomar.TabIndex = 2
        Me.btnGoRoozhShomar.Text = "برو"
        Me.btnGoRoozhShomar.UseVisualStyleBackColor = True
        '
        'NumericUpDownRoozShomar
        '
        Me.NumericUpDownRoozShomar.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumericUpDownRoozShomar.Location = New System.Drawing.Point(202, 0)
        Me.NumericUpDownRoozShomar.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownRoozShomar.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.NumericUpDownRoozShomar.Name = "NumericUpDownRoozShomar"
        Me.NumericUpDownRoozShomar.Size = New System.Drawing.Size(65, 21)
        Me.NumericUpDownRoozShomar.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(267, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "روز"
        '
        'DatePicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelRoozShomar)
        Me.Controls.Add(Me.PanelTarikh)
        Me.Controls.Add(Me.lstRoozha)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaximumSize = New System.Drawing.Size(0, 255)
        Me.MinimumSize = New System.Drawing.Size(287, 62)
        Me.Name = "DatePicker"
        Me.Size = New System.Drawing.Size(287, 62)
        Me.PanelTarikh.ResumeLayout(False)
        Me.PanelTarikh.PerformLayout()
        CType(Me.NumericUpDownSal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRooz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRoozShomar.ResumeLayout(False)
        Me.PanelRoozShomar.PerformLayout()
        CType(Me.NumericUpDownRoozShomar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstRoozha As System.Windows.Forms.ListBox
    Friend WithEvents PanelTarikh As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDownSal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMah As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRooz As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnGoTaikhEntekhaby As System.Windows.Forms.Button
    Friend WithEvents PanelRoozShomar As System.Windows.Forms.Panel
    Friend WithEvents btnGoRoozhShomar As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownRoozShomar As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
