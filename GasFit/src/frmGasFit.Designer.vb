Partial Class frmGasFit
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim KryptonGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
        Dim KryptonGroup4 As ComponentFactory.Krypton.Toolkit.KryptonGroup
        Dim KryptonGroup5 As ComponentFactory.Krypton.Toolkit.KryptonGroup
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasFit))
        Me.KryptonRadioButton11 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton10 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton7 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton8 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton9 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonButton14 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton13 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox7 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonNumericUpDown2 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonCheckBox16 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox15 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox14 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox13 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox12 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox11 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox9 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox8 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox6 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblParmsFilename = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDatasetFilename = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonComboBox2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonButton12 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton11 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNumericUpDown1 = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonCheckBox3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonCheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonButton9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton10 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonButton8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonGroup6 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        KryptonGroup4 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        KryptonGroup5 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        CType(KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        KryptonGroup3.Panel.SuspendLayout()
        KryptonGroup3.SuspendLayout()
        CType(KryptonGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(KryptonGroup4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        KryptonGroup4.Panel.SuspendLayout()
        KryptonGroup4.SuspendLayout()
        CType(KryptonGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(KryptonGroup5.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        KryptonGroup5.Panel.SuspendLayout()
        KryptonGroup5.SuspendLayout()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup6.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup6.Panel.SuspendLayout()
        Me.KryptonGroup6.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonGroup3
        '
        KryptonGroup3.GroupBackStyle = CType(65, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        KryptonGroup3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        KryptonGroup3.Location = New System.Drawing.Point(8, 15)
        KryptonGroup3.Name = "KryptonGroup3"
        KryptonGroup3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        '
        'KryptonGroup3.Panel
        '
        KryptonGroup3.Panel.Controls.Add(Me.KryptonRadioButton11)
        KryptonGroup3.Panel.Controls.Add(Me.KryptonRadioButton3)
        KryptonGroup3.Panel.Controls.Add(Me.KryptonRadioButton2)
        KryptonGroup3.Panel.Controls.Add(Me.KryptonRadioButton1)
        KryptonGroup3.Panel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        KryptonGroup3.Size = New System.Drawing.Size(235, 29)
        KryptonGroup3.TabIndex = 0
        '
        'KryptonRadioButton11
        '
        Me.KryptonRadioButton11.Checked = True
        Me.KryptonRadioButton11.Location = New System.Drawing.Point(185, 3)
        Me.KryptonRadioButton11.Name = "KryptonRadioButton11"
        Me.KryptonRadioButton11.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton11.Size = New System.Drawing.Size(39, 20)
        Me.KryptonRadioButton11.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.KryptonRadioButton11, "Levenberg-Marquardt")
        Me.KryptonRadioButton11.Values.Text = "LM"
        '
        'KryptonRadioButton3
        '
        Me.KryptonRadioButton3.Location = New System.Drawing.Point(130, 3)
        Me.KryptonRadioButton3.Name = "KryptonRadioButton3"
        Me.KryptonRadioButton3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton3.Size = New System.Drawing.Size(38, 20)
        Me.KryptonRadioButton3.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.KryptonRadioButton3, "Golub-Pereyra (plinear)")
        Me.KryptonRadioButton3.Values.Text = "GP"
        '
        'KryptonRadioButton2
        '
        Me.KryptonRadioButton2.Location = New System.Drawing.Point(69, 3)
        Me.KryptonRadioButton2.Name = "KryptonRadioButton2"
        Me.KryptonRadioButton2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton2.Size = New System.Drawing.Size(45, 20)
        Me.KryptonRadioButton2.TabIndex = 14
        Me.KryptonRadioButton2.Values.Text = "Port"
        '
        'KryptonRadioButton1
        '
        Me.KryptonRadioButton1.Location = New System.Drawing.Point(10, 3)
        Me.KryptonRadioButton1.Name = "KryptonRadioButton1"
        Me.KryptonRadioButton1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton1.Size = New System.Drawing.Size(42, 20)
        Me.KryptonRadioButton1.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.KryptonRadioButton1, "Gauss-Newton")
        Me.KryptonRadioButton1.Values.Text = "GM"
        '
        'KryptonGroup4
        '
        KryptonGroup4.GroupBackStyle = CType(65, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        KryptonGroup4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        KryptonGroup4.Location = New System.Drawing.Point(249, 15)
        KryptonGroup4.Name = "KryptonGroup4"
        KryptonGroup4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        '
        'KryptonGroup4.Panel
        '
        KryptonGroup4.Panel.Controls.Add(Me.KryptonRadioButton4)
        KryptonGroup4.Panel.Controls.Add(Me.KryptonRadioButton5)
        KryptonGroup4.Panel.Controls.Add(Me.KryptonRadioButton6)
        KryptonGroup4.Panel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        KryptonGroup4.Size = New System.Drawing.Size(171, 29)
        KryptonGroup4.TabIndex = 1
        '
        'KryptonRadioButton4
        '
        Me.KryptonRadioButton4.Location = New System.Drawing.Point(109, 3)
        Me.KryptonRadioButton4.Name = "KryptonRadioButton4"
        Me.KryptonRadioButton4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton4.Size = New System.Drawing.Size(52, 20)
        Me.KryptonRadioButton4.TabIndex = 18
        Me.KryptonRadioButton4.Values.Text = "Table"
        '
        'KryptonRadioButton5
        '
        Me.KryptonRadioButton5.Location = New System.Drawing.Point(56, 3)
        Me.KryptonRadioButton5.Name = "KryptonRadioButton5"
        Me.KryptonRadioButton5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton5.Size = New System.Drawing.Size(51, 20)
        Me.KryptonRadioButton5.TabIndex = 17
        Me.KryptonRadioButton5.Values.Text = "CSV2"
        '
        'KryptonRadioButton6
        '
        Me.KryptonRadioButton6.Checked = True
        Me.KryptonRadioButton6.Location = New System.Drawing.Point(9, 5)
        Me.KryptonRadioButton6.Name = "KryptonRadioButton6"
        Me.KryptonRadioButton6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton6.Size = New System.Drawing.Size(44, 20)
        Me.KryptonRadioButton6.TabIndex = 16
        Me.KryptonRadioButton6.Values.Text = "CSV"
        '
        'KryptonGroup5
        '
        KryptonGroup5.GroupBackStyle = CType(65, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        KryptonGroup5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        KryptonGroup5.Location = New System.Drawing.Point(426, 15)
        KryptonGroup5.Name = "KryptonGroup5"
        KryptonGroup5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        '
        'KryptonGroup5.Panel
        '
        KryptonGroup5.Panel.Controls.Add(Me.KryptonRadioButton10)
        KryptonGroup5.Panel.Controls.Add(Me.KryptonRadioButton7)
        KryptonGroup5.Panel.Controls.Add(Me.KryptonRadioButton8)
        KryptonGroup5.Panel.Controls.Add(Me.KryptonRadioButton9)
        KryptonGroup5.Panel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        KryptonGroup5.Size = New System.Drawing.Size(235, 29)
        KryptonGroup5.TabIndex = 2
        '
        'KryptonRadioButton10
        '
        Me.KryptonRadioButton10.Location = New System.Drawing.Point(187, 3)
        Me.KryptonRadioButton10.Name = "KryptonRadioButton10"
        Me.KryptonRadioButton10.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton10.Size = New System.Drawing.Size(44, 20)
        Me.KryptonRadioButton10.TabIndex = 22
        Me.KryptonRadioButton10.Values.Text = "TIFF"
        '
        'KryptonRadioButton7
        '
        Me.KryptonRadioButton7.Location = New System.Drawing.Point(128, 3)
        Me.KryptonRadioButton7.Name = "KryptonRadioButton7"
        Me.KryptonRadioButton7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton7.Size = New System.Drawing.Size(48, 20)
        Me.KryptonRadioButton7.TabIndex = 21
        Me.KryptonRadioButton7.Values.Text = "BMP"
        '
        'KryptonRadioButton8
        '
        Me.KryptonRadioButton8.Location = New System.Drawing.Point(68, 3)
        Me.KryptonRadioButton8.Name = "KryptonRadioButton8"
        Me.KryptonRadioButton8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton8.Size = New System.Drawing.Size(49, 20)
        Me.KryptonRadioButton8.TabIndex = 20
        Me.KryptonRadioButton8.Values.Text = "JPEG"
        '
        'KryptonRadioButton9
        '
        Me.KryptonRadioButton9.Checked = True
        Me.KryptonRadioButton9.Location = New System.Drawing.Point(10, 3)
        Me.KryptonRadioButton9.Name = "KryptonRadioButton9"
        Me.KryptonRadioButton9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonRadioButton9.Size = New System.Drawing.Size(47, 20)
        Me.KryptonRadioButton9.TabIndex = 19
        Me.KryptonRadioButton9.Values.Text = "PNG"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonButton14)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton13)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel.Controls.Add(Me.KryptonComboBox1)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton6)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton5)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton4)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton3)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton2)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup2)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup6)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.KryptonPanel.Size = New System.Drawing.Size(684, 481)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonButton14
        '
        Me.KryptonButton14.Location = New System.Drawing.Point(229, 439)
        Me.KryptonButton14.Name = "KryptonButton14"
        Me.KryptonButton14.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton14.Size = New System.Drawing.Size(72, 34)
        Me.KryptonButton14.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.KryptonButton14, "Refresh R engines")
        Me.KryptonButton14.Values.Text = "Refresh"
        Me.KryptonButton14.Visible = False
        '
        'KryptonButton13
        '
        Me.KryptonButton13.Location = New System.Drawing.Point(153, 439)
        Me.KryptonButton13.Name = "KryptonButton13"
        Me.KryptonButton13.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton13.Size = New System.Drawing.Size(72, 34)
        Me.KryptonButton13.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton13.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton13.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonButton13.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton13.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.KryptonButton13, "Run selected R GUI")
        Me.KryptonButton13.Values.Image = CType(resources.GetObject("KryptonButton13.Values.Image"), System.Drawing.Image)
        Me.KryptonButton13.Values.Text = "R GUI"
        Me.KryptonButton13.Visible = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel10.Location = New System.Drawing.Point(3, 443)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel10.Size = New System.Drawing.Size(144, 29)
        Me.KryptonLabel10.TabIndex = 66
        Me.KryptonLabel10.Values.Image = CType(resources.GetObject("KryptonLabel10.Values.Image"), System.Drawing.Image)
        Me.KryptonLabel10.Values.Text = "R Running..."
        Me.KryptonLabel10.Visible = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(3, 391)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel9.Size = New System.Drawing.Size(108, 20)
        Me.KryptonLabel9.TabIndex = 65
        Me.KryptonLabel9.Values.Text = "R engines found..."
        '
        'KryptonComboBox1
        '
        Me.KryptonComboBox1.DropDownWidth = 250
        Me.KryptonComboBox1.Location = New System.Drawing.Point(4, 411)
        Me.KryptonComboBox1.Name = "KryptonComboBox1"
        Me.KryptonComboBox1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonComboBox1.Size = New System.Drawing.Size(297, 21)
        Me.KryptonComboBox1.Sorted = True
        Me.KryptonComboBox1.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.KryptonComboBox1, "R engines")
        '
        'KryptonButton6
        '
        Me.KryptonButton6.Location = New System.Drawing.Point(556, 411)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton6.Size = New System.Drawing.Size(60, 61)
        Me.KryptonButton6.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton6.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton6.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton6.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonButton6.TabIndex = 49
        Me.KryptonButton6.Values.Image = CType(resources.GetObject("KryptonButton6.Values.Image"), System.Drawing.Image)
        Me.KryptonButton6.Values.Text = "About"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(617, 411)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton1.Size = New System.Drawing.Size(60, 61)
        Me.KryptonButton1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonButton1.TabIndex = 50
        Me.KryptonButton1.Values.Image = CType(resources.GetObject("KryptonButton1.Values.Image"), System.Drawing.Image)
        Me.KryptonButton1.Values.Text = "Exit"
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(373, 411)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton5.Size = New System.Drawing.Size(60, 61)
        Me.KryptonButton5.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton5.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton5.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonButton5.TabIndex = 46
        Me.KryptonButton5.Values.Image = CType(resources.GetObject("KryptonButton5.Values.Image"), System.Drawing.Image)
        Me.KryptonButton5.Values.Text = "Save"
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(434, 411)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton4.Size = New System.Drawing.Size(60, 61)
        Me.KryptonButton4.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton4.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton4.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonButton4.TabIndex = 47
        Me.KryptonButton4.Values.Image = My.Resources.Resources.script32R4
        Me.KryptonButton4.Values.Text = "Run"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Enabled = False
        Me.KryptonButton3.Location = New System.Drawing.Point(495, 411)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton3.Size = New System.Drawing.Size(60, 61)
        Me.KryptonButton3.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton3.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton3.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonButton3.TabIndex = 48
        Me.KryptonButton3.Values.Image = CType(resources.GetObject("KryptonButton3.Values.Image"), System.Drawing.Image)
        Me.KryptonButton3.Values.Text = "Stop"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(312, 411)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton2.Size = New System.Drawing.Size(60, 61)
        Me.KryptonButton2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton2.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonButton2.TabIndex = 45
        Me.KryptonButton2.Values.Image = CType(resources.GetObject("KryptonButton2.Values.Image"), System.Drawing.Image)
        Me.KryptonButton2.Values.Text = "Load"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.GroupBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup2.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup2.Location = New System.Drawing.Point(3, 217)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        Me.KryptonGroup2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox16)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox15)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox14)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox13)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox12)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox11)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox10)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox9)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox8)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox7)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox6)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox5)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonCheckBox4)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonTextBox6)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonTextBox5)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonTextBox4)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonTextBox3)
        Me.KryptonGroup2.Panel.Controls.Add(KryptonGroup5)
        Me.KryptonGroup2.Panel.Controls.Add(KryptonGroup4)
        Me.KryptonGroup2.Panel.Controls.Add(KryptonGroup3)
        Me.KryptonGroup2.Size = New System.Drawing.Size(678, 167)
        Me.KryptonGroup2.TabIndex = 64
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(137, 48)
        Me.KryptonGroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonTextBox7)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonNumericUpDown2)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel12)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(105, 83)
        Me.KryptonGroupBox1.TabIndex = 44
        Me.KryptonGroupBox1.Values.Heading = "Plot options"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(6, 8)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel8.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel8.TabIndex = 14
        Me.KryptonLabel8.Values.Text = "Size"
        '
        'KryptonTextBox7
        '
        Me.KryptonTextBox7.AcceptsTab = True
        Me.KryptonTextBox7.Location = New System.Drawing.Point(41, 34)
        Me.KryptonTextBox7.Name = "KryptonTextBox7"
        Me.KryptonTextBox7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonTextBox7.Size = New System.Drawing.Size(53, 23)
        Me.KryptonTextBox7.TabIndex = 26
        Me.KryptonTextBox7.Text = "100"
        Me.ToolTip1.SetToolTip(Me.KryptonTextBox7, "Plot resolution (default = 100 dpi)")
        '
        'KryptonNumericUpDown2
        '
        Me.KryptonNumericUpDown2.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.KryptonNumericUpDown2.Location = New System.Drawing.Point(41, 7)
        Me.KryptonNumericUpDown2.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.KryptonNumericUpDown2.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.KryptonNumericUpDown2.Name = "KryptonNumericUpDown2"
        Me.KryptonNumericUpDown2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonNumericUpDown2.Size = New System.Drawing.Size(53, 22)
        Me.KryptonNumericUpDown2.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.KryptonNumericUpDown2, "Plot size (default = 1200 x 1200 pixels)")
        Me.KryptonNumericUpDown2.Value = New Decimal(New Integer() {1200, 0, 0, 0})
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(6, 34)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel12.Size = New System.Drawing.Size(30, 20)
        Me.KryptonLabel12.TabIndex = 41
        Me.KryptonLabel12.Values.Text = "Res"
        '
        'KryptonCheckBox16
        '
        Me.KryptonCheckBox16.Location = New System.Drawing.Point(11, 112)
        Me.KryptonCheckBox16.Name = "KryptonCheckBox16"
        Me.KryptonCheckBox16.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox16.Size = New System.Drawing.Size(109, 20)
        Me.KryptonCheckBox16.TabIndex = 27
        Me.KryptonCheckBox16.Values.Text = "Exclude profiles"
        '
        'KryptonCheckBox15
        '
        Me.KryptonCheckBox15.Checked = True
        Me.KryptonCheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox15.Location = New System.Drawing.Point(364, 111)
        Me.KryptonCheckBox15.Name = "KryptonCheckBox15"
        Me.KryptonCheckBox15.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox15.Size = New System.Drawing.Size(103, 20)
        Me.KryptonCheckBox15.TabIndex = 36
        Me.KryptonCheckBox15.Values.Text = "Show statistics"
        '
        'KryptonCheckBox14
        '
        Me.KryptonCheckBox14.Checked = True
        Me.KryptonCheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox14.Location = New System.Drawing.Point(364, 137)
        Me.KryptonCheckBox14.Name = "KryptonCheckBox14"
        Me.KryptonCheckBox14.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox14.Size = New System.Drawing.Size(88, 20)
        Me.KryptonCheckBox14.TabIndex = 37
        Me.KryptonCheckBox14.Values.Text = "Save results"
        '
        'KryptonCheckBox13
        '
        Me.KryptonCheckBox13.Checked = True
        Me.KryptonCheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox13.Location = New System.Drawing.Point(486, 84)
        Me.KryptonCheckBox13.Name = "KryptonCheckBox13"
        Me.KryptonCheckBox13.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox13.Size = New System.Drawing.Size(189, 20)
        Me.KryptonCheckBox13.TabIndex = 39
        Me.KryptonCheckBox13.Values.Text = "Plot profiles' SSE within model"
        '
        'KryptonCheckBox12
        '
        Me.KryptonCheckBox12.Checked = True
        Me.KryptonCheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox12.Location = New System.Drawing.Point(486, 57)
        Me.KryptonCheckBox12.Name = "KryptonCheckBox12"
        Me.KryptonCheckBox12.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox12.Size = New System.Drawing.Size(175, 20)
        Me.KryptonCheckBox12.TabIndex = 38
        Me.KryptonCheckBox12.Values.Text = "Plot selected model's fitting"
        '
        'KryptonCheckBox11
        '
        Me.KryptonCheckBox11.Checked = True
        Me.KryptonCheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox11.Location = New System.Drawing.Point(486, 137)
        Me.KryptonCheckBox11.Name = "KryptonCheckBox11"
        Me.KryptonCheckBox11.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox11.Size = New System.Drawing.Size(129, 20)
        Me.KryptonCheckBox11.TabIndex = 40
        Me.KryptonCheckBox11.Values.Text = "Plot fractional rates"
        '
        'KryptonCheckBox10
        '
        Me.KryptonCheckBox10.Checked = True
        Me.KryptonCheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox10.Location = New System.Drawing.Point(486, 111)
        Me.KryptonCheckBox10.Name = "KryptonCheckBox10"
        Me.KryptonCheckBox10.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox10.Size = New System.Drawing.Size(89, 20)
        Me.KryptonCheckBox10.TabIndex = 40
        Me.KryptonCheckBox10.Values.Text = "Plot profiles"
        '
        'KryptonCheckBox9
        '
        Me.KryptonCheckBox9.Checked = True
        Me.KryptonCheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox9.Location = New System.Drawing.Point(364, 84)
        Me.KryptonCheckBox9.Name = "KryptonCheckBox9"
        Me.KryptonCheckBox9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox9.Size = New System.Drawing.Size(120, 20)
        Me.KryptonCheckBox9.TabIndex = 35
        Me.KryptonCheckBox9.Values.Text = "Polynomial fitting"
        '
        'KryptonCheckBox8
        '
        Me.KryptonCheckBox8.Checked = True
        Me.KryptonCheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox8.Location = New System.Drawing.Point(249, 137)
        Me.KryptonCheckBox8.Name = "KryptonCheckBox8"
        Me.KryptonCheckBox8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox8.Size = New System.Drawing.Size(74, 20)
        Me.KryptonCheckBox8.TabIndex = 33
        Me.KryptonCheckBox8.Values.Text = "Scale SSE"
        '
        'KryptonCheckBox7
        '
        Me.KryptonCheckBox7.Location = New System.Drawing.Point(249, 84)
        Me.KryptonCheckBox7.Name = "KryptonCheckBox7"
        Me.KryptonCheckBox7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox7.Size = New System.Drawing.Size(102, 20)
        Me.KryptonCheckBox7.TabIndex = 31
        Me.KryptonCheckBox7.Values.Text = "Ankom format"
        '
        'KryptonCheckBox6
        '
        Me.KryptonCheckBox6.Location = New System.Drawing.Point(249, 111)
        Me.KryptonCheckBox6.Name = "KryptonCheckBox6"
        Me.KryptonCheckBox6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox6.Size = New System.Drawing.Size(116, 20)
        Me.KryptonCheckBox6.TabIndex = 32
        Me.KryptonCheckBox6.Values.Text = "Time is hh:mm:ss"
        '
        'KryptonCheckBox5
        '
        Me.KryptonCheckBox5.Checked = True
        Me.KryptonCheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonCheckBox5.Location = New System.Drawing.Point(364, 57)
        Me.KryptonCheckBox5.Name = "KryptonCheckBox5"
        Me.KryptonCheckBox5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox5.Size = New System.Drawing.Size(116, 20)
        Me.KryptonCheckBox5.TabIndex = 34
        Me.KryptonCheckBox5.Values.Text = "Use smart search"
        '
        'KryptonCheckBox4
        '
        Me.KryptonCheckBox4.Location = New System.Drawing.Point(249, 57)
        Me.KryptonCheckBox4.Name = "KryptonCheckBox4"
        Me.KryptonCheckBox4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox4.Size = New System.Drawing.Size(76, 20)
        Me.KryptonCheckBox4.TabIndex = 30
        Me.KryptonCheckBox4.Values.Text = "No fitting"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(145, 137)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel7.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel7.TabIndex = 10
        Me.KryptonLabel7.Values.Text = "GnG1 n?"
        '
        'KryptonTextBox6
        '
        Me.KryptonTextBox6.AcceptsTab = True
        Me.KryptonTextBox6.Location = New System.Drawing.Point(206, 137)
        Me.KryptonTextBox6.Name = "KryptonTextBox6"
        Me.KryptonTextBox6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonTextBox6.Size = New System.Drawing.Size(33, 23)
        Me.KryptonTextBox6.TabIndex = 29
        Me.KryptonTextBox6.Text = "3"
        '
        'KryptonTextBox5
        '
        Me.KryptonTextBox5.AcceptsTab = True
        Me.KryptonTextBox5.Enabled = False
        Me.KryptonTextBox5.Location = New System.Drawing.Point(11, 135)
        Me.KryptonTextBox5.Name = "KryptonTextBox5"
        Me.KryptonTextBox5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonTextBox5.Size = New System.Drawing.Size(118, 23)
        Me.KryptonTextBox5.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.KryptonTextBox5, "Use comma to separate profile names")
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(9, 84)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel5.Size = New System.Drawing.Size(74, 20)
        Me.KryptonLabel5.TabIndex = 6
        Me.KryptonLabel5.Values.Text = "Final profile"
        '
        'KryptonTextBox4
        '
        Me.KryptonTextBox4.AcceptsTab = True
        Me.KryptonTextBox4.Location = New System.Drawing.Point(87, 84)
        Me.KryptonTextBox4.Name = "KryptonTextBox4"
        Me.KryptonTextBox4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonTextBox4.Size = New System.Drawing.Size(43, 23)
        Me.KryptonTextBox4.TabIndex = 24
        Me.KryptonTextBox4.Text = "0"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(8, 57)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel4.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel4.TabIndex = 4
        Me.KryptonLabel4.Values.Text = "Initial profile"
        '
        'KryptonTextBox3
        '
        Me.KryptonTextBox3.AcceptsTab = True
        Me.KryptonTextBox3.Location = New System.Drawing.Point(87, 57)
        Me.KryptonTextBox3.Name = "KryptonTextBox3"
        Me.KryptonTextBox3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonTextBox3.Size = New System.Drawing.Size(43, 23)
        Me.KryptonTextBox3.TabIndex = 23
        Me.KryptonTextBox3.Text = "0"
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblParmsFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel13)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblDatasetFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonComboBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonButton12)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonButton11)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNumericUpDown1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonCheckBox3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonCheckBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonCheckBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonButton9)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonButton10)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonTextBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonButton8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonButton7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonTextBox1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(678, 208)
        Me.KryptonGroup1.TabIndex = 63
        '
        'lblParmsFilename
        '
        Me.lblParmsFilename.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblParmsFilename.Location = New System.Drawing.Point(131, 109)
        Me.lblParmsFilename.Name = "lblParmsFilename"
        Me.lblParmsFilename.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.lblParmsFilename.Size = New System.Drawing.Size(10, 20)
        Me.lblParmsFilename.TabIndex = 73
        Me.lblParmsFilename.Values.Text = "  "
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(9, 109)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel13.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel13.TabIndex = 72
        Me.KryptonLabel13.Values.Text = "Parameter filename"
        '
        'lblDatasetFilename
        '
        Me.lblDatasetFilename.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDatasetFilename.Location = New System.Drawing.Point(117, 47)
        Me.lblDatasetFilename.Name = "lblDatasetFilename"
        Me.lblDatasetFilename.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.lblDatasetFilename.Size = New System.Drawing.Size(10, 20)
        Me.lblDatasetFilename.TabIndex = 71
        Me.lblDatasetFilename.Values.Text = "  "
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(9, 47)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel6.Size = New System.Drawing.Size(102, 20)
        Me.KryptonLabel6.TabIndex = 70
        Me.KryptonLabel6.Values.Text = "Dataset filename"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(9, 145)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel11.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel11.TabIndex = 69
        Me.KryptonLabel11.Values.Text = "R scripts"
        '
        'KryptonComboBox2
        '
        Me.KryptonComboBox2.AllowDrop = True
        Me.KryptonComboBox2.DropDownWidth = 250
        Me.KryptonComboBox2.Location = New System.Drawing.Point(71, 145)
        Me.KryptonComboBox2.Name = "KryptonComboBox2"
        Me.KryptonComboBox2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonComboBox2.Size = New System.Drawing.Size(600, 21)
        Me.KryptonComboBox2.Sorted = True
        Me.KryptonComboBox2.TabIndex = 9
        '
        'KryptonButton12
        '
        Me.KryptonButton12.Location = New System.Drawing.Point(562, 70)
        Me.KryptonButton12.Name = "KryptonButton12"
        Me.KryptonButton12.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton12.Size = New System.Drawing.Size(32, 33)
        Me.KryptonButton12.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.KryptonButton12, "Select a file")
        Me.KryptonButton12.Values.Image = CType(resources.GetObject("KryptonButton12.Values.Image"), System.Drawing.Image)
        Me.KryptonButton12.Values.Text = ""
        '
        'KryptonButton11
        '
        Me.KryptonButton11.Location = New System.Drawing.Point(599, 8)
        Me.KryptonButton11.Name = "KryptonButton11"
        Me.KryptonButton11.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton11.Size = New System.Drawing.Size(32, 33)
        Me.KryptonButton11.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.KryptonButton11, "Open selected file using associated application")
        Me.KryptonButton11.Values.Image = CType(resources.GetObject("KryptonButton11.Values.Image"), System.Drawing.Image)
        Me.KryptonButton11.Values.Text = ""
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(555, 177)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel3.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel3.TabIndex = 12
        Me.KryptonLabel3.Values.Text = "Update log"
        '
        'KryptonNumericUpDown1
        '
        Me.KryptonNumericUpDown1.Location = New System.Drawing.Point(632, 177)
        Me.KryptonNumericUpDown1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.KryptonNumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.KryptonNumericUpDown1.Name = "KryptonNumericUpDown1"
        Me.KryptonNumericUpDown1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonNumericUpDown1.Size = New System.Drawing.Size(39, 22)
        Me.KryptonNumericUpDown1.TabIndex = 12
        Me.KryptonNumericUpDown1.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'KryptonCheckBox3
        '
        Me.KryptonCheckBox3.Location = New System.Drawing.Point(441, 177)
        Me.KryptonCheckBox3.Name = "KryptonCheckBox3"
        Me.KryptonCheckBox3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox3.Size = New System.Drawing.Size(91, 20)
        Me.KryptonCheckBox3.TabIndex = 11
        Me.KryptonCheckBox3.Values.Text = "Run as CMD"
        '
        'KryptonCheckBox2
        '
        Me.KryptonCheckBox2.Location = New System.Drawing.Point(233, 177)
        Me.KryptonCheckBox2.Name = "KryptonCheckBox2"
        Me.KryptonCheckBox2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox2.Size = New System.Drawing.Size(202, 20)
        Me.KryptonCheckBox2.TabIndex = 10
        Me.KryptonCheckBox2.Values.Text = "Create the parameters file (.XML)"
        '
        'KryptonCheckBox1
        '
        Me.KryptonCheckBox1.Location = New System.Drawing.Point(8, 177)
        Me.KryptonCheckBox1.Name = "KryptonCheckBox1"
        Me.KryptonCheckBox1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonCheckBox1.Size = New System.Drawing.Size(219, 20)
        Me.KryptonCheckBox1.TabIndex = 10
        Me.KryptonCheckBox1.Values.Text = "Read setup from the parameters file"
        '
        'KryptonButton9
        '
        Me.KryptonButton9.Location = New System.Drawing.Point(637, 70)
        Me.KryptonButton9.Name = "KryptonButton9"
        Me.KryptonButton9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton9.Size = New System.Drawing.Size(32, 33)
        Me.KryptonButton9.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.KryptonButton9, "Edit selected file using simple editor")
        Me.KryptonButton9.Values.Image = CType(resources.GetObject("KryptonButton9.Values.Image"), System.Drawing.Image)
        Me.KryptonButton9.Values.Text = ""
        '
        'KryptonButton10
        '
        Me.KryptonButton10.Location = New System.Drawing.Point(599, 70)
        Me.KryptonButton10.Name = "KryptonButton10"
        Me.KryptonButton10.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton10.Size = New System.Drawing.Size(32, 33)
        Me.KryptonButton10.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.KryptonButton10, "Open selected file using associated application")
        Me.KryptonButton10.Values.Image = CType(resources.GetObject("KryptonButton10.Values.Image"), System.Drawing.Image)
        Me.KryptonButton10.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(8, 82)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel2.Size = New System.Drawing.Size(170, 20)
        Me.KryptonLabel2.TabIndex = 5
        Me.KryptonLabel2.Values.Text = "Parameter path\file (XML file)"
        '
        'KryptonTextBox2
        '
        Me.KryptonTextBox2.AcceptsTab = True
        Me.KryptonTextBox2.AllowDrop = True
        Me.KryptonTextBox2.Location = New System.Drawing.Point(190, 82)
        Me.KryptonTextBox2.Name = "KryptonTextBox2"
        Me.KryptonTextBox2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonTextBox2.Size = New System.Drawing.Size(357, 23)
        Me.KryptonTextBox2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.KryptonTextBox2, "Parameter path location and file name")
        '
        'KryptonButton8
        '
        Me.KryptonButton8.Location = New System.Drawing.Point(637, 8)
        Me.KryptonButton8.Name = "KryptonButton8"
        Me.KryptonButton8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton8.Size = New System.Drawing.Size(32, 33)
        Me.KryptonButton8.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.KryptonButton8, "Edit selected file using simple editor")
        Me.KryptonButton8.Values.Image = CType(resources.GetObject("KryptonButton8.Values.Image"), System.Drawing.Image)
        Me.KryptonButton8.Values.Text = ""
        '
        'KryptonButton7
        '
        Me.KryptonButton7.Location = New System.Drawing.Point(561, 8)
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonButton7.Size = New System.Drawing.Size(32, 33)
        Me.KryptonButton7.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.KryptonButton7, "Select a file")
        Me.KryptonButton7.Values.Image = CType(resources.GetObject("KryptonButton7.Values.Image"), System.Drawing.Image)
        Me.KryptonButton7.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 21)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonLabel1.Size = New System.Drawing.Size(101, 20)
        Me.KryptonLabel1.TabIndex = 1
        Me.KryptonLabel1.Values.Text = "Dataset path\file"
        '
        'KryptonTextBox1
        '
        Me.KryptonTextBox1.AcceptsTab = True
        Me.KryptonTextBox1.AllowDrop = True
        Me.KryptonTextBox1.Location = New System.Drawing.Point(110, 21)
        Me.KryptonTextBox1.Name = "KryptonTextBox1"
        Me.KryptonTextBox1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonTextBox1.Size = New System.Drawing.Size(435, 23)
        Me.KryptonTextBox1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.KryptonTextBox1, "Dataset path location and file name")
        '
        'KryptonGroup6
        '
        Me.KryptonGroup6.GroupBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup6.GroupBorderStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup6.Location = New System.Drawing.Point(4, 4)
        Me.KryptonGroup6.Name = "KryptonGroup6"
        Me.KryptonGroup6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        '
        'KryptonGroup6.Panel
        '
        Me.KryptonGroup6.Panel.Controls.Add(Me.TextBox7)
        Me.KryptonGroup6.Size = New System.Drawing.Size(678, 381)
        Me.KryptonGroup6.TabIndex = 67
        Me.KryptonGroup6.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(8, 7)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox7.Size = New System.Drawing.Size(660, 364)
        Me.TextBox7.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "script32R3.png")
        Me.ImageList1.Images.SetKeyName(1, "script32R4.png")
        '
        'frmGasFit
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(684, 481)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmGasFit"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.Text = "GasFit"
        CType(KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonGroup3.Panel.ResumeLayout(False)
        KryptonGroup3.Panel.PerformLayout()
        CType(KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonGroup3.ResumeLayout(False)
        CType(KryptonGroup4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonGroup4.Panel.ResumeLayout(False)
        KryptonGroup4.Panel.PerformLayout()
        CType(KryptonGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonGroup4.ResumeLayout(False)
        CType(KryptonGroup5.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonGroup5.Panel.ResumeLayout(False)
        KryptonGroup5.Panel.PerformLayout()
        CType(KryptonGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonGroup5.ResumeLayout(False)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.KryptonComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup6.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup6.Panel.ResumeLayout(False)
        Me.KryptonGroup6.Panel.PerformLayout()
        CType(Me.KryptonGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
