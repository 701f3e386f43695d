Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TabMain = New System.Windows.Forms.TabControl
        Me.TabPageTaghvimRooz = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.wbTaghvimRooz = New System.Windows.Forms.WebBrowser
        Me.TabPageSabtPayam = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.PanelPayanPayam = New System.Windows.Forms.Panel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.PanelTxtPayam = New System.Windows.Forms.Panel
        Me.txtPayam = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tlpSaatVaDghighet = New System.Windows.Forms.TableLayoutPanel
        Me.PanelDaghighe = New System.Windows.Forms.Panel
        Me.nudDaghigheh = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.PanelSaat = New System.Windows.Forms.Panel
        Me.nudSaat = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelTarikhShoro = New System.Windows.Forms.Panel
        Me.PanelTekrar = New System.Windows.Forms.Panel
        Me.chTekrarNaMahdood = New System.Windows.Forms.CheckBox
        Me.comboTekrar = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnSabt = New System.Windows.Forms.Button
        Me.tlpFehrestPayamha = New System.Windows.Forms.TableLayoutPanel
        Me.lstPayamha = New System.Windows.Forms.ListView
        Me.hMatnPayam = New System.Windows.Forms.ColumnHeader
        Me.hSaat = New System.Windows.Forms.ColumnHeader
        Me.hTarikhShoroe = New System.Windows.Forms.ColumnHeader
        Me.hTarikhPayan = New System.Windows.Forms.ColumnHeader
        Me.hTekrar = New System.Windows.Forms.ColumnHeader
        Me.PanelJostejooPayam = New System.Windows.Forms.Panel
        Me.btnJostejooPayamha = New System.Windows.Forms.Button
        Me.txtJostejoo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tlpAmalkardPayamha = New System.Windows.Forms.TableLayoutPanel
        Me.llblDeleteMonghazy = New System.Windows.Forms.LinkLabel
        Me.lblDeleteAll = New System.Windows.Forms.LinkLabel
        Me.lblDelete = New System.Windows.Forms.LinkLabel
        Me.lblVirayesh = New System.Windows.Forms.LinkLabel
        Me.TabPageMobadelTarikh = New System.Windows.Forms.TabPage
        Me.TableLayoutMobadel = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBoxVorodTarikhMobadel = New System.Windows.Forms.GroupBox
        Me.btnTabdil = New System.Windows.Forms.Button
        Me.NumericUpDownSal = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumericUpDownMah = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.NumericUpDownRooz = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBoxTabdilAzMobadel = New System.Windows.Forms.GroupBox
        Me.cmbTabdilAz = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstJavabMoadelMobadel = New System.Windows.Forms.ListBox
        Me.TabPageKetabKhaneh = New System.Windows.Forms.TabPage
        Me.TableLayoutPanelKetabKhaneh = New System.Windows.Forms.TableLayoutPanel
        Me.lstViewKetabkhaneh = New System.Windows.Forms.ListView
        Me.colhNam = New System.Windows.Forms.ColumnHeader
        Me.colhSafhe = New System.Windows.Forms.ColumnHeader
        Me.colhGerdavarandeh = New System.Windows.Forms.ColumnHeader
        Me.colhTozihat = New System.Windows.Forms.ColumnHeader
        Me.colWebMail = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStripLstKetabKhaneh = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNamyeshMohtavyat = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPakKardanKetab = New System.Windows.Forms.ToolStripMenuItem
        Me.wbNamyeshKetab = New System.Windows.Forms.WebBrowser
        Me.TabPageTanzimat = New System.Windows.Forms.TabPage
        Me.TableLayoutPanelTanzimat = New System.Windows.Forms.TableLayoutPanel
        Me.btnBeroozResanyTarikh = New System.Windows.Forms.Button
        Me.gbTanzimatHotKey = New System.Windows.Forms.GroupBox
        Me.btnTanzimatChangeHotKey = New System.Windows.Forms.Button
        Me.txtHotKey = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbTanzimatMoallagh = New System.Windows.Forms.GroupBox
        Me.btnTanzimatTaeydMoallagh = New System.Windows.Forms.Button
        Me.nudTanzimatMoallagh = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.gbOwghatSharee = New System.Windows.Forms.GroupBox
        Me.tlpOwghtSharee = New System.Windows.Forms.TableLayoutPanel
        Me.PanelEntekhabSahrTanzimat = New System.Windows.Forms.Panel
        Me.txtArz = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTool = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbShahr = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.PanelSedayMoazenTanzimat = New System.Windows.Forms.Panel
        Me.btnVorodSeda = New System.Windows.Forms.Button
        Me.txtFileAzan = New System.Windows.Forms.TextBox
        Me.chPakhshAzan = New System.Windows.Forms.CheckBox
        Me.btnZakhirehOwghatShareeTanzimat = New System.Windows.Forms.Button
        Me.TabPageDarbareh = New System.Windows.Forms.TabPage
        Me.wbDarbareh = New System.Windows.Forms.WebBrowser
        Me.OpenFileDialogAzan = New System.Windows.Forms.OpenFileDialog
        Me.DatePicker1 = New SunCalendarJaws.DatePicker
        Me.dtPayanPayam = New SunCalendarJaws.DatePicker
        Me.dtShoroPayam = New SunCalendarJaws.DatePicker
        Me.TabMain.SuspendLayout()
        Me.TabPageTaghvimRooz.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPageSabtPayam.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.PanelPayanPayam.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.PanelTxtPayam.SuspendLayout()
        Me.tlpSaatVaDghighet.SuspendLayout()
        Me.PanelDaghighe.SuspendLayout()
        CType(Me.nudDaghigheh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSaat.SuspendLayout()
        CType(Me.nudSaat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTarikhShoro.SuspendLayout()
        Me.PanelTekrar.SuspendLayout()
        Me.tlpFehrestPayamha.SuspendLayout()
        Me.PanelJostejooPayam.SuspendLayout()
        Me.tlpAmalkardPayamha.SuspendLayout()
        Me.TabPageMobadelTarikh.SuspendLayout()
        Me.TableLayoutMobadel.SuspendLayout()
        Me.GroupBoxVorodTarikhMobadel.SuspendLayout()
        CType(Me.NumericUpDownSal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRooz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTabdilAzMobadel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageKetabKhaneh.SuspendLayout()
        Me.TableLayoutPanelKetabKhaneh.SuspendLayout()
        Me.ContextMenuStripLstKetabKhaneh.SuspendLayout()
        Me.TabPageTanzimat.SuspendLayout()
        Me.TableLayoutPanelTanzimat.SuspendLayout()
        Me.gbTanzimatHotKey.SuspendLayout()
        Me.gbTanzimatMoallagh.SuspendLayout()
        CType(Me.nudTanzimatMoallagh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOwghatSharee.SuspendLayout()
        Me.tlpOwghtSharee.SuspendLayout()
        Me.PanelEntekhabSahrTanzimat.SuspendLayout()
        Me.PanelSedayMoazenTanzimat.SuspendLayout()
        Me.TabPageDarbareh.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPageTaghvimRooz)
        Me.TabMain.Controls.Add(Me.TabPageSabtPayam)
        Me.TabMain.Controls.Add(Me.TabPageMobadelTarikh)
        Me.TabMain.Controls.Add(Me.TabPageKetabKhaneh)
        Me.TabMain.Controls.Add(Me.TabPageTanzimat)
        Me.TabMain.Controls.Add(Me.TabPageDarbareh)
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMain.Location = New System.Drawing.Point(0, 0)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabMain.RightToLeftLayout = True
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(585, 453)
        Me.TabMain.TabIndex = 0
        '
        'TabPageTaghvimRooz
        '
        Me.TabPageTaghvimRooz.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPageTaghvimRooz.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTaghvimRooz.Name = "TabPageTaghvimRooz"
        Me.TabPageTaghvimRooz.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTaghvimRooz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabPageTaghvimRooz.Size = New System.Drawing.Size(577, 427)
        Me.TabPageTaghvimRooz.TabIndex = 0
        Me.TabPageTaghvimRooz.Text = "تقویم روز"
        Me.TabPageTaghvimRooz.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.wbTaghvimRooz, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DatePicker1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.39443!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 69.60557!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(571, 421)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'wbTaghvimRooz
        '
        Me.wbTaghvimRooz.AllowNavigation = False
        Me.wbTaghvimRooz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbTaghvimRooz.Location = New System.Drawing.Point(3, 130)
        Me.wbTaghvimRooz.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbTaghvimRooz.Name = "wbTaghvimRooz"
        Me.wbTaghvimRooz.Size = New System.Drawing.Size(565, 288)
        Me.wbTaghvimRooz.TabIndex = 2
        '
        'TabPageSabtPayam
        '
        Me.TabPageSabtPayam.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPageSabtPayam.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSabtPayam.Name = "TabPageSabtPayam"
        Me.TabPageSabtPayam.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSabtPayam.Size = New System.Drawing.Size(577, 427)
        Me.TabPageSabtPayam.TabIndex = 4
        Me.TabPageSabtPayam.Text = "پیام گذاری"
        Me.TabPageSabtPayam.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PanelPayanPayam, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelTarikhShoro, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelTekrar, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSabt, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.tlpFehrestPayamha, 0, 5)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.68882!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.2134!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.734069!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.21092!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.736115!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.41668!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(571, 421)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'PanelPayanPayam
        '
        Me.PanelPayanPayam.Controls.Add(Me.dtPayanPayam)
        Me.PanelPayanPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPayanPayam.Location = New System.Drawing.Point(3, 161)
        Me.PanelPayanPayam.Name = "PanelPayanPayam"
        Me.PanelPayanPayam.Size = New System.Drawing.Size(565, 58)
        Me.PanelPayanPayam.TabIndex = 3
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 83.18584!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.81416!))
        Me.TableLayoutPanel3.Controls.Add(Me.PanelTxtPayam, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.tlpSaatVaDghighet, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(565, 60)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'PanelTxtPayam
        '
        Me.PanelTxtPayam.Controls.Add(Me.txtPayam)
        Me.PanelTxtPayam.Controls.Add(Me.Label5)
        Me.PanelTxtPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTxtPayam.Location = New System.Drawing.Point(99, 3)
        Me.PanelTxtPayam.Name = "PanelTxtPayam"
        Me.PanelTxtPayam.Size = New System.Drawing.Size(463, 54)
        Me.PanelTxtPayam.TabIndex = 0
        '
        'txtPayam
        '
        Me.txtPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPayam.Location = New System.Drawing.Point(0, 0)
        Me.txtPayam.Multiline = True
        Me.txtPayam.Name = "txtPayam"
        Me.txtPayam.Size = New System.Drawing.Size(418, 54)
        Me.txtPayam.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.Location = New System.Drawing.Point(418, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 54)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "متن پیام"
        '
        'tlpSaatVaDghighet
        '
        Me.tlpSaatVaDghighet.ColumnCount = 1
        Me.tlpSaatVaDghighet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSaatVaDghighet.Controls.Add(Me.PanelDaghighe, 0, 1)
        Me.tlpSaatVaDghighet.Controls.Add(Me.PanelSaat, 0, 0)
        Me.tlpSaatVaDghighet.Location = New System.Drawing.Point(5, 3)
        Me.tlpSaatVaDghighet.Name = "tlpSaatVaDghighet"
        Me.tlpSaatVaDghighet.RowCount = 2
        Me.tlpSaatVaDghighet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSaatVaDghighet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSaatVaDghighet.Size = New System.Drawing.Size(88, 54)
        Me.tlpSaatVaDghighet.TabIndex = 1
        '
        'PanelDaghighe
        '
        Me.PanelDaghighe.Controls.Add(Me.nudDaghigheh)
        Me.PanelDaghighe.Controls.Add(Me.Label7)
        Me.PanelDaghighe.Location = New System.Drawing.Point(3, 30)
        Me.PanelDaghighe.Name = "PanelDaghighe"
        Me.PanelDaghighe.Size = New System.Drawing.Size(82, 21)
        Me.PanelDaghighe.TabIndex = 1
        '
        'nudDaghigheh
        '
        Me.nudDaghigheh.Dock = System.Windows.Forms.DockStyle.Right
        Me.nudDaghigheh.Location = New System.Drawing.Point(7, 0)
        Me.nudDaghigheh.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudDaghigheh.Name = "nudDaghigheh"
        Me.nudDaghigheh.Size = New System.Drawing.Size(42, 21)
        Me.nudDaghigheh.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label7.Location = New System.Drawing.Point(49, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "دقیقه"
        '
        'PanelSaat
        '
        Me.PanelSaat.Controls.Add(Me.nudSaat)
        Me.PanelSaat.Controls.Add(Me.Label6)
        Me.PanelSaat.Location = New System.Drawing.Point(3, 3)
        Me.PanelSaat.Name = "PanelSaat"
        Me.PanelSaat.Size = New System.Drawing.Size(82, 21)
        Me.PanelSaat.TabIndex = 0
        '
        'nudSaat
        '
        Me.nudSaat.Dock = System.Windows.Forms.DockStyle.Right
        Me.nudSaat.Location = New System.Drawing.Point(7, 0)
        Me.nudSaat.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudSaat.Name = "nudSaat"
        Me.nudSaat.Size = New System.Drawing.Size(37, 21)
        Me.nudSaat.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label6.Location = New System.Drawing.Point(44, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "ساعت"
        '
        'PanelTarikhShoro
        '
        Me.PanelTarikhShoro.Controls.Add(Me.dtShoroPayam)
        Me.PanelTarikhShoro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTarikhShoro.Location = New System.Drawing.Point(3, 69)
        Me.PanelTarikhShoro.Name = "PanelTarikhShoro"
        Me.PanelTarikhShoro.Size = New System.Drawing.Size(565, 58)
        Me.PanelTarikhShoro.TabIndex = 1
        '
        'PanelTekrar
        '
        Me.PanelTekrar.Controls.Add(Me.chTekrarNaMahdood)
        Me.PanelTekrar.Controls.Add(Me.comboTekrar)
        Me.PanelTekrar.Controls.Add(Me.Label9)
        Me.PanelTekrar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTekrar.Location = New System.Drawing.Point(3, 133)
        Me.PanelTekrar.Name = "PanelTekrar"
        Me.PanelTekrar.Size = New System.Drawing.Size(565, 22)
        Me.PanelTekrar.TabIndex = 2
        '
        'chTekrarNaMahdood
        '
        Me.chTekrarNaMahdood.Dock = System.Windows.Forms.DockStyle.Top
        Me.chTekrarNaMahdood.Enabled = False
        Me.chTekrarNaMahdood.Location = New System.Drawing.Point(0, 0)
        Me.chTekrarNaMahdood.Name = "chTekrarNaMahdood"
        Me.chTekrarNaMahdood.Size = New System.Drawing.Size(450, 17)
        Me.chTekrarNaMahdood.TabIndex = 5
        Me.chTekrarNaMahdood.Text = "تکرار نامحدود"
        Me.chTekrarNaMahdood.UseVisualStyleBackColor = True
        '
        'comboTekrar
        '
        Me.comboTekrar.Dock = System.Windows.Forms.DockStyle.Right
        Me.comboTekrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTekrar.FormattingEnabled = True
        Me.comboTekrar.Items.AddRange(New Object() {"هرگز", "روزانه", "هفتگی", "ماهانه", "سالانه"})
        Me.comboTekrar.Location = New System.Drawing.Point(450, 0)
        Me.comboTekrar.Name = "comboTekrar"
        Me.comboTekrar.Size = New System.Drawing.Size(69, 21)
        Me.comboTekrar.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label9.Location = New System.Drawing.Point(519, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "نوع تکرار"
        '
        'btnSabt
        '
        Me.btnSabt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSabt.Location = New System.Drawing.Point(3, 225)
        Me.btnSabt.Name = "btnSabt"
        Me.btnSabt.Size = New System.Drawing.Size(565, 22)
        Me.btnSabt.TabIndex = 4
        Me.btnSabt.Text = "ثبت پیام"
        Me.btnSabt.UseVisualStyleBackColor = True
        '
        'tlpFehrestPayamha
        '
        Me.tlpFehrestPayamha.ColumnCount = 1
        Me.tlpFehrestPayamha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpFehrestPayamha.Controls.Add(Me.lstPayamha, 0, 1)
        Me.tlpFehrestPayamha.Controls.Add(Me.PanelJostejooPayam, 0, 0)
        Me.tlpFehrestPayamha.Controls.Add(Me.tlpAmalkardPayamha, 0, 2)
        Me.tlpFehrestPayamha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFehrestPayamha.Location = New System.Drawing.Point(3, 253)
        Me.tlpFehrestPayamha.Name = "tlpFehrestPayamha"
        Me.tlpFehrestPayamha.RowCount = 3
        Me.tlpFehrestPayamha.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.44444!))
        Me.tlpFehrestPayamha.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.55556!))
        Me.tlpFehrestPayamha.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpFehrestPayamha.Size = New System.Drawing.Size(565, 165)
        Me.tlpFehrestPayamha.TabIndex = 5
        '
        'lstPayamha
        '
        Me.lstPayamha.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hMatnPayam, Me.hSaat, Me.hTarikhShoroe, Me.hTarikhPayan, Me.hTekrar})
        Me.lstPayamha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPayamha.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lstPayamha.FullRowSelect = True
        Me.lstPayamha.GridLines = True
        Me.lstPayamha.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstPayamha.HideSelection = False
        Me.lstPayamha.Location = New System.Drawing.Point(3, 31)
        Me.lstPayamha.MultiSelect = False
        Me.lstPayamha.Name = "lstPayamha"
        Me.lstPayamha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstPayamha.RightToLeftLayout = True
        Me.lstPayamha.Size = New System.Drawing.Size(559, 110)
        Me.lstPayamha.TabIndex = 9
        Me.lstPayamha.UseCompatibleStateImageBehavior = False
        Me.lstPayamha.View = System.Windows.Forms.View.Details
        '
        'hMatnPayam
        '
        Me.hMatnPayam.Text = "متن پیام"
        Me.hMatnPayam.Width = 258
        '
        'hSaat
        '
        Me.hSaat.Text = "ساعت"
        Me.hSaat.Width = 50
        '
        'hTarikhShoroe
        '
        Me.hTarikhShoroe.Text = "شروع"
        Me.hTarikhShoroe.Width = 78
        '
        'hTarikhPayan
        '
        Me.hTarikhPayan.Text = "پایان"
        Me.hTarikhPayan.Width = 78
        '
        'hTekrar
        '
        Me.hTekrar.Text = "تکرار"
        Me.hTekrar.Width = 70
        '
        'PanelJostejooPayam
        '
        Me.PanelJostejooPayam.Controls.Add(Me.btnJostejooPayamha)
        Me.PanelJostejooPayam.Controls.Add(Me.txtJostejoo)
        Me.PanelJostejooPayam.Controls.Add(Me.Label11)
        Me.PanelJostejooPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelJostejooPayam.Location = New System.Drawing.Point(3, 3)
        Me.PanelJostejooPayam.Name = "PanelJostejooPayam"
        Me.PanelJostejooPayam.Size = New System.Drawing.Size(559, 22)
        Me.PanelJostejooPayam.TabIndex = 0
        '
        'btnJostejooPayamha
        '
        Me.btnJostejooPayamha.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnJostejooPayamha.Location = New System.Drawing.Point(0, 0)
        Me.btnJostejooPayamha.Name = "btnJostejooPayamha"
        Me.btnJostejooPayamha.Size = New System.Drawing.Size(131, 22)
        Me.btnJostejooPayamha.TabIndex = 2
        Me.btnJostejooPayamha.Text = "جستجو کن"
        Me.btnJostejooPayamha.UseVisualStyleBackColor = True
        '
        'txtJostejoo
        '
        Me.txtJostejoo.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtJostejoo.Location = New System.Drawing.Point(131, 0)
        Me.txtJostejoo.Name = "txtJostejoo"
        Me.txtJostejoo.Size = New System.Drawing.Size(285, 21)
        Me.txtJostejoo.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label11.Location = New System.Drawing.Point(416, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "جستجو در پیام های ثبت شده"
        '
        'tlpAmalkardPayamha
        '
        Me.tlpAmalkardPayamha.ColumnCount = 4
        Me.tlpAmalkardPayamha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpAmalkardPayamha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpAmalkardPayamha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpAmalkardPayamha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpAmalkardPayamha.Controls.Add(Me.llblDeleteMonghazy, 0, 0)
        Me.tlpAmalkardPayamha.Controls.Add(Me.lblDeleteAll, 0, 0)
        Me.tlpAmalkardPayamha.Controls.Add(Me.lblDelete, 0, 0)
        Me.tlpAmalkardPayamha.Controls.Add(Me.lblVirayesh, 0, 0)
        Me.tlpAmalkardPayamha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAmalkardPayamha.Location = New System.Drawing.Point(3, 147)
        Me.tlpAmalkardPayamha.Name = "tlpAmalkardPayamha"
        Me.tlpAmalkardPayamha.RowCount = 1
        Me.tlpAmalkardPayamha.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAmalkardPayamha.Size = New System.Drawing.Size(559, 15)
        Me.tlpAmalkardPayamha.TabIndex = 10
        '
        'llblDeleteMonghazy
        '
        Me.llblDeleteMonghazy.AutoSize = True
        Me.llblDeleteMonghazy.BackColor = System.Drawing.Color.White
        Me.llblDeleteMonghazy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.llblDeleteMonghazy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.llblDeleteMonghazy.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llblDeleteMonghazy.LinkColor = System.Drawing.SystemColors.Highlight
        Me.llblDeleteMonghazy.Location = New System.Drawing.Point(145, 0)
        Me.llblDeleteMonghazy.Name = "llblDeleteMonghazy"
        Me.llblDeleteMonghazy.Size = New System.Drawing.Size(133, 15)
        Me.llblDeleteMonghazy.TabIndex = 16
        Me.llblDeleteMonghazy.TabStop = True
        Me.llblDeleteMonghazy.Text = "حذف پیام های منقضی شده"
        '
        'lblDeleteAll
        '
        Me.lblDeleteAll.AutoSize = True
        Me.lblDeleteAll.BackColor = System.Drawing.Color.White
        Me.lblDeleteAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeleteAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDeleteAll.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblDeleteAll.LinkColor = System.Drawing.SystemColors.Highlight
        Me.lblDeleteAll.Location = New System.Drawing.Point(3, 0)
        Me.lblDeleteAll.Name = "lblDeleteAll"
        Me.lblDeleteAll.Size = New System.Drawing.Size(136, 15)
        Me.lblDeleteAll.TabIndex = 17
        Me.lblDeleteAll.TabStop = True
        Me.lblDeleteAll.Text = "حذف تمام پیام ها"
        '
        'lblDelete
        '
        Me.lblDelete.AutoSize = True
        Me.lblDelete.BackColor = System.Drawing.Color.White
        Me.lblDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDelete.Enabled = False
        Me.lblDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDelete.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblDelete.LinkColor = System.Drawing.SystemColors.Highlight
        Me.lblDelete.Location = New System.Drawing.Point(423, 0)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(133, 15)
        Me.lblDelete.TabIndex = 15
        Me.lblDelete.TabStop = True
        Me.lblDelete.Text = "حذف پیام انتخابی"
        '
        'lblVirayesh
        '
        Me.lblVirayesh.AutoSize = True
        Me.lblVirayesh.BackColor = System.Drawing.Color.White
        Me.lblVirayesh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVirayesh.Enabled = False
        Me.lblVirayesh.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblVirayesh.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblVirayesh.LinkColor = System.Drawing.SystemColors.Highlight
        Me.lblVirayesh.Location = New System.Drawing.Point(284, 0)
        Me.lblVirayesh.Name = "lblVirayesh"
        Me.lblVirayesh.Size = New System.Drawing.Size(133, 15)
        Me.lblVirayesh.TabIndex = 14
        Me.lblVirayesh.TabStop = True
        Me.lblVirayesh.Text = "ویرایش پیام انتخابی"
        '
        'TabPageMobadelTarikh
        '
        Me.TabPageMobadelTarikh.Controls.Add(Me.TableLayoutMobadel)
        Me.TabPageMobadelTarikh.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMobadelTarikh.Name = "TabPageMobadelTarikh"
        Me.TabPageMobadelTarikh.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMobadelTarikh.Size = New System.Drawing.Size(577, 427)
        Me.TabPageMobadelTarikh.TabIndex = 1
        Me.TabPageMobadelTarikh.Text = "مبدل تاریخ"
        Me.TabPageMobadelTarikh.UseVisualStyleBackColor = True
        '
        'TableLayoutMobadel
        '
        Me.TableLayoutMobadel.ColumnCount = 1
        Me.TableLayoutMobadel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutMobadel.Controls.Add(Me.GroupBoxVorodTarikhMobadel, 0, 1)
        Me.TableLayoutMobadel.Controls.Add(Me.GroupBoxTabdilAzMobadel, 0, 0)
        Me.TableLayoutMobadel.Controls.Add(Me.GroupBox1, 0, 2)
        Me.TableLayoutMobadel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutMobadel.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutMobadel.Name = "TableLayoutMobadel"
        Me.TableLayoutMobadel.RowCount = 3
        Me.TableLayoutMobadel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutMobadel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutMobadel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 325.0!))
        Me.TableLayoutMobadel.Size = New System.Drawing.Size(571, 421)
        Me.TableLayoutMobadel.TabIndex = 0
        '
        'GroupBoxVorodTarikhMobadel
        '
        Me.GroupBoxVorodTarikhMobadel.Controls.Add(Me.btnTabdil)
        Me.GroupBoxVorodTarikhMobadel.Controls.Add(Me.NumericUpDownSal)
        Me.GroupBoxVorodTarikhMobadel.Controls.Add(Me.Label4)
        Me.GroupBoxVorodTarikhMobadel.Controls.Add(Me.NumericUpDownMah)
        Me.GroupBoxVorodTarikhMobadel.Controls.Add(Me.Label3)
        Me.GroupBoxVorodTarikhMobadel.Controls.Add(Me.NumericUpDownRooz)
        Me.GroupBoxVorodTarikhMobadel.Controls.Add(Me.Label2)
        Me.GroupBoxVorodTarikhMobadel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxVorodTarikhMobadel.Location = New System.Drawing.Point(3, 56)
        Me.GroupBoxVorodTarikhMobadel.Name = "GroupBoxVorodTarikhMobadel"
        Me.GroupBoxVorodTarikhMobadel.Size = New System.Drawing.Size(565, 47)
        Me.GroupBoxVorodTarikhMobadel.TabIndex = 8
        Me.GroupBoxVorodTarikhMobadel.TabStop = False
        Me.GroupBoxVorodTarikhMobadel.Text = "ورود تاریخ"
        '
        'btnTabdil
        '
        Me.btnTabdil.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTabdil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnTabdil.Location = New System.Drawing.Point(3, 17)
        Me.btnTabdil.Name = "btnTabdil"
        Me.btnTabdil.Size = New System.Drawing.Size(380, 21)
        Me.btnTabdil.TabIndex = 14
        Me.btnTabdil.Text = "تبدیل کن"
        Me.btnTabdil.UseVisualStyleBackColor = True
        '
        'NumericUpDownSal
        '
        Me.NumericUpDownSal.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumericUpDownSal.Location = New System.Drawing.Point(383, 17)
        Me.NumericUpDownSal.Maximum = New Decimal(New Integer() {9369, 0, 0, 0})
        Me.NumericUpDownSal.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownSal.Name = "NumericUpDownSal"
        Me.NumericUpDownSal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NumericUpDownSal.Size = New System.Drawing.Size(44, 21)
        Me.NumericUpDownSal.TabIndex = 13
        Me.NumericUpDownSal.Value = New Decimal(New Integer() {1390, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(427, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "سال"
        '
        'NumericUpDownMah
        '
        Me.NumericUpDownMah.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumericUpDownMah.Location = New System.Drawing.Point(455, 17)
        Me.NumericUpDownMah.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownMah.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownMah.Name = "NumericUpDownMah"
        Me.NumericUpDownMah.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NumericUpDownMah.Size = New System.Drawing.Size(33, 21)
        Me.NumericUpDownMah.TabIndex = 11
        Me.NumericUpDownMah.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(488, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "ماه"
        '
        'NumericUpDownRooz
        '
        Me.NumericUpDownRooz.Dock = System.Windows.Forms.DockStyle.Right
        Me.NumericUpDownRooz.Location = New System.Drawing.Point(509, 17)
        Me.NumericUpDownRooz.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDownRooz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownRooz.Name = "NumericUpDownRooz"
        Me.NumericUpDownRooz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NumericUpDownRooz.Size = New System.Drawing.Size(33, 21)
        Me.NumericUpDownRooz.TabIndex = 9
        Me.NumericUpDownRooz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(542, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "روز"
        '
        'GroupBoxTabdilAzMobadel
        '
        Me.GroupBoxTabdilAzMobadel.Controls.Add(Me.cmbTabdilAz)
        Me.GroupBoxTabdilAzMobadel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxTabdilAzMobadel.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxTabdilAzMobadel.Name = "GroupBoxTabdilAzMobadel"
        Me.GroupBoxTabdilAzMobadel.Size = New System.Drawing.Size(565, 47)
        Me.GroupBoxTabdilAzMobadel.TabIndex = 7
        Me.GroupBoxTabdilAzMobadel.TabStop = False
        Me.GroupBoxTabdilAzMobadel.Text = "نوع تبدیل تاریخ را از فهرست پایین رو انتخاب کنید"
        '
        'cmbTabdilAz
        '
        Me.cmbTabdilAz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTabdilAz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTabdilAz.FormattingEnabled = True
        Me.cmbTabdilAz.Items.AddRange(New Object() {"هجری خورشیدی", "میلادی", "هجری قمری"})
        Me.cmbTabdilAz.Location = New System.Drawing.Point(3, 17)
        Me.cmbTabdilAz.Name = "cmbTabdilAz"
        Me.cmbTabdilAz.Size = New System.Drawing.Size(559, 21)
        Me.cmbTabdilAz.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstJavabMoadelMobadel)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 109)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(565, 319)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "معادل ها"
        '
        'lstJavabMoadelMobadel
        '
        Me.lstJavabMoadelMobadel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstJavabMoadelMobadel.FormattingEnabled = True
        Me.lstJavabMoadelMobadel.Location = New System.Drawing.Point(3, 17)
        Me.lstJavabMoadelMobadel.Name = "lstJavabMoadelMobadel"
        Me.lstJavabMoadelMobadel.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstJavabMoadelMobadel.Size = New System.Drawing.Size(559, 299)
        Me.lstJavabMoadelMobadel.TabIndex = 0
        Me.lstJavabMoadelMobadel.Visible = False
        '
        'TabPageKetabKhaneh
        '
        Me.TabPageKetabKhaneh.Controls.Add(Me.TableLayoutPanelKetabKhaneh)
        Me.TabPageKetabKhaneh.Location = New System.Drawing.Point(4, 22)
        Me.TabPageKetabKhaneh.Name = "TabPageKetabKhaneh"
        Me.TabPageKetabKhaneh.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageKetabKhaneh.Size = New System.Drawing.Size(577, 427)
        Me.TabPageKetabKhaneh.TabIndex = 2
        Me.TabPageKetabKhaneh.Text = "کتابخانه"
        Me.TabPageKetabKhaneh.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelKetabKhaneh
        '
        Me.TableLayoutPanelKetabKhaneh.ColumnCount = 1
        Me.TableLayoutPanelKetabKhaneh.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelKetabKhaneh.Controls.Add(Me.lstViewKetabkhaneh, 0, 0)
        Me.TableLayoutPanelKetabKhaneh.Controls.Add(Me.wbNamyeshKetab, 0, 1)
        Me.TableLayoutPanelKetabKhaneh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelKetabKhaneh.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelKetabKhaneh.Name = "TableLayoutPanelKetabKhaneh"
        Me.TableLayoutPanelKetabKhaneh.RowCount = 2
        Me.TableLayoutPanelKetabKhaneh.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanelKetabKhaneh.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanelKetabKhaneh.Size = New System.Drawing.Size(571, 421)
        Me.TableLayoutPanelKetabKhaneh.TabIndex = 0
        '
        'lstViewKetabkhaneh
        '
        Me.lstViewKetabkhaneh.CheckBoxes = True
        Me.lstViewKetabkhaneh.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colhNam, Me.colhSafhe, Me.colhGerdavarandeh, Me.colhTozihat, Me.colWebMail})
        Me.lstViewKetabkhaneh.ContextMenuStrip = Me.ContextMenuStripLstKetabKhaneh
        Me.lstViewKetabkhaneh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstViewKetabkhaneh.FullRowSelect = True
        Me.lstViewKetabkhaneh.GridLines = True
        Me.lstViewKetabkhaneh.HideSelection = False
        Me.lstViewKetabkhaneh.Location = New System.Drawing.Point(3, 3)
        Me.lstViewKetabkhaneh.Name = "lstViewKetabkhaneh"
        Me.lstViewKetabkhaneh.RightToLeftLayout = True
        Me.lstViewKetabkhaneh.Size = New System.Drawing.Size(565, 183)
        Me.lstViewKetabkhaneh.TabIndex = 0
        Me.lstViewKetabkhaneh.UseCompatibleStateImageBehavior = False
        Me.lstViewKetabkhaneh.View = System.Windows.Forms.View.Details
        '
        'colhNam
        '
        Me.colhNam.Text = "نام کتاب"
        Me.colhNam.Width = 101
        '
        'colhSafhe
        '
        Me.colhSafhe.Text = "صفحات"
        '
        'colhGerdavarandeh
        '
        Me.colhGerdavarandeh.Text = "گردآورنده"
        '
        'colhTozihat
        '
        Me.colhTozihat.Text = "توضیحات"
        Me.colhTozihat.Width = 70
        '
        'colWebMail
        '
        Me.colWebMail.Text = "وب/ایمیل"
        Me.colWebMail.Width = 87
        '
        'ContextMenuStripLstKetabKhaneh
        '
        Me.ContextMenuStripLstKetabKhaneh.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ContextMenuStripLstKetabKhaneh.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNamyeshMohtavyat, Me.mnuPakKardanKetab})
        Me.ContextMenuStripLstKetabKhaneh.Name = "ContextMenuStrip1"
        Me.ContextMenuStripLstKetabKhaneh.Size = New System.Drawing.Size(225, 48)
        '
        'mnuNamyeshMohtavyat
        '
        Me.mnuNamyeshMohtavyat.Name = "mnuNamyeshMohtavyat"
        Me.mnuNamyeshMohtavyat.ShortcutKeyDisplayString = "Enter"
        Me.mnuNamyeshMohtavyat.Size = New System.Drawing.Size(224, 22)
        Me.mnuNamyeshMohtavyat.Text = "نمایش متن کامل کتاب"
        '
        'mnuPakKardanKetab
        '
        Me.mnuPakKardanKetab.Name = "mnuPakKardanKetab"
        Me.mnuPakKardanKetab.ShortcutKeyDisplayString = "Delete"
        Me.mnuPakKardanKetab.Size = New System.Drawing.Size(224, 22)
        Me.mnuPakKardanKetab.Text = "پاک کردن کتاب"
        '
        'wbNamyeshKetab
        '
        Me.wbNamyeshKetab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbNamyeshKetab.Location = New System.Drawing.Point(3, 192)
        Me.wbNamyeshKetab.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbNamyeshKetab.Name = "wbNamyeshKetab"
        Me.wbNamyeshKetab.Size = New System.Drawing.Size(565, 226)
        Me.wbNamyeshKetab.TabIndex = 1
        Me.wbNamyeshKetab.Visible = False
        '
        'TabPageTanzimat
        '
        Me.TabPageTanzimat.Controls.Add(Me.TableLayoutPanelTanzimat)
        Me.TabPageTanzimat.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTanzimat.Name = "TabPageTanzimat"
        Me.TabPageTanzimat.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTanzimat.Size = New System.Drawing.Size(577, 427)
        Me.TabPageTanzimat.TabIndex = 3
        Me.TabPageTanzimat.Text = "تنظیمات"
        Me.TabPageTanzimat.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelTanzimat
        '
        Me.TableLayoutPanelTanzimat.ColumnCount = 1
        Me.TableLayoutPanelTanzimat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelTanzimat.Controls.Add(Me.btnBeroozResanyTarikh, 0, 0)
        Me.TableLayoutPanelTanzimat.Controls.Add(Me.gbTanzimatHotKey, 0, 1)
        Me.TableLayoutPanelTanzimat.Controls.Add(Me.gbTanzimatMoallagh, 0, 2)
        Me.TableLayoutPanelTanzimat.Controls.Add(Me.gbOwghatSharee, 0, 3)
        Me.TableLayoutPanelTanzimat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelTanzimat.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelTanzimat.Name = "TableLayoutPanelTanzimat"
        Me.TableLayoutPanelTanzimat.RowCount = 4
        Me.TableLayoutPanelTanzimat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.96437!))
        Me.TableLayoutPanelTanzimat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.96437!))
        Me.TableLayoutPanelTanzimat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.2019!))
        Me.TableLayoutPanelTanzimat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 55.34442!))
        Me.TableLayoutPanelTanzimat.Size = New System.Drawing.Size(571, 421)
        Me.TableLayoutPanelTanzimat.TabIndex = 0
        '
        'btnBeroozResanyTarikh
        '
        Me.btnBeroozResanyTarikh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBeroozResanyTarikh.Location = New System.Drawing.Point(3, 3)
        Me.btnBeroozResanyTarikh.Name = "btnBeroozResanyTarikh"
        Me.btnBeroozResanyTarikh.Size = New System.Drawing.Size(565, 56)
        Me.btnBeroozResanyTarikh.TabIndex = 0
        Me.btnBeroozResanyTarikh.Text = "بروزرسانی تاریخ"
        Me.btnBeroozResanyTarikh.UseVisualStyleBackColor = True
        '
        'gbTanzimatHotKey
        '
        Me.gbTanzimatHotKey.Controls.Add(Me.btnTanzimatChangeHotKey)
        Me.gbTanzimatHotKey.Controls.Add(Me.txtHotKey)
        Me.gbTanzimatHotKey.Controls.Add(Me.Label1)
        Me.gbTanzimatHotKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbTanzimatHotKey.Location = New System.Drawing.Point(3, 65)
        Me.gbTanzimatHotKey.Name = "gbTanzimatHotKey"
        Me.gbTanzimatHotKey.Size = New System.Drawing.Size(565, 56)
        Me.gbTanzimatHotKey.TabIndex = 1
        Me.gbTanzimatHotKey.TabStop = False
        Me.gbTanzimatHotKey.Text = "کلید دسترسی سریع به بالن تاریخ"
        '
        'btnTanzimatChangeHotKey
        '
        Me.btnTanzimatChangeHotKey.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTanzimatChangeHotKey.Location = New System.Drawing.Point(3, 17)
        Me.btnTanzimatChangeHotKey.Name = "btnTanzimatChangeHotKey"
        Me.btnTanzimatChangeHotKey.Size = New System.Drawing.Size(291, 30)
        Me.btnTanzimatChangeHotKey.TabIndex = 2
        Me.btnTanzimatChangeHotKey.Text = "تغییر کلید دسترسی"
        Me.btnTanzimatChangeHotKey.UseVisualStyleBackColor = True
        '
        'txtHotKey
        '
        Me.txtHotKey.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtHotKey.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtHotKey.Location = New System.Drawing.Point(294, 17)
        Me.txtHotKey.Name = "txtHotKey"
        Me.txtHotKey.ReadOnly = True
        Me.txtHotKey.Size = New System.Drawing.Size(156, 30)
        Me.txtHotKey.TabIndex = 1
        Me.txtHotKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(450, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کلید دسترسی به تاریخ"
        '
        'gbTanzimatMoallagh
        '
        Me.gbTanzimatMoallagh.Controls.Add(Me.btnTanzimatTaeydMoallagh)
        Me.gbTanzimatMoallagh.Controls.Add(Me.nudTanzimatMoallagh)
        Me.gbTanzimatMoallagh.Controls.Add(Me.Label8)
        Me.gbTanzimatMoallagh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbTanzimatMoallagh.Location = New System.Drawing.Point(3, 127)
        Me.gbTanzimatMoallagh.Name = "gbTanzimatMoallagh"
        Me.gbTanzimatMoallagh.Size = New System.Drawing.Size(565, 57)
        Me.gbTanzimatMoallagh.TabIndex = 2
        Me.gbTanzimatMoallagh.TabStop = False
        Me.gbTanzimatMoallagh.Text = "تنظیم مدت زمان برای نمایش پیام های معلق شده"
        '
        'btnTanzimatTaeydMoallagh
        '
        Me.btnTanzimatTaeydMoallagh.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTanzimatTaeydMoallagh.Location = New System.Drawing.Point(3, 17)
        Me.btnTanzimatTaeydMoallagh.Name = "btnTanzimatTaeydMoallagh"
        Me.btnTanzimatTaeydMoallagh.Size = New System.Drawing.Size(297, 30)
        Me.btnTanzimatTaeydMoallagh.TabIndex = 4
        Me.btnTanzimatTaeydMoallagh.Text = "ذخیره مدت زمان"
        Me.btnTanzimatTaeydMoallagh.UseVisualStyleBackColor = True
        '
        'nudTanzimatMoallagh
        '
        Me.nudTanzimatMoallagh.Dock = System.Windows.Forms.DockStyle.Right
        Me.nudTanzimatMoallagh.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.nudTanzimatMoallagh.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudTanzimatMoallagh.Location = New System.Drawing.Point(300, 17)
        Me.nudTanzimatMoallagh.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudTanzimatMoallagh.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTanzimatMoallagh.Name = "nudTanzimatMoallagh"
        Me.nudTanzimatMoallagh.Size = New System.Drawing.Size(135, 30)
        Me.nudTanzimatMoallagh.TabIndex = 3
        Me.nudTanzimatMoallagh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudTanzimatMoallagh.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label8.Location = New System.Drawing.Point(435, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "تعیین زمان بر حسب دقیقه"
        '
        'gbOwghatSharee
        '
        Me.gbOwghatSharee.Controls.Add(Me.tlpOwghtSharee)
        Me.gbOwghatSharee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbOwghatSharee.Location = New System.Drawing.Point(3, 190)
        Me.gbOwghatSharee.Name = "gbOwghatSharee"
        Me.gbOwghatSharee.Size = New System.Drawing.Size(565, 228)
        Me.gbOwghatSharee.TabIndex = 3
        Me.gbOwghatSharee.TabStop = False
        Me.gbOwghatSharee.Text = "اوقات شرعی"
        '
        'tlpOwghtSharee
        '
        Me.tlpOwghtSharee.ColumnCount = 1
        Me.tlpOwghtSharee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOwghtSharee.Controls.Add(Me.PanelEntekhabSahrTanzimat, 0, 0)
        Me.tlpOwghtSharee.Controls.Add(Me.PanelSedayMoazenTanzimat, 0, 1)
        Me.tlpOwghtSharee.Controls.Add(Me.btnZakhirehOwghatShareeTanzimat, 0, 2)
        Me.tlpOwghtSharee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpOwghtSharee.Location = New System.Drawing.Point(3, 17)
        Me.tlpOwghtSharee.Name = "tlpOwghtSharee"
        Me.tlpOwghtSharee.RowCount = 3
        Me.tlpOwghtSharee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.83146!))
        Me.tlpOwghtSharee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.16854!))
        Me.tlpOwghtSharee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.tlpOwghtSharee.Size = New System.Drawing.Size(559, 208)
        Me.tlpOwghtSharee.TabIndex = 0
        '
        'PanelEntekhabSahrTanzimat
        '
        Me.PanelEntekhabSahrTanzimat.Controls.Add(Me.txtArz)
        Me.PanelEntekhabSahrTanzimat.Controls.Add(Me.Label12)
        Me.PanelEntekhabSahrTanzimat.Controls.Add(Me.txtTool)
        Me.PanelEntekhabSahrTanzimat.Controls.Add(Me.Label13)
        Me.PanelEntekhabSahrTanzimat.Controls.Add(Me.cmbShahr)
        Me.PanelEntekhabSahrTanzimat.Controls.Add(Me.Label10)
        Me.PanelEntekhabSahrTanzimat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEntekhabSahrTanzimat.Location = New System.Drawing.Point(3, 3)
        Me.PanelEntekhabSahrTanzimat.Name = "PanelEntekhabSahrTanzimat"
        Me.PanelEntekhabSahrTanzimat.Size = New System.Drawing.Size(553, 30)
        Me.PanelEntekhabSahrTanzimat.TabIndex = 0
        '
        'txtArz
        '
        Me.txtArz.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtArz.Enabled = False
        Me.txtArz.Location = New System.Drawing.Point(3, 0)
        Me.txtArz.Name = "txtArz"
        Me.txtArz.Size = New System.Drawing.Size(88, 21)
        Me.txtArz.TabIndex = 13
        Me.txtArz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.Location = New System.Drawing.Point(91, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "عرض جغرافیایی :"
        '
        'txtTool
        '
        Me.txtTool.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtTool.Enabled = False
        Me.txtTool.Location = New System.Drawing.Point(180, 0)
        Me.txtTool.Name = "txtTool"
        Me.txtTool.Size = New System.Drawing.Size(89, 21)
        Me.txtTool.TabIndex = 11
        Me.txtTool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label13.Location = New System.Drawing.Point(269, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "طول جغرافیایی :"
        '
        'cmbShahr
        '
        Me.cmbShahr.AutoCompleteCustomSource.AddRange(New String() {"هیچ کدام", "اراک", "اردبیل", "ارومیه", "اصفهان", "اهواز", "ایلام", "ابرکوه", "ابهر", "احمدی", "الیگودرز", "امیرآباد", "انارک", "اندیمشک", "اردکان - سپیدان", "اردکان", "ایرانشهر", "آبادان", "آباده", "آمل", "آقاجری", "آسیابک", "آستانه", "آذرشهر", "آذران", "بجنورد", "بندرعباس", "بندرخمیر", "بوشهر", "بیرجند", "بابل", "بابلسر", "بافق", "باختران", "بالاده - فارس", "بالاده - مازندران", "بندرانزلی", "بندر چارک", "بندردیلم", "بندرامام", "بندرلنگه", "بندرماهشهر", "بندرترکمن", "باقرآباد", "بستک", "بهبهان", "بهشهر", "بیجار", "بینالود", "برازجان", "بروجرد", "بستان آباد", "پارسیان", "تبریز", "تهران", "تفرش", "تفت", "تاج آباد", "تالش", "تیران", "تنکابن", "تربت جام", "جگین", "جهرم", "جاجرم", "جمیل آباد", "جراحی", "جاسک", "جیحون آباد", "جلفا-آذربایجان شرقی", "جلفا-اصفهان", "چابهار", "چناران", "حاجی آباد", "حیدر آباد", "خلخال", "خارک", "خاش", "خاتون آباد", "خمین", "خرم آباد - لرستان", "خرم آباد -  خراسان", "خرمشهر", "خسرو آباد - خوزستان", "خور", "خوی", "خورموج", "دماوند", "دامغان", "داراب", "دهلران", "دلیجان", "دزفول", "دیوان دره", "رشت", "رفسنجان", "رام هرمز", "رامسر", "ری", "رضوان", "زاهدان", "زنجان", "زابل", "زاهدان- فارس", "زرند-کرمان", "ساری", "سمنان", "سنندج", "سبزوار", "سقز", "سراب", "سربیشه", "سلطان آباد - خراسان", "شهرکرد", "شیراز", "عباس آباد", "علی آباد - یزد", "فسا", "فیروزآباد", "فیروزکوه", "قزوین", "قم", "قائم آباد", "قائم شهر", "قشم", "قوچان", "کرمان", "کرمانشاه", "کهنوج", "کلاته", "گرگان", "گلپایگان", "گنبد", "گنبد کاووس", "لار - آذربایجان شرقی", "لار - فارس", "لطف آباد", "کازرون", "کامیاران", "کرج", "کرند", "کرخه", "کاشان", "مشهد", "محلات", "ماهان", "ماکو", "ملایر", "منجیل", "مرند", "مرِیوان", "مرودشت", "مسجد سلیمان", "مهران", "مهریز", "میاندره", "میاندوآب", "میانه", "محمدآباد", "ندوشان", "نهاوند", "نائین", "نجف آباد", "نهاوند", "نهبندان", "نکا", "نیریز", "نیشابور", "نیک شهر", "نوشهر", "ورزنه", "همدان", "هندی جان", "هرمز", "هویزه", "یاسوج", "یزد", "شاهرود", "گناباد", "شهر من"})
        Me.cmbShahr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbShahr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cmbShahr.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmbShahr.FormattingEnabled = True
        Me.cmbShahr.Items.AddRange(New Object() {"هیچ کدام", "اراک", "اردبیل", "ارومیه", "اصفهان", "اهواز", "ایلام", "ابرکوه", "ابهر", "احمدی", "الیگودرز", "امیرآباد", "انارک", "اندیمشک", "اردکان - سپیدان", "اردکان", "ایرانشهر", "آبادان", "آباده", "آمل", "آقاجری", "آسیابک", "آستانه", "آذرشهر", "آذران", "بجنورد", "بندرعباس", "بندرخمیر", "بوشهر", "بیرجند", "بابل", "بابلسر", "بافق", "باختران", "بالاده - فارس", "بالاده - مازندران", "بندرانزلی", "بندر چارک", "بندردیلم", "بندرامام", "بندرلنگه", "بندرماهشهر", "بندرترکمن", "باقرآباد", "بستک", "بهبهان", "بهشهر", "بیجار", "بینالود", "برازجان", "بروجرد", "بستان آباد", "پارسیان", "تبریز", "تهران", "تفرش", "تفت", "تاج آباد", "تالش", "تیران", "تنکابن", "تربت جام", "جگین", "جهرم", "جاجرم", "جمیل آباد", "جراحی", "جاسک", "جیحون آباد", "جلفا-آذربایجان شرقی", "جلفا-اصفهان", "چابهار", "چناران", "حاجی آباد", "حیدر آباد", "خلخال", "خارک", "خاش", "خاتون آباد", "خمین", "خرم آباد - لرستان", "خرم آباد -  خراسان", "خرمشهر", "خسرو آباد - خوزستان", "خور", "خوی", "خورموج", "دماوند", "دامغان", "داراب", "دهلران", "دلیجان", "دزفول", "دیوان دره", "رشت", "رفسنجان", "رام هرمز", "رامسر", "ری", "رضوان", "زاهدان", "زنجان", "زابل", "زاهدان- فارس", "زرند-کرمان", "ساری", "سمنان", "سنندج", "سبزوار", "سقز", "سراب", "سربیشه", "سلطان آباد - خراسان", "شهرکرد", "شیراز", "عباس آباد", "علی آباد - یزد", "فسا", "فیروزآباد", "فیروزکوه", "قزوین", "قم", "قائم آباد", "قائم شهر", "قشم", "قوچان", "کرمان", "کرمانشاه", "کهنوج", "کلاته", "گرگان", "گلپایگان", "گنبد", "گنبد کاووس", "لار - آذربایجان شرقی", "لار - فارس", "لطف آباد", "کازرون", "کامیاران", "کرج", "کرند", "کرخه", "کاشان", "مشهد", "محلات", "ماهان", "ماکو", "ملایر", "منجیل", "مرند", "مرِیوان", "مرودشت", "مسجد سلیمان", "مهران", "مهریز", "میاندره", "میاندوآب", "میانه", "محمدآباد", "ندوشان", "نهاوند", "نائین", "نجف آباد", "نهاوند", "نهبندان", "نکا", "نیریز", "نیشابور", "نیک شهر", "نوشهر", "ورزنه", "همدان", "هندی جان", "هرمز", "هویزه", "یاسوج", "یزد", "شاهرود", "گناباد", "شهر من"})
        Me.cmbShahr.Location = New System.Drawing.Point(352, 0)
        Me.cmbShahr.Name = "cmbShahr"
        Me.cmbShahr.Size = New System.Drawing.Size(108, 21)
        Me.cmbShahr.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label10.Location = New System.Drawing.Point(460, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "شهر را انتخاب کنید"
        '
        'PanelSedayMoazenTanzimat
        '
        Me.PanelSedayMoazenTanzimat.Controls.Add(Me.btnVorodSeda)
        Me.PanelSedayMoazenTanzimat.Controls.Add(Me.txtFileAzan)
        Me.PanelSedayMoazenTanzimat.Controls.Add(Me.chPakhshAzan)
        Me.PanelSedayMoazenTanzimat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSedayMoazenTanzimat.Location = New System.Drawing.Point(3, 39)
        Me.PanelSedayMoazenTanzimat.Name = "PanelSedayMoazenTanzimat"
        Me.PanelSedayMoazenTanzimat.Size = New System.Drawing.Size(553, 62)
        Me.PanelSedayMoazenTanzimat.TabIndex = 1
        '
        'btnVorodSeda
        '
        Me.btnVorodSeda.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnVorodSeda.Enabled = False
        Me.btnVorodSeda.Location = New System.Drawing.Point(0, 0)
        Me.btnVorodSeda.Name = "btnVorodSeda"
        Me.btnVorodSeda.Size = New System.Drawing.Size(180, 62)
        Me.btnVorodSeda.TabIndex = 4
        Me.btnVorodSeda.Text = "ورود صدا..."
        Me.btnVorodSeda.UseVisualStyleBackColor = True
        '
        'txtFileAzan
        '
        Me.txtFileAzan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFileAzan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystemDirectories
        Me.txtFileAzan.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtFileAzan.Enabled = False
        Me.txtFileAzan.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFileAzan.Location = New System.Drawing.Point(180, 0)
        Me.txtFileAzan.Name = "txtFileAzan"
        Me.txtFileAzan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileAzan.Size = New System.Drawing.Size(264, 27)
        Me.txtFileAzan.TabIndex = 3
        '
        'chPakhshAzan
        '
        Me.chPakhshAzan.Dock = System.Windows.Forms.DockStyle.Right
        Me.chPakhshAzan.Location = New System.Drawing.Point(444, 0)
        Me.chPakhshAzan.Name = "chPakhshAzan"
        Me.chPakhshAzan.Size = New System.Drawing.Size(109, 62)
        Me.chPakhshAzan.TabIndex = 2
        Me.chPakhshAzan.Text = "پخش اذان هنگام اوقات شرعی"
        Me.chPakhshAzan.UseVisualStyleBackColor = True
        '
        'btnZakhirehOwghatShareeTanzimat
        '
        Me.btnZakhirehOwghatShareeTanzimat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnZakhirehOwghatShareeTanzimat.Location = New System.Drawing.Point(3, 107)
        Me.btnZakhirehOwghatShareeTanzimat.Name = "btnZakhirehOwghatShareeTanzimat"
        Me.btnZakhirehOwghatShareeTanzimat.Size = New System.Drawing.Size(553, 98)
        Me.btnZakhirehOwghatShareeTanzimat.TabIndex = 2
        Me.btnZakhirehOwghatShareeTanzimat.Text = "ذخیره تنظیمات اوقات شرعی"
        Me.btnZakhirehOwghatShareeTanzimat.UseVisualStyleBackColor = True
        '
        'TabPageDarbareh
        '
        Me.TabPageDarbareh.Controls.Add(Me.wbDarbareh)
        Me.TabPageDarbareh.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDarbareh.Name = "TabPageDarbareh"
        Me.TabPageDarbareh.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDarbareh.Size = New System.Drawing.Size(577, 427)
        Me.TabPageDarbareh.TabIndex = 5
        Me.TabPageDarbareh.Text = "درباره"
        Me.TabPageDarbareh.UseVisualStyleBackColor = True
        '
        'wbDarbareh
        '
        Me.wbDarbareh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbDarbareh.Location = New System.Drawing.Point(3, 3)
        Me.wbDarbareh.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDarbareh.Name = "wbDarbareh"
        Me.wbDarbareh.Size = New System.Drawing.Size(571, 421)
        Me.wbDarbareh.TabIndex = 0
        '
        'OpenFileDialogAzan
        '
        Me.OpenFileDialogAzan.Filter = "Audio Files|*.mp3;*.wma;*.wav"
        Me.OpenFileDialogAzan.Title = "انتخاب فایل صوتی اذان"
        '
        'DatePicker1
        '
        Me.DatePicker1.AutoSize = True
        Me.DatePicker1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DatePicker1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DatePicker1.Location = New System.Drawing.Point(3, 3)
        Me.DatePicker1.MaximumSize = New System.Drawing.Size(0, 255)
        Me.DatePicker1.MinimumSize = New System.Drawing.Size(287, 62)
        Me.DatePicker1.Name = "DatePicker1"
        Me.DatePicker1.Size = New System.Drawing.Size(565, 121)
        Me.DatePicker1.StringKenarTarikh = Nothing
        Me.DatePicker1.TabIndex = 0
        Me.DatePicker1.Tag = "15/7/1390"
        '
        'dtPayanPayam
        '
        Me.dtPayanPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtPayanPayam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dtPayanPayam.Location = New System.Drawing.Point(0, 0)
        Me.dtPayanPayam.MaximumSize = New System.Drawing.Size(0, 255)
        Me.dtPayanPayam.MinimumSize = New System.Drawing.Size(287, 62)
        Me.dtPayanPayam.Name = "dtPayanPayam"
        Me.dtPayanPayam.Size = New System.Drawing.Size(287, 62)
        Me.dtPayanPayam.StringKenarTarikh = "تاریخ پایان پیام"
        Me.dtPayanPayam.TabIndex = 3
        Me.dtPayanPayam.Tag = "15/7/1390"
        '
        'dtShoroPayam
        '
        Me.dtShoroPayam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtShoroPayam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dtShoroPayam.Location = New System.Drawing.Point(0, 0)
        Me.dtShoroPayam.MaximumSize = New System.Drawing.Size(0, 255)
        Me.dtShoroPayam.MinimumSize = New System.Drawing.Size(287, 62)
        Me.dtShoroPayam.Name = "dtShoroPayam"
        Me.dtShoroPayam.Size = New System.Drawing.Size(287, 62)
        Me.dtShoroPayam.StringKenarTarikh = "تاریخ شروع پیام"
        Me.dtShoroPayam.TabIndex = 3
        Me.dtShoroPayam.Tag = "15/7/1390"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 453)
        Me.Controls.Add(Me.TabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SunCalendarJaws"
        Me.TabMain.ResumeLayout(False)
        Me.TabPageTaghvimRooz.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPageSabtPayam.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.PanelPayanPayam.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.PanelTxtPayam.ResumeLayout(False)
        Me.PanelTxtPayam.PerformLayout()
        Me.tlpSaatVaDghighet.ResumeLayout(False)
        Me.PanelDaghighe.ResumeLayout(False)
        Me.PanelDaghighe.PerformLayout()
        CType(Me.nudDaghigheh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSaat.ResumeLayout(False)
        Me.PanelSaat.PerformLayout()
        CType(Me.nudSaat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTarikhShoro.ResumeLayout(False)
        Me.PanelTekrar.ResumeLayout(False)
        Me.PanelTekrar.PerformLayout()
        Me.tlpFehrestPayamha.ResumeLayout(False)
        Me.PanelJostejooPayam.ResumeLayout(False)
        Me.PanelJostejooPayam.PerformLayout()
        Me.tlpAmalkardPayamha.ResumeLayout(False)
        Me.tlpAmalkardPayamha.PerformLayout()
        Me.TabPageMobadelTarikh.ResumeLayout(False)
        Me.TableLayoutMobadel.ResumeLayout(False)
        Me.GroupBoxVorodTarikhMobadel.ResumeLayout(False)
        Me.GroupBoxVorodTarikhMobadel.PerformLayout()
        CType(Me.NumericUpDownSal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRooz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTabdilAzMobadel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPageKetabKhaneh.ResumeLayout(False)
        Me.TableLayoutPanelKetabKhaneh.ResumeLayout(False)
        Me.ContextMenuStripLstKetabKhaneh.ResumeLayout(False)
        Me.TabPageTanzimat.ResumeLayout(False)
        Me.TableLayoutPanelTanzimat.ResumeLayout(False)
        Me.gbTanzimatHotKey.ResumeLayout(False)
        Me.gbTanzimatHotKey.PerformLayout()
        Me.gbTanzimatMoallagh.ResumeLayout(False)
        Me.gbTanzimatMoallagh.PerformLayout()
        CType(Me.nudTanzimatMoallagh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOwghatSharee.ResumeLayout(False)
        Me.tlpOwghtSharee.ResumeLayout(False)
        Me.PanelEntekhabSahrTanzimat.ResumeLayout(False)
        Me.PanelEntekhabSahrTanzimat.PerformLayout()
        Me.PanelSedayMoazenTanzimat.ResumeLayout(False)
        Me.PanelSedayMoazenTanzimat.PerformLayout()
        Me.TabPageDarbareh.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
