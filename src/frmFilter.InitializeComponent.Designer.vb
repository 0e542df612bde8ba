Partial Class frmFilter
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFilter))
        Me.LabelBackupsetname = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CheckBoxPTN = New System.Windows.Forms.CheckBox
        Me.CheckBoxTIF = New System.Windows.Forms.CheckBox
        Me.CheckBoxGIF = New System.Windows.Forms.CheckBox
        Me.CheckBoxpreferences_dat = New System.Windows.Forms.CheckBox
        Me.CheckBoxFolder_cfg = New System.Windows.Forms.CheckBox
        Me.CheckBoxChanger_cfg = New System.Windows.Forms.CheckBox
        Me.CheckBoxoutlook_ost = New System.Windows.Forms.CheckBox
        Me.CheckBoxINI = New System.Windows.Forms.CheckBox
        Me.CheckBoxPNG = New System.Windows.Forms.CheckBox
        Me.CheckBoxPPT = New System.Windows.Forms.CheckBox
        Me.CheckBoxJS = New System.Windows.Forms.CheckBox
        Me.CheckBoxBMP = New System.Windows.Forms.CheckBox
        Me.CheckBoxXLSX = New System.Windows.Forms.CheckBox
        Me.CheckBoxXLS = New System.Windows.Forms.CheckBox
        Me.CheckBoxDOCX = New System.Windows.Forms.CheckBox
        Me.CheckBoxDOC = New System.Windows.Forms.CheckBox
        Me.CheckBox_IconCache_db = New System.Windows.Forms.CheckBox
        Me.CheckBox_Desktop_ini = New System.Windows.Forms.CheckBox
        Me.CheckBoxJPG = New System.Windows.Forms.CheckBox
        Me.CheckBoxMIX = New System.Windows.Forms.CheckBox
        Me.CheckBoxIX = New System.Windows.Forms.CheckBox
        Me.CheckBoxLOG = New System.Windows.Forms.CheckBox
        Me.CheckBoxTMP = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBoxTXT = New System.Windows.Forms.CheckBox
        Me.CheckBox_maxdesk_ini = New System.Windows.Forms.CheckBox
        Me.CheckBox_Thumbs_db = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBoxDateierweiterung = New System.Windows.Forms.ComboBox
        Me.CheckBoxFilter = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.windows.forms.PictureBox
        Me.ListBox2 = New System.windows.forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBoxDateiname = New System.Windows.Forms.ComboBox
        Me.OKButton = New System.windows.forms.Button
        Me.ZurückButton = New System.Windows.Forms.Button
        Me.EndButton = New System.windows.forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.windows.forms.Panel
        Me.GroupBox5 = New System.windows.forms.GroupBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.CheckBoxFilterBereinigung = New System.windows.forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button7 = New System.windows.forms.Button
        Me.LabelVerz_ausschliessen = New System.windows.forms.Label
        Me.Label9 = New System.windows.forms.Label
        Me.PictureBox10 = New System.windows.forms.PictureBox
        Me.Button3 = New System.windows.forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.PictureBox11 = New System.windows.forms.PictureBox
        Me.ListBox3 = New System.windows.forms.ListBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelBackupsetname
        '
        Me.LabelBackupsetname.BackColor = System.Drawing.Color.Transparent
        Me.LabelBackupsetname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBackupsetname.ForeColor = System.Drawing.Color.White
        Me.LabelBackupsetname.Location = New System.Drawing.Point(9, 20)
        Me.LabelBackupsetname.Name = "LabelBackupsetname"
        Me.LabelBackupsetname.Size = New System.Drawing.Size(614, 15)
        Me.LabelBackupsetname.TabIndex = 19
        Me.LabelBackupsetname.Text = "Backupsetname"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(309, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Filtereinstellung für das aktuelle Backupset:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPTN)
        Me.GroupBox1.Controls.Add(Me.CheckBoxTIF)
        Me.GroupBox1.Controls.Add(Me.CheckBoxGIF)
        Me.GroupBox1.Controls.Add(Me.CheckBoxpreferences_dat)
        Me.GroupBox1.Controls.Add(Me.CheckBoxFolder_cfg)
        Me.GroupBox1.Controls.Add(Me.CheckBoxChanger_cfg)
        Me.GroupBox1.Controls.Add(Me.CheckBoxoutlook_ost)
        Me.GroupBox1.Controls.Add(Me.CheckBoxINI)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPNG)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPPT)
        Me.GroupBox1.Controls.Add(Me.CheckBoxJS)
        Me.GroupBox1.Controls.Add(Me.CheckBoxBMP)
        Me.GroupBox1.Controls.Add(Me.CheckBoxXLSX)
        Me.GroupBox1.Controls.Add(Me.CheckBoxXLS)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDOCX)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDOC)
        Me.GroupBox1.Controls.Add(Me.CheckBox_IconCache_db)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Desktop_ini)
        Me.GroupBox1.Controls.Add(Me.CheckBoxJPG)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMIX)
        Me.GroupBox1.Controls.Add(Me.CheckBoxIX)
        Me.GroupBox1.Controls.Add(Me.CheckBoxLOG)
        Me.GroupBox1.Controls.Add(Me.CheckBoxTMP)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxTXT)
        Me.GroupBox1.Controls.Add(Me.CheckBox_maxdesk_ini)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Thumbs_db)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 168)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(611, 255)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vordefinierte Synchronisationsfilter: Nach Dateien oder Dateierweiterung filtern."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(95, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "(Software: PaperPort)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(82, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(217, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "(Windows Symbolansicht im Explorer)"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(535, 74)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(29, 3)
        Me.Panel5.TabIndex = 33
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(562, 60)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(3, 16)
        Me.Panel4.TabIndex = 32
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(326, 170)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(8, 3)
        Me.Panel3.TabIndex = 31
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.help
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Location = New System.Drawing.Point(324, 120)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 27
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Hilfe - Windowsdateien")
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(331, 126)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(3, 47)
        Me.Panel2.TabIndex = 30
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.help
        Me.PictureBox2.Location = New System.Drawing.Point(556, 44)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 29
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Hilfe - Cfg-Datei")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.help
        Me.PictureBox1.Location = New System.Drawing.Point(58, 166)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Hilfe - Log-Datei")
        Me.PictureBox1.Visible = False
        '
        'CheckBoxPTN
        '
        Me.CheckBoxPTN.AutoSize = True
        Me.CheckBoxPTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxPTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxPTN.Location = New System.Drawing.Point(156, 163)
        Me.CheckBoxPTN.Name = "CheckBoxPTN"
        Me.CheckBoxPTN.Size = New System.Drawing.Size(177, 17)
        Me.CheckBoxPTN.TabIndex = 26
        Me.CheckBoxPTN.Text = ".PTN(Software: PaperPort)"
        Me.CheckBoxPTN.UseVisualStyleBackColor = True
        '
        'CheckBoxTIF
        '
        Me.CheckBoxTIF.AutoSize = True
        Me.CheckBoxTIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxTIF.Location = New System.Drawing.Point(349, 232)
        Me.CheckBoxTIF.Name = "CheckBoxTIF"
        Me.CheckBoxTIF.Size = New System.Drawing.Size(140, 17)
        Me.CheckBoxTIF.TabIndex = 25
        Me.CheckBoxTIF.Text = ".TIF (Fax-Bild Datei)"
        Me.CheckBoxTIF.UseVisualStyleBackColor = True
        '
        'CheckBoxGIF
        '
        Me.CheckBoxGIF.AutoSize = True
        Me.CheckBoxGIF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxGIF.Location = New System.Drawing.Point(7, 232)
        Me.CheckBoxGIF.Name = "CheckBoxGIF"
        Me.CheckBoxGIF.Size = New System.Drawing.Size(111, 17)
        Me.CheckBoxGIF.TabIndex = 24
        Me.CheckBoxGIF.Text = ".GIF (Bilddatei)"
        Me.CheckBoxGIF.UseVisualStyleBackColor = True
        '
        'CheckBoxpreferences_dat
        '
        Me.CheckBoxpreferences_dat.AutoSize = True
        Me.CheckBoxpreferences_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxpreferences_dat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxpreferences_dat.Location = New System.Drawing.Point(305, 89)
        Me.CheckBoxpreferences_dat.Name = "CheckBoxpreferences_dat"
        Me.CheckBoxpreferences_dat.Size = New System.Drawing.Size(210, 17)
        Me.CheckBoxpreferences_dat.TabIndex = 23
        Me.CheckBoxpreferences_dat.Text = "preferences.dat (Programmdatei)"
        Me.CheckBoxpreferences_dat.UseVisualStyleBackColor = True
        '
        'CheckBoxFolder_cfg
        '
        Me.CheckBoxFolder_cfg.AutoSize = True
        Me.CheckBoxFolder_cfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxFolder_cfg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxFolder_cfg.Location = New System.Drawing.Point(305, 66)
        Me.CheckBoxFolder_cfg.Name = "CheckBoxFolder_cfg"
        Me.CheckBoxFolder_cfg.Size = New System.Drawing.Size(237, 17)
        Me.CheckBoxFolder_cfg.TabIndex = 22
        Me.CheckBoxFolder_cfg.Text = "Folder.cfg (Windows Backup Konfig.)"
        Me.CheckBoxFolder_cfg.UseVisualStyleBackColor = True
        '
        'CheckBoxChanger_cfg
        '
        Me.CheckBoxChanger_cfg.AutoSize = True
        Me.CheckBoxChanger_cfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxChanger_cfg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxChanger_cfg.Location = New System.Drawing.Point(305, 43)
        Me.CheckBoxChanger_cfg.Name = "CheckBoxChanger_cfg"
        Me.CheckBoxChanger_cfg.Size = New System.Drawing.Size(249, 17)
        Me.CheckBoxChanger_cfg.TabIndex = 21
        Me.CheckBoxChanger_cfg.Text = "Changer.cfg (Windows Backup Konfig.)"
        Me.CheckBoxChanger_cfg.UseVisualStyleBackColor = True
        '
        'CheckBoxoutlook_ost
        '
        Me.CheckBoxoutlook_ost.AutoSize = True
        Me.CheckBoxoutlook_ost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxoutlook_ost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxoutlook_ost.Location = New System.Drawing.Point(305, 20)
        Me.CheckBoxoutlook_ost.Name = "CheckBoxoutlook_ost"
        Me.CheckBoxoutlook_ost.Size = New System.Drawing.Size(236, 17)
        Me.CheckBoxoutlook_ost.TabIndex = 20
        Me.CheckBoxoutlook_ost.Text = "outlook.ost (MSOutlook offline Datei)"
        Me.CheckBoxoutlook_ost.UseVisualStyleBackColor = True
        '
        'CheckBoxINI
        '
        Me.CheckBoxINI.AutoSize = True
        Me.CheckBoxINI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxINI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxINI.Location = New System.Drawing.Point(7, 209)
        Me.CheckBoxINI.Name = "CheckBoxINI"
        Me.CheckBoxINI.Size = New System.Drawing.Size(133, 17)
        Me.CheckBoxINI.TabIndex = 19
        Me.CheckBoxINI.Text = ".INI (Konfig. Datei)"
        Me.CheckBoxINI.UseVisualStyleBackColor = True
        '
        'CheckBoxPNG
        '
        Me.CheckBoxPNG.AutoSize = True
        Me.CheckBoxPNG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxPNG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxPNG.Location = New System.Drawing.Point(156, 230)
        Me.CheckBoxPNG.Name = "CheckBoxPNG"
        Me.CheckBoxPNG.Size = New System.Drawing.Size(117, 17)
        Me.CheckBoxPNG.TabIndex = 18
        Me.CheckBoxPNG.Text = ".PNG (Bilddatei)"
        Me.CheckBoxPNG.UseVisualStyleBackColor = True
        '
        'CheckBoxPPT
        '
        Me.CheckBoxPPT.AutoSize = True
        Me.CheckBoxPPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxPPT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxPPT.Location = New System.Drawing.Point(349, 209)
        Me.CheckBoxPPT.Name = "CheckBoxPPT"
        Me.CheckBoxPPT.Size = New System.Drawing.Size(234, 17)
        Me.CheckBoxPPT.TabIndex = 17
        Me.CheckBoxPPT.Text = ".PPT(Software: MSPowerPoint 2003)"
        Me.CheckBoxPPT.UseVisualStyleBackColor = True
        '
        'CheckBoxJS
        '
        Me.CheckBoxJS.AutoSize = True
        Me.CheckBoxJS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxJS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxJS.Location = New System.Drawing.Point(7, 188)
        Me.CheckBoxJS.Name = "CheckBoxJS"
        Me.CheckBoxJS.Size = New System.Drawing.Size(117, 17)
        Me.CheckBoxJS.TabIndex = 16
        Me.CheckBoxJS.Text = ".JS (Java Datei)"
        Me.CheckBoxJS.UseVisualStyleBackColor = True
        '
        'CheckBoxBMP
        '
        Me.CheckBoxBMP.AutoSize = True
        Me.CheckBoxBMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxBMP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxBMP.Location = New System.Drawing.Point(156, 207)
        Me.CheckBoxBMP.Name = "CheckBoxBMP"
        Me.CheckBoxBMP.Size = New System.Drawing.Size(117, 17)
        Me.CheckBoxBMP.TabIndex = 15
        Me.CheckBoxBMP.Text = ".BMP (Bilddatei)"
        Me.CheckBoxBMP.UseVisualStyleBackColor = True
        '
        'CheckBoxXLSX
        '
        Me.CheckBoxXLSX.AutoSize = True
        Me.CheckBoxXLSX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxXLSX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxXLSX.Location = New System.Drawing.Point(349, 186)
        Me.CheckBoxXLSX.Name = "CheckBoxXLSX"
        Me.CheckBoxXLSX.Size = New System.Drawing.Size(212, 17)
        Me.CheckBoxXLSX.TabIndex = 14
        Me.CheckBoxXLSX.Text = ".XLSX (Software: MSExcel 2007)"
        Me.CheckBoxXLSX.UseVisualStyleBackColor = True
        '
        'CheckBoxXLS
        '
        Me.CheckBoxXLS.AutoSize = True
        Me.CheckBoxXLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxXLS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxXLS.Location = New System.Drawing.Point(349, 163)
        Me.CheckBoxXLS.Name = "CheckBoxXLS"
        Me.CheckBoxXLS.Size = New System.Drawing.Size(172, 17)
        Me.CheckBoxXLS.TabIndex = 13
        Me.CheckBoxXLS.Text = ".XLS (Software: MSExcel)"
        Me.CheckBoxXLS.UseVisualStyleBackColor = True
        '
        'CheckBoxDOCX
        '
        Me.CheckBoxDOCX.AutoSize = True
        Me.CheckBoxDOCX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDOCX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxDOCX.Location = New System.Drawing.Point(349, 140)
        Me.CheckBoxDOCX.Name = "CheckBoxDOCX"
        Me.CheckBoxDOCX.Size = New System.Drawing.Size(214, 17)
        Me.CheckBoxDOCX.TabIndex = 12
        Me.CheckBoxDOCX.Text = ".DOCX (Software: MSWord 2007)"
        Me.CheckBoxDOCX.UseVisualStyleBackColor = True
        '
        'CheckBoxDOC
        '
        Me.CheckBoxDOC.AutoSize = True
        Me.CheckBoxDOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDOC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxDOC.Location = New System.Drawing.Point(349, 119)
        Me.CheckBoxDOC.Name = "CheckBoxDOC"
        Me.CheckBoxDOC.Size = New System.Drawing.Size(174, 17)
        Me.CheckBoxDOC.TabIndex = 11
        Me.CheckBoxDOC.Text = ".DOC (Software: MSWord)"
        Me.CheckBoxDOC.UseVisualStyleBackColor = True
        '
        'CheckBox_IconCache_db
        '
        Me.CheckBox_IconCache_db.AutoSize = True
        Me.CheckBox_IconCache_db.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_IconCache_db.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_IconCache_db.Location = New System.Drawing.Point(7, 89)
        Me.CheckBox_IconCache_db.Name = "CheckBox_IconCache_db"
        Me.CheckBox_IconCache_db.Size = New System.Drawing.Size(202, 17)
        Me.CheckBox_IconCache_db.TabIndex = 10
        Me.CheckBox_IconCache_db.Text = "IconCache.db (Windows Datei)"
        Me.CheckBox_IconCache_db.UseVisualStyleBackColor = True
        '
        'CheckBox_Desktop_ini
        '
        Me.CheckBox_Desktop_ini.AutoSize = True
        Me.CheckBox_Desktop_ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Desktop_ini.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Desktop_ini.Location = New System.Drawing.Point(7, 66)
        Me.CheckBox_Desktop_ini.Name = "CheckBox_Desktop_ini"
        Me.CheckBox_Desktop_ini.Size = New System.Drawing.Size(288, 17)
        Me.CheckBox_Desktop_ini.TabIndex = 9
        Me.CheckBox_Desktop_ini.Text = "Desktop.ini (Windows Ansicht Explorerfenster)"
        Me.CheckBox_Desktop_ini.UseVisualStyleBackColor = True
        '
        'CheckBoxJPG
        '
        Me.CheckBoxJPG.AutoSize = True
        Me.CheckBoxJPG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxJPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxJPG.Location = New System.Drawing.Point(156, 186)
        Me.CheckBoxJPG.Name = "CheckBoxJPG"
        Me.CheckBoxJPG.Size = New System.Drawing.Size(114, 17)
        Me.CheckBoxJPG.TabIndex = 8
        Me.CheckBoxJPG.Text = ".JPG (Bilddatei)"
        Me.CheckBoxJPG.UseVisualStyleBackColor = True
        '
        'CheckBoxMIX
        '
        Me.CheckBoxMIX.AutoSize = True
        Me.CheckBoxMIX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMIX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxMIX.Location = New System.Drawing.Point(156, 140)
        Me.CheckBoxMIX.Name = "CheckBoxMIX"
        Me.CheckBoxMIX.Size = New System.Drawing.Size(178, 17)
        Me.CheckBoxMIX.TabIndex = 7
        Me.CheckBoxMIX.Text = ".MIX (Software: PaperPort)"
        Me.CheckBoxMIX.UseVisualStyleBackColor = True
        '
        'CheckBoxIX
        '
        Me.CheckBoxIX.AutoSize = True
        Me.CheckBoxIX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxIX.Location = New System.Drawing.Point(156, 119)
        Me.CheckBoxIX.Name = "CheckBoxIX"
        Me.CheckBoxIX.Size = New System.Drawing.Size(168, 17)
        Me.CheckBoxIX.TabIndex = 6
        Me.CheckBoxIX.Text = ".IX (Software: PaperPort)"
        Me.CheckBoxIX.UseVisualStyleBackColor = True
        '
        'CheckBoxLOG
        '
        Me.CheckBoxLOG.AutoSize = True
        Me.CheckBoxLOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLOG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxLOG.Location = New System.Drawing.Point(7, 165)
        Me.CheckBoxLOG.Name = "CheckBoxLOG"
        Me.CheckBoxLOG.Size = New System.Drawing.Size(55, 17)
        Me.CheckBoxLOG.TabIndex = 5
        Me.CheckBoxLOG.Text = ".LOG"
        Me.CheckBoxLOG.UseVisualStyleBackColor = True
        '
        'CheckBoxTMP
        '
        Me.CheckBoxTMP.AutoSize = True
        Me.CheckBoxTMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTMP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxTMP.Location = New System.Drawing.Point(7, 142)
        Me.CheckBoxTMP.Name = "CheckBoxTMP"
        Me.CheckBoxTMP.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxTMP.TabIndex = 4
        Me.CheckBoxTMP.Text = ".TMP"
        Me.CheckBoxTMP.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(7, 110)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(594, 3)
        Me.Panel1.TabIndex = 3
        '
        'CheckBoxTXT
        '
        Me.CheckBoxTXT.AutoSize = True
        Me.CheckBoxTXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxTXT.Location = New System.Drawing.Point(7, 119)
        Me.CheckBoxTXT.Name = "CheckBoxTXT"
        Me.CheckBoxTXT.Size = New System.Drawing.Size(54, 17)
        Me.CheckBoxTXT.TabIndex = 2
        Me.CheckBoxTXT.Text = ".TXT"
        Me.CheckBoxTXT.UseVisualStyleBackColor = True
        '
        'CheckBox_maxdesk_ini
        '
        Me.CheckBox_maxdesk_ini.AutoSize = True
        Me.CheckBox_maxdesk_ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_maxdesk_ini.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_maxdesk_ini.Location = New System.Drawing.Point(7, 43)
        Me.CheckBox_maxdesk_ini.Name = "CheckBox_maxdesk_ini"
        Me.CheckBox_maxdesk_ini.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox_maxdesk_ini.TabIndex = 1
        Me.CheckBox_maxdesk_ini.Text = "maxdesk.ini"
        Me.CheckBox_maxdesk_ini.UseVisualStyleBackColor = True
        '
        'CheckBox_Thumbs_db
        '
        Me.CheckBox_Thumbs_db.AutoSize = True
        Me.CheckBox_Thumbs_db.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Thumbs_db.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Thumbs_db.Location = New System.Drawing.Point(7, 20)
        Me.CheckBox_Thumbs_db.Name = "CheckBox_Thumbs_db"
        Me.CheckBox_Thumbs_db.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox_Thumbs_db.TabIndex = 0
        Me.CheckBox_Thumbs_db.Text = "Thumbs.db"
        Me.CheckBox_Thumbs_db.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.PictureBox6)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ComboBoxDateierweiterung)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(12, 429)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(196, 157)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dateierweiterung-Filter"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkGray
        Me.Label7.Location = New System.Drawing.Point(10, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.help
        Me.PictureBox6.Location = New System.Drawing.Point(174, 39)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 29
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Wählen Sie links eine Dateierweiterung aus, dann auf Hilfe...")
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Image = My.Resources.Resources.ERASE02
        Me.Button5.Location = New System.Drawing.Point(141, 76)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 26)
        Me.Button5.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.Button5, "Markierter Eintrag löschen")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Image = My.Resources.Resources.delet_klein
        Me.Button4.Location = New System.Drawing.Point(165, 76)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 26)
        Me.Button4.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.Button4, "Alle Einträge in der Liste löschen")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.pfeil_down_3
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(73, 66)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Dateierweiterung zur Liste ""Von der Synchronisation ausgeschlossene Dateierweiter" & _
                "ung"" hinzufügen.")
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(7, 102)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(183, 43)
        Me.ListBox1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ListBox1, "Dateierweiterung-Filter")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(0, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(196, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Eierweiterung auswählen oder eingeben"
        '
        'ComboBoxDateierweiterung
        '
        Me.ComboBoxDateierweiterung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateierweiterung.FormattingEnabled = True
        Me.ComboBoxDateierweiterung.Items.AddRange(New Object() {".INF", ".EXE", ".PDF", ".PST", ".DAT", ".DLL", ".OCX", ".SYS", ".RTF", ".ZIP", ".GZ", ".RAR", ".ISO", ".JPEG", ".JPE", ".TIF", ".TIFF"})
        Me.ComboBoxDateierweiterung.Location = New System.Drawing.Point(7, 39)
        Me.ComboBoxDateierweiterung.Name = "ComboBoxDateierweiterung"
        Me.ComboBoxDateierweiterung.Size = New System.Drawing.Size(161, 21)
        Me.ComboBoxDateierweiterung.TabIndex = 0
        '
        'CheckBoxFilter
        '
        Me.CheckBoxFilter.AutoSize = True
        Me.CheckBoxFilter.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxFilter.Location = New System.Drawing.Point(6, 4)
        Me.CheckBoxFilter.Name = "CheckBoxFilter"
        Me.CheckBoxFilter.Size = New System.Drawing.Size(257, 17)
        Me.CheckBoxFilter.TabIndex = 22
        Me.CheckBoxFilter.Text = "Filtereinstellung für die Synchronisation aktivieren"
        Me.ToolTip1.SetToolTip(Me.CheckBoxFilter, "Filter für die Synchronisation aktivieren")
        Me.CheckBoxFilter.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(9, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(614, 53)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.PictureBox7)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.PictureBox4)
        Me.GroupBox3.Controls.Add(Me.ListBox2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ComboBoxDateiname)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(220, 429)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(196, 157)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Datei-Filter"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(10, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = My.Resources.Resources.help
        Me.PictureBox7.Location = New System.Drawing.Point(174, 39)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 29
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Wählen Sie links eine Datei aus, dann auf Hilfe...")
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = My.Resources.Resources.ERASE02
        Me.Button1.Location = New System.Drawing.Point(141, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 26)
        Me.Button1.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.Button1, "Markierter Eintrag löschen")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Image = My.Resources.Resources.delet_klein
        Me.Button2.Location = New System.Drawing.Point(165, 76)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 26)
        Me.Button2.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.Button2, "Alle Einträge in der Liste löschen")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.pfeil_down_3
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Location = New System.Drawing.Point(73, 66)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Dateiname zur Liste ""Von der Synchronisation Ausgeschlossene Dateien"" hinzufügen.")
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(7, 102)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(183, 43)
        Me.ListBox2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ListBox2, "Datei-Filter")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(0, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Datei auswählen oder eingeben."
        '
        'ComboBoxDateiname
        '
        Me.ComboBoxDateiname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateiname.FormattingEnabled = True
        Me.ComboBoxDateiname.Items.AddRange(New Object() {"NTUSER.DAT", "Uninst.exe", "Setup.exe", "Config.sys", "Hiberfil.sys"})
        Me.ComboBoxDateiname.Location = New System.Drawing.Point(7, 39)
        Me.ComboBoxDateiname.Name = "ComboBoxDateiname"
        Me.ComboBoxDateiname.Size = New System.Drawing.Size(161, 21)
        Me.ComboBoxDateiname.TabIndex = 0
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.BackColor = System.Drawing.Color.White
        Me.OKButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.OKButton.Image = My.Resources.Resources.save_png_klein
        Me.OKButton.Location = New System.Drawing.Point(535, 592)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(41, 32)
        Me.OKButton.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.OKButton, "Alle Filtereinstellungen speichern")
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'ZurückButton
        '
        Me.ZurückButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZurückButton.BackColor = System.Drawing.Color.White
        Me.ZurückButton.BackgroundImage = My.Resources.Resources.zurück
        Me.ZurückButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ZurückButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ZurückButton.Location = New System.Drawing.Point(582, 592)
        Me.ZurückButton.Name = "ZurückButton"
        Me.ZurückButton.Size = New System.Drawing.Size(41, 32)
        Me.ZurückButton.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.ZurückButton, "Zurück")
        Me.ZurückButton.UseVisualStyleBackColor = False
        '
        'EndButton
        '
        Me.EndButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EndButton.BackColor = System.Drawing.Color.White
        Me.EndButton.Image = My.Resources.Resources.beenden
        Me.EndButton.Location = New System.Drawing.Point(477, 592)
        Me.EndButton.Name = "EndButton"
        Me.EndButton.Size = New System.Drawing.Size(41, 32)
        Me.EndButton.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.EndButton, "Programm beenden")
        Me.EndButton.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.PictureBox8)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(12, 123)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(408, 39)
        Me.GroupBox4.TabIndex = 28
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filter auf alle Dateien, nur neue Dateien oder nur bestehende Dateien anwenden."
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = My.Resources.Resources.help
        Me.PictureBox8.Location = New System.Drawing.Point(385, 16)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 29
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Hilfe - Option-Filter anwenden")
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(238, 16)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(141, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Nur bestehende Dateien"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(106, 16)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(109, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Nur neue Dateien"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(7, 16)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Alle Dateien"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.CheckBoxFilter)
        Me.Panel6.ForeColor = System.Drawing.Color.Black
        Me.Panel6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Panel6.Location = New System.Drawing.Point(12, 91)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(611, 26)
        Me.Panel6.TabIndex = 29
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.PictureBox9)
        Me.GroupBox5.Controls.Add(Me.CheckBoxFilterBereinigung)
        Me.GroupBox5.ForeColor = System.Drawing.Color.White
        Me.GroupBox5.Location = New System.Drawing.Point(427, 123)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(196, 39)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Filter auch für Bereinigung aktivieren"
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = My.Resources.Resources.help
        Me.PictureBox9.Location = New System.Drawing.Point(174, 16)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 30
        Me.PictureBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox9, "Hilfe - Filter auch für Bereinigung aktivieren")
        '
        'CheckBoxFilterBereinigung
        '
        Me.CheckBoxFilterBereinigung.AutoSize = True
        Me.CheckBoxFilterBereinigung.Location = New System.Drawing.Point(7, 16)
        Me.CheckBoxFilterBereinigung.Name = "CheckBoxFilterBereinigung"
        Me.CheckBoxFilterBereinigung.Size = New System.Drawing.Size(174, 17)
        Me.CheckBoxFilterBereinigung.TabIndex = 0
        Me.CheckBoxFilterBereinigung.Text = "Filter für Bereinigung aktivieren."
        Me.CheckBoxFilterBereinigung.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.Button7)
        Me.GroupBox6.Controls.Add(Me.LabelVerz_ausschliessen)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.PictureBox10)
        Me.GroupBox6.Controls.Add(Me.Button3)
        Me.GroupBox6.Controls.Add(Me.Button6)
        Me.GroupBox6.Controls.Add(Me.PictureBox11)
        Me.GroupBox6.Controls.Add(Me.ListBox3)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.ForeColor = System.Drawing.Color.White
        Me.GroupBox6.Location = New System.Drawing.Point(427, 429)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(196, 157)
        Me.GroupBox6.TabIndex = 31
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Verzeichnis-Filter"
        '
        'Button7
        '
        Me.Button7.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button7.Location = New System.Drawing.Point(7, 39)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(161, 21)
        Me.Button7.TabIndex = 32
        Me.Button7.Text = "Verzeichnis wählen..."
        Me.ToolTip1.SetToolTip(Me.Button7, "An-klicken um ein Verzeichnis auszuwählen...")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'LabelVerz_ausschliessen
        '
        Me.LabelVerz_ausschliessen.BackColor = System.Drawing.Color.White
        Me.LabelVerz_ausschliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelVerz_ausschliessen.ForeColor = System.Drawing.Color.Black
        Me.LabelVerz_ausschliessen.Location = New System.Drawing.Point(7, 39)
        Me.LabelVerz_ausschliessen.Name = "LabelVerz_ausschliessen"
        Me.LabelVerz_ausschliessen.Size = New System.Drawing.Size(161, 21)
        Me.LabelVerz_ausschliessen.TabIndex = 31
        Me.LabelVerz_ausschliessen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelVerz_ausschliessen, "An-klicken um Eingabe zu löschen.")
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(10, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = My.Resources.Resources.help
        Me.PictureBox10.Location = New System.Drawing.Point(174, 39)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 29
        Me.PictureBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Hilfe - Verzeichnis-Filter")
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Image = My.Resources.Resources.ERASE02
        Me.Button3.Location = New System.Drawing.Point(141, 76)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 26)
        Me.Button3.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.Button3, "Markierter Eintrag löschen")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Image = My.Resources.Resources.delet_klein
        Me.Button6.Location = New System.Drawing.Point(165, 76)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(25, 26)
        Me.Button6.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.Button6, "Alle Einträge in der Liste löschen")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackgroundImage = My.Resources.Resources.pfeil_down_3
        Me.PictureBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Location = New System.Drawing.Point(73, 66)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox11.TabIndex = 3
        Me.PictureBox11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox11, "Verzeichnisname zur Liste ""Von der Synchronisation ausgeschlossene Verzeichnisse"" " & _
                "hinzufügen.")
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(7, 102)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(183, 43)
        Me.ListBox3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ListBox3, "Verzeichnis-Filter")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(0, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(189, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Verzeichnis auswählen oder eingeben."
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = My.Resources.Resources.help
        Me.PictureBox12.Location = New System.Drawing.Point(607, 72)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 32
        Me.PictureBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox12, "Hilfe - Synchronisationsauftrag deaktivieren")
        '
        'frmFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.frmBackup_bild1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(637, 636)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.ZurückButton)
        Me.Controls.Add(Me.EndButton)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelBackupsetname)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtereinstellung"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
