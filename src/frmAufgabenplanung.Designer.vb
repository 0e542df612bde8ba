Partial Class frmAufgabenplanung
    Inherits System.Windows.Forms.Form

    'Die Methode InitializeComponent wird vom Windows Form-Designer benötigt.
    'Das Bearbeiten mit dem Code-Editor ist nicht zulässig.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAufgabenplanung))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label_Zähler_So = New System.Windows.Forms.Label
        Me.Label_Zähler_Sa = New System.Windows.Forms.Label
        Me.Label_Zähler_Fr = New System.Windows.Forms.Label
        Me.Label_Zähler_Mo = New System.Windows.Forms.Label
        Me.Label_Zähler_Di = New System.Windows.Forms.Label
        Me.Label_Zähler_Do = New System.Windows.Forms.Label
        Me.Label_Zähler_Mi = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.LabelLastSyncSo = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBoxSo = New System.Windows.Forms.ComboBox
        Me.CheckBoxSo = New System.Windows.Forms.CheckBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.LabelLastSyncSa = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.ComboBoxSa = New System.Windows.Forms.ComboBox
        Me.CheckBoxSa = New System.Windows.Forms.CheckBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.LabelLastSyncFr = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboBoxFr = New System.Windows.Forms.ComboBox
        Me.CheckBoxFr = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.LabelLastSyncDo = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBoxDo = New System.Windows.Forms.ComboBox
        Me.CheckBoxDo = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LabelLastSyncMi = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBoxMi = New System.Windows.Forms.ComboBox
        Me.CheckBoxMi = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelLastSyncDi = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxDi = New System.Windows.Forms.ComboBox
        Me.CheckBoxDi = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelLastSyncMo = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBoxMo = New System.Windows.Forms.ComboBox
        Me.CheckBoxMo = New System.Windows.Forms.CheckBox
        Me.LabelEndDatum = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabelStartDatum = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.OKButton = New System.Windows.Forms.Button
        Me.ZurückButton = New System.Windows.Forms.Button
        Me.EndButton = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button10 = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelAutosync = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.ContextMenuStripNotify = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AufgabenplanungAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AufgabenplanungStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AufgabenplanungStopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripNotify.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label_Zähler_So)
        Me.GroupBox1.Controls.Add(Me.Label_Zähler_Sa)
        Me.GroupBox1.Controls.Add(Me.Label_Zähler_Fr)
        Me.GroupBox1.Controls.Add(Me.Label_Zähler_Mo)
        Me.GroupBox1.Controls.Add(Me.Label_Zähler_Di)
        Me.GroupBox1.Controls.Add(Me.Label_Zähler_Do)
        Me.GroupBox1.Controls.Add(Me.Label_Zähler_Mi)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.LabelEndDatum)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.LabelStartDatum)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 269)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Backupset auswählen und ein start und Ziel Datum wählen."
        '
        'Label_Zähler_So
        '
        Me.Label_Zähler_So.AutoSize = True
        Me.Label_Zähler_So.Location = New System.Drawing.Point(129, 175)
        Me.Label_Zähler_So.Name = "Label_Zähler_So"
        Me.Label_Zähler_So.Size = New System.Drawing.Size(13, 13)
        Me.Label_Zähler_So.TabIndex = 33
        Me.Label_Zähler_So.Text = "0"
        Me.Label_Zähler_So.Visible = False
        '
        'Label_Zähler_Sa
        '
        Me.Label_Zähler_Sa.AutoSize = True
        Me.Label_Zähler_Sa.Location = New System.Drawing.Point(15, 176)
        Me.Label_Zähler_Sa.Name = "Label_Zähler_Sa"
        Me.Label_Zähler_Sa.Size = New System.Drawing.Size(13, 13)
        Me.Label_Zähler_Sa.TabIndex = 32
        Me.Label_Zähler_Sa.Text = "0"
        Me.Label_Zähler_Sa.Visible = False
        '
        'Label_Zähler_Fr
        '
        Me.Label_Zähler_Fr.AutoSize = True
        Me.Label_Zähler_Fr.Location = New System.Drawing.Point(481, 93)
        Me.Label_Zähler_Fr.Name = "Label_Zähler_Fr"
        Me.Label_Zähler_Fr.Size = New System.Drawing.Size(13, 13)
        Me.Label_Zähler_Fr.TabIndex = 31
        Me.Label_Zähler_Fr.Text = "0"
        Me.Label_Zähler_Fr.Visible = False
        '
        'Label_Zähler_Mo
        '
        Me.Label_Zähler_Mo.AutoSize = True
        Me.Label_Zähler_Mo.Location = New System.Drawing.Point(15, 93)
        Me.Label_Zähler_Mo.Name = "Label_Zähler_Mo"
        Me.Label_Zähler_Mo.Size = New System.Drawing.Size(13, 13)
        Me.Label_Zähler_Mo.TabIndex = 30
        Me.Label_Zähler_Mo.Text = "0"
        Me.Label_Zähler_Mo.Visible = False
        '
        'Label_Zähler_Di
        '
        Me.Label_Zähler_Di.AutoSize = True
        Me.Label_Zähler_Di.Location = New System.Drawing.Point(130, 96)
        Me.Label_Zähler_Di.Name = "Label_Zähler_Di"
        Me.Label_Zähler_Di.Size = New System.Drawing.Size(13, 13)
        Me.Label_Zähler_Di.TabIndex = 29
        Me.Label_Zähler_Di.Text = "0"
        Me.Label_Zähler_Di.Visible = False
        '
        'Label_Zähler_Do
        '
        Me.Label_Zähler_Do.AutoSize = True
        Me.Label_Zähler_Do.Location = New System.Drawing.Point(365, 93)
        Me.Label_Zähler_Do.Name = "Label_Zähler_Do"
        Me.Label_Zähler_Do.Size = New System.Drawing.Size(13, 13)
        Me.Label_Zähler_Do.TabIndex = 28
        Me.Label_Zähler_Do.Text = "0"
        Me.Label_Zähler_Do.Visible = False
        '
        'Label_Zähler_Mi
        '
        Me.Label_Zähler_Mi.AutoSize = True
        Me.Label_Zähler_Mi.Location = New System.Drawing.Point(248, 96)
        Me.Label_Zähler_Mi.Name = "Label_Zähler_Mi"
        Me.Label_Zähler_Mi.Size = New System.Drawing.Size(13, 13)
        Me.Label_Zähler_Mi.TabIndex = 27
        Me.Label_Zähler_Mi.Text = "0"
        Me.Label_Zähler_Mi.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.calendar_date
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(554, 57)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(33, 30)
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Zieldatum auswählen, kann leer gelassen werden.")
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.cancel_2_16x16
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Location = New System.Drawing.Point(535, 57)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(19, 19)
        Me.PictureBox4.TabIndex = 26
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Ohne end Datum. (Datum löschen)")
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.LabelLastSyncSo)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.ComboBoxSo)
        Me.Panel7.Controls.Add(Me.CheckBoxSo)
        Me.Panel7.Location = New System.Drawing.Point(129, 191)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(110, 61)
        Me.Panel7.TabIndex = 25
        '
        'LabelLastSyncSo
        '
        Me.LabelLastSyncSo.BackColor = System.Drawing.Color.Transparent
        Me.LabelLastSyncSo.Location = New System.Drawing.Point(-1, 41)
        Me.LabelLastSyncSo.Name = "LabelLastSyncSo"
        Me.LabelLastSyncSo.Size = New System.Drawing.Size(109, 14)
        Me.LabelLastSyncSo.TabIndex = 24
        Me.LabelLastSyncSo.Text = "LabelLastSyncSo"
        Me.LabelLastSyncSo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(0, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 14)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Letzte Synchronisation"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBoxSo
        '
        Me.ComboBoxSo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSo.Enabled = False
        Me.ComboBoxSo.FormattingEnabled = True
        Me.ComboBoxSo.Items.AddRange(New Object() {"", "00:00", "00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:35", "00:40", "00:45", "00:50", "00:55", "01:00", "01:05", "01:10", "01:15", "01:20", "01:25", "01:30", "01:35", "01:40", "01:45", "01:50", "01:55", "02:00", "02:05", "02:10", "02:15", "02:20", "02:25", "02:30", "02:35", "02:40", "02:45", "02:50", "02:55", "03:00", "03:05", "03:10", "03:15", "03:20", "03:25", "03:30", "03:35", "03:40", "03:45", "03:50", "03:55", "04:00", "04:05", "04:10", "04:15", "04:20", "04:25", "04:30", "04:35", "04:40", "04:45", "04:50", "04:55", "05:00", "05:05", "05:10", "05:15", "05:20", "05:25", "05:30", "05:35", "05:40", "05:45", "05:50", "05:55", "06:00", "06:05", "06:10", "06:15", "06:20", "06:25", "06:30", "06:35", "06:40", "06:45", "06:50", "06:55", "07:00", "07:05", "07:10", "07:15", "07:20", "07:25", "07:30", "07:35", "07:40", "07:45", "07:50", "07:55", "08:00", "08:05", "08:10", "08:15", "08:20", "08:25", "08:30", "08:35", "08:40", "08:45", "08:50", "08:55", "09:00", "09:05", "09:10", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:50", "09:55", "10:00", "10:05", "10:10", "10:15", "10:20", "10:25", "10:30", "10:35", "10:40", "10:45", "10:50", "10:55", "11:00", "11:05", "11:10", "11:15", "11:20", "11:25", "11:30", "11:35", "11:40", "11:45", "11:50", "11:55", "12:00", "12:05", "12:10", "12:15", "12:20", "12:25", "12:30", "12:35", "12:40", "12:45", "12:50", "12:55", "13:00", "13:05", "13:10", "13:15", "13:20", "13:25", "13:30", "13:35", "13:40", "13:45", "13:50", "13:55", "14:00", "14:05", "14:10", "14:15", "14:20", "14:25", "14:30", "14:35", "14:40", "14:45", "14:50", "14:55", "15:00", "15:05", "15:10", "15:15", "15:20", "15:25", "15:30", "15:35", "15:40", "15:45", "15:50", "15:55", "16:00", "16:05", "16:10", "16:15", "16:20", "16:25", "16:30", "16:35", "16:40", "16:45", "16:50", "16:55", "17:00", "17:05", "17:10", "17:15", "17:20", "17:25", "17:30", "17:35", "17:40", "17:45", "17:50", "17:55", "18:00", "18:05", "18:10", "18:15", "18:20", "18:25", "18:30", "18:35", "18:40", "18:45", "18:50", "18:55", "19:00", "19:05", "19:10", "19:15", "19:20", "19:25", "19:30", "19:35", "19:40", "19:45", "19:50", "19:55", "20:00", "20:05", "20:10", "20:15", "20:20", "20:25", "20:30", "20:35", "20:40", "20:45", "20:50", "20:55", "21:00", "21:05", "21:10", "21:15", "21:20", "21:25", "21:30", "21:35", "21:40", "21:45", "21:50", "21:55", "22:00", "22:05", "22:10", "22:15", "22:20", "22:25", "22:30", "22:35", "22:40", "22:45", "22:50", "22:55", "23:00", "23:05", "23:10", "23:15", "23:20", "23:25", "23:30", "23:35", "23:40", "23:45", "23:50", "23:55"})
        Me.ComboBoxSo.Location = New System.Drawing.Point(41, 3)
        Me.ComboBoxSo.Name = "ComboBoxSo"
        Me.ComboBoxSo.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxSo.TabIndex = 18
        '
        'CheckBoxSo
        '
        Me.CheckBoxSo.AutoSize = True
        Me.CheckBoxSo.ForeColor = System.Drawing.Color.Red
        Me.CheckBoxSo.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxSo.Name = "CheckBoxSo"
        Me.CheckBoxSo.Size = New System.Drawing.Size(39, 17)
        Me.CheckBoxSo.TabIndex = 17
        Me.CheckBoxSo.Text = "So"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSo, "Sonntag")
        Me.CheckBoxSo.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.LabelLastSyncSa)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.ComboBoxSa)
        Me.Panel6.Controls.Add(Me.CheckBoxSa)
        Me.Panel6.Location = New System.Drawing.Point(13, 191)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(110, 61)
        Me.Panel6.TabIndex = 24
        '
        'LabelLastSyncSa
        '
        Me.LabelLastSyncSa.BackColor = System.Drawing.Color.Transparent
        Me.LabelLastSyncSa.Location = New System.Drawing.Point(-1, 41)
        Me.LabelLastSyncSa.Name = "LabelLastSyncSa"
        Me.LabelLastSyncSa.Size = New System.Drawing.Size(109, 14)
        Me.LabelLastSyncSa.TabIndex = 24
        Me.LabelLastSyncSa.Text = "LabelLastSyncSa"
        Me.LabelLastSyncSa.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(0, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 14)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Letzte Synchronisation"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBoxSa
        '
        Me.ComboBoxSa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSa.Enabled = False
        Me.ComboBoxSa.FormattingEnabled = True
        Me.ComboBoxSa.Items.AddRange(New Object() {"", "00:00", "00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:35", "00:40", "00:45", "00:50", "00:55", "01:00", "01:05", "01:10", "01:15", "01:20", "01:25", "01:30", "01:35", "01:40", "01:45", "01:50", "01:55", "02:00", "02:05", "02:10", "02:15", "02:20", "02:25", "02:30", "02:35", "02:40", "02:45", "02:50", "02:55", "03:00", "03:05", "03:10", "03:15", "03:20", "03:25", "03:30", "03:35", "03:40", "03:45", "03:50", "03:55", "04:00", "04:05", "04:10", "04:15", "04:20", "04:25", "04:30", "04:35", "04:40", "04:45", "04:50", "04:55", "05:00", "05:05", "05:10", "05:15", "05:20", "05:25", "05:30", "05:35", "05:40", "05:45", "05:50", "05:55", "06:00", "06:05", "06:10", "06:15", "06:20", "06:25", "06:30", "06:35", "06:40", "06:45", "06:50", "06:55", "07:00", "07:05", "07:10", "07:15", "07:20", "07:25", "07:30", "07:35", "07:40", "07:45", "07:50", "07:55", "08:00", "08:05", "08:10", "08:15", "08:20", "08:25", "08:30", "08:35", "08:40", "08:45", "08:50", "08:55", "09:00", "09:05", "09:10", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:50", "09:55", "10:00", "10:05", "10:10", "10:15", "10:20", "10:25", "10:30", "10:35", "10:40", "10:45", "10:50", "10:55", "11:00", "11:05", "11:10", "11:15", "11:20", "11:25", "11:30", "11:35", "11:40", "11:45", "11:50", "11:55", "12:00", "12:05", "12:10", "12:15", "12:20", "12:25", "12:30", "12:35", "12:40", "12:45", "12:50", "12:55", "13:00", "13:05", "13:10", "13:15", "13:20", "13:25", "13:30", "13:35", "13:40", "13:45", "13:50", "13:55", "14:00", "14:05", "14:10", "14:15", "14:20", "14:25", "14:30", "14:35", "14:40", "14:45", "14:50", "14:55", "15:00", "15:05", "15:10", "15:15", "15:20", "15:25", "15:30", "15:35", "15:40", "15:45", "15:50", "15:55", "16:00", "16:05", "16:10", "16:15", "16:20", "16:25", "16:30", "16:35", "16:40", "16:45", "16:50", "16:55", "17:00", "17:05", "17:10", "17:15", "17:20", "17:25", "17:30", "17:35", "17:40", "17:45", "17:50", "17:55", "18:00", "18:05", "18:10", "18:15", "18:20", "18:25", "18:30", "18:35", "18:40", "18:45", "18:50", "18:55", "19:00", "19:05", "19:10", "19:15", "19:20", "19:25", "19:30", "19:35", "19:40", "19:45", "19:50", "19:55", "20:00", "20:05", "20:10", "20:15", "20:20", "20:25", "20:30", "20:35", "20:40", "20:45", "20:50", "20:55", "21:00", "21:05", "21:10", "21:15", "21:20", "21:25", "21:30", "21:35", "21:40", "21:45", "21:50", "21:55", "22:00", "22:05", "22:10", "22:15", "22:20", "22:25", "22:30", "22:35", "22:40", "22:45", "22:50", "22:55", "23:00", "23:05", "23:10", "23:15", "23:20", "23:25", "23:30", "23:35", "23:40", "23:45", "23:50", "23:55"})
        Me.ComboBoxSa.Location = New System.Drawing.Point(41, 3)
        Me.ComboBoxSa.Name = "ComboBoxSa"
        Me.ComboBoxSa.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxSa.TabIndex = 18
        '
        'CheckBoxSa
        '
        Me.CheckBoxSa.AutoSize = True
        Me.CheckBoxSa.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxSa.Name = "CheckBoxSa"
        Me.CheckBoxSa.Size = New System.Drawing.Size(39, 17)
        Me.CheckBoxSa.TabIndex = 17
        Me.CheckBoxSa.Text = "Sa"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSa, "Samstag")
        Me.CheckBoxSa.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.LabelLastSyncFr)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.ComboBoxFr)
        Me.Panel5.Controls.Add(Me.CheckBoxFr)
        Me.Panel5.Location = New System.Drawing.Point(477, 112)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(110, 61)
        Me.Panel5.TabIndex = 23
        '
        'LabelLastSyncFr
        '
        Me.LabelLastSyncFr.BackColor = System.Drawing.Color.Transparent
        Me.LabelLastSyncFr.Location = New System.Drawing.Point(0, 41)
        Me.LabelLastSyncFr.Name = "LabelLastSyncFr"
        Me.LabelLastSyncFr.Size = New System.Drawing.Size(109, 14)
        Me.LabelLastSyncFr.TabIndex = 24
        Me.LabelLastSyncFr.Text = "LabelLastSyncFr"
        Me.LabelLastSyncFr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(0, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 14)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Letzte Synchronisation"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBoxFr
        '
        Me.ComboBoxFr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFr.Enabled = False
        Me.ComboBoxFr.FormattingEnabled = True
        Me.ComboBoxFr.Items.AddRange(New Object() {"", "00:00", "00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:35", "00:40", "00:45", "00:50", "00:55", "01:00", "01:05", "01:10", "01:15", "01:20", "01:25", "01:30", "01:35", "01:40", "01:45", "01:50", "01:55", "02:00", "02:05", "02:10", "02:15", "02:20", "02:25", "02:30", "02:35", "02:40", "02:45", "02:50", "02:55", "03:00", "03:05", "03:10", "03:15", "03:20", "03:25", "03:30", "03:35", "03:40", "03:45", "03:50", "03:55", "04:00", "04:05", "04:10", "04:15", "04:20", "04:25", "04:30", "04:35", "04:40", "04:45", "04:50", "04:55", "05:00", "05:05", "05:10", "05:15", "05:20", "05:25", "05:30", "05:35", "05:40", "05:45", "05:50", "05:55", "06:00", "06:05", "06:10", "06:15", "06:20", "06:25", "06:30", "06:35", "06:40", "06:45", "06:50", "06:55", "07:00", "07:05", "07:10", "07:15", "07:20", "07:25", "07:30", "07:35", "07:40", "07:45", "07:50", "07:55", "08:00", "08:05", "08:10", "08:15", "08:20", "08:25", "08:30", "08:35", "08:40", "08:45", "08:50", "08:55", "09:00", "09:05", "09:10", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:50", "09:55", "10:00", "10:05", "10:10", "10:15", "10:20", "10:25", "10:30", "10:35", "10:40", "10:45", "10:50", "10:55", "11:00", "11:05", "11:10", "11:15", "11:20", "11:25", "11:30", "11:35", "11:40", "11:45", "11:50", "11:55", "12:00", "12:05", "12:10", "12:15", "12:20", "12:25", "12:30", "12:35", "12:40", "12:45", "12:50", "12:55", "13:00", "13:05", "13:10", "13:15", "13:20", "13:25", "13:30", "13:35", "13:40", "13:45", "13:50", "13:55", "14:00", "14:05", "14:10", "14:15", "14:20", "14:25", "14:30", "14:35", "14:40", "14:45", "14:50", "14:55", "15:00", "15:05", "15:10", "15:15", "15:20", "15:25", "15:30", "15:35", "15:40", "15:45", "15:50", "15:55", "16:00", "16:05", "16:10", "16:15", "16:20", "16:25", "16:30", "16:35", "16:40", "16:45", "16:50", "16:55", "17:00", "17:05", "17:10", "17:15", "17:20", "17:25", "17:30", "17:35", "17:40", "17:45", "17:50", "17:55", "18:00", "18:05", "18:10", "18:15", "18:20", "18:25", "18:30", "18:35", "18:40", "18:45", "18:50", "18:55", "19:00", "19:05", "19:10", "19:15", "19:20", "19:25", "19:30", "19:35", "19:40", "19:45", "19:50", "19:55", "20:00", "20:05", "20:10", "20:15", "20:20", "20:25", "20:30", "20:35", "20:40", "20:45", "20:50", "20:55", "21:00", "21:05", "21:10", "21:15", "21:20", "21:25", "21:30", "21:35", "21:40", "21:45", "21:50", "21:55", "22:00", "22:05", "22:10", "22:15", "22:20", "22:25", "22:30", "22:35", "22:40", "22:45", "22:50", "22:55", "23:00", "23:05", "23:10", "23:15", "23:20", "23:25", "23:30", "23:35", "23:40", "23:45", "23:50", "23:55"})
        Me.ComboBoxFr.Location = New System.Drawing.Point(41, 3)
        Me.ComboBoxFr.Name = "ComboBoxFr"
        Me.ComboBoxFr.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxFr.TabIndex = 18
        '
        'CheckBoxFr
        '
        Me.CheckBoxFr.AutoSize = True
        Me.CheckBoxFr.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxFr.Name = "CheckBoxFr"
        Me.CheckBoxFr.Size = New System.Drawing.Size(35, 17)
        Me.CheckBoxFr.TabIndex = 17
        Me.CheckBoxFr.Text = "Fr"
        Me.ToolTip1.SetToolTip(Me.CheckBoxFr, "Freitag")
        Me.CheckBoxFr.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.LabelLastSyncDo)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.ComboBoxDo)
        Me.Panel4.Controls.Add(Me.CheckBoxDo)
        Me.Panel4.Location = New System.Drawing.Point(361, 112)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(110, 61)
        Me.Panel4.TabIndex = 22
        '
        'LabelLastSyncDo
        '
        Me.LabelLastSyncDo.BackColor = System.Drawing.Color.Transparent
        Me.LabelLastSyncDo.Location = New System.Drawing.Point(0, 41)
        Me.LabelLastSyncDo.Name = "LabelLastSyncDo"
        Me.LabelLastSyncDo.Size = New System.Drawing.Size(109, 14)
        Me.LabelLastSyncDo.TabIndex = 24
        Me.LabelLastSyncDo.Text = "LabelLastSyncDo"
        Me.LabelLastSyncDo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 14)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Letzte Synchronisation"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBoxDo
        '
        Me.ComboBoxDo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDo.Enabled = False
        Me.ComboBoxDo.FormattingEnabled = True
        Me.ComboBoxDo.Items.AddRange(New Object() {"", "00:00", "00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:35", "00:40", "00:45", "00:50", "00:55", "01:00", "01:05", "01:10", "01:15", "01:20", "01:25", "01:30", "01:35", "01:40", "01:45", "01:50", "01:55", "02:00", "02:05", "02:10", "02:15", "02:20", "02:25", "02:30", "02:35", "02:40", "02:45", "02:50", "02:55", "03:00", "03:05", "03:10", "03:15", "03:20", "03:25", "03:30", "03:35", "03:40", "03:45", "03:50", "03:55", "04:00", "04:05", "04:10", "04:15", "04:20", "04:25", "04:30", "04:35", "04:40", "04:45", "04:50", "04:55", "05:00", "05:05", "05:10", "05:15", "05:20", "05:25", "05:30", "05:35", "05:40", "05:45", "05:50", "05:55", "06:00", "06:05", "06:10", "06:15", "06:20", "06:25", "06:30", "06:35", "06:40", "06:45", "06:50", "06:55", "07:00", "07:05", "07:10", "07:15", "07:20", "07:25", "07:30", "07:35", "07:40", "07:45", "07:50", "07:55", "08:00", "08:05", "08:10", "08:15", "08:20", "08:25", "08:30", "08:35", "08:40", "08:45", "08:50", "08:55", "09:00", "09:05", "09:10", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:50", "09:55", "10:00", "10:05", "10:10", "10:15", "10:20", "10:25", "10:30", "10:35", "10:40", "10:45", "10:50", "10:55", "11:00", "11:05", "11:10", "11:15", "11:20", "11:25", "11:30", "11:35", "11:40", "11:45", "11:50", "11:55", "12:00", "12:05", "12:10", "12:15", "12:20", "12:25", "12:30", "12:35", "12:40", "12:45", "12:50", "12:55", "13:00", "13:05", "13:10", "13:15", "13:20", "13:25", "13:30", "13:35", "13:40", "13:45", "13:50", "13:55", "14:00", "14:05", "14:10", "14:15", "14:20", "14:25", "14:30", "14:35", "14:40", "14:45", "14:50", "14:55", "15:00", "15:05", "15:10", "15:15", "15:20", "15:25", "15:30", "15:35", "15:40", "15:45", "15:50", "15:55", "16:00", "16:05", "16:10", "16:15", "16:20", "16:25", "16:30", "16:35", "16:40", "16:45", "16:50", "16:55", "17:00", "17:05", "17:10", "17:15", "17:20", "17:25", "17:30", "17:35", "17:40", "17:45", "17:50", "17:55", "18:00", "18:05", "18:10", "18:15", "18:20", "18:25", "18:30", "18:35", "18:40", "18:45", "18:50", "18:55", "19:00", "19:05", "19:10", "19:15", "19:20", "19:25", "19:30", "19:35", "19:40", "19:45", "19:50", "19:55", "20:00", "20:05", "20:10", "20:15", "20:20", "20:25", "20:30", "20:35", "20:40", "20:45", "20:50", "20:55", "21:00", "21:05", "21:10", "21:15", "21:20", "21:25", "21:30", "21:35", "21:40", "21:45", "21:50", "21:55", "22:00", "22:05", "22:10", "22:15", "22:20", "22:25", "22:30", "22:35", "22:40", "22:45", "22:50", "22:55", "23:00", "23:05", "23:10", "23:15", "23:20", "23:25", "23:30", "23:35", "23:40", "23:45", "23:50", "23:55"})
        Me.ComboBoxDo.Location = New System.Drawing.Point(41, 3)
        Me.ComboBoxDo.Name = "ComboBoxDo"
        Me.ComboBoxDo.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxDo.TabIndex = 18
        '
        'CheckBoxDo
        '
        Me.CheckBoxDo.AutoSize = True
        Me.CheckBoxDo.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxDo.Name = "CheckBoxDo"
        Me.CheckBoxDo.Size = New System.Drawing.Size(40, 17)
        Me.CheckBoxDo.TabIndex = 17
        Me.CheckBoxDo.Text = "Do"
        Me.ToolTip1.SetToolTip(Me.CheckBoxDo, "Donnerstag")
        Me.CheckBoxDo.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.LabelLastSyncMi)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.ComboBoxMi)
        Me.Panel3.Controls.Add(Me.CheckBoxMi)
        Me.Panel3.Location = New System.Drawing.Point(245, 112)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(110, 61)
        Me.Panel3.TabIndex = 21
        '
        'LabelLastSyncMi
        '
        Me.LabelLastSyncMi.BackColor = System.Drawing.Color.Transparent
        Me.LabelLastSyncMi.Location = New System.Drawing.Point(0, 41)
        Me.LabelLastSyncMi.Name = "LabelLastSyncMi"
        Me.LabelLastSyncMi.Size = New System.Drawing.Size(109, 14)
        Me.LabelLastSyncMi.TabIndex = 24
        Me.LabelLastSyncMi.Text = "LabelLastSyncMi"
        Me.LabelLastSyncMi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 14)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Letzte Synchronisation"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBoxMi
        '
        Me.ComboBoxMi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMi.Enabled = False
        Me.ComboBoxMi.FormattingEnabled = True
        Me.ComboBoxMi.Items.AddRange(New Object() {"", "00:00", "00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:35", "00:40", "00:45", "00:50", "00:55", "01:00", "01:05", "01:10", "01:15", "01:20", "01:25", "01:30", "01:35", "01:40", "01:45", "01:50", "01:55", "02:00", "02:05", "02:10", "02:15", "02:20", "02:25", "02:30", "02:35", "02:40", "02:45", "02:50", "02:55", "03:00", "03:05", "03:10", "03:15", "03:20", "03:25", "03:30", "03:35", "03:40", "03:45", "03:50", "03:55", "04:00", "04:05", "04:10", "04:15", "04:20", "04:25", "04:30", "04:35", "04:40", "04:45", "04:50", "04:55", "05:00", "05:05", "05:10", "05:15", "05:20", "05:25", "05:30", "05:35", "05:40", "05:45", "05:50", "05:55", "06:00", "06:05", "06:10", "06:15", "06:20", "06:25", "06:30", "06:35", "06:40", "06:45", "06:50", "06:55", "07:00", "07:05", "07:10", "07:15", "07:20", "07:25", "07:30", "07:35", "07:40", "07:45", "07:50", "07:55", "08:00", "08:05", "08:10", "08:15", "08:20", "08:25", "08:30", "08:35", "08:40", "08:45", "08:50", "08:55", "09:00", "09:05", "09:10", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:50", "09:55", "10:00", "10:05", "10:10", "10:15", "10:20", "10:25", "10:30", "10:35", "10:40", "10:45", "10:50", "10:55", "11:00", "11:05", "11:10", "11:15", "11:20", "11:25", "11:30", "11:35", "11:40", "11:45", "11:50", "11:55", "12:00", "12:05", "12:10", "12:15", "12:20", "12:25", "12:30", "12:35", "12:40", "12:45", "12:50", "12:55", "13:00", "13:05", "13:10", "13:15", "13:20", "13:25", "13:30", "13:35", "13:40", "13:45", "13:50", "13:55", "14:00", "14:05", "14:10", "14:15", "14:20", "14:25", "14:30", "14:35", "14:40", "14:45", "14:50", "14:55", "15:00", "15:05", "15:10", "15:15", "15:20", "15:25", "15:30", "15:35", "15:40", "15:45", "15:50", "15:55", "16:00", "16:05", "16:10", "16:15", "16:20", "16:25", "16:30", "16:35", "16:40", "16:45", "16:50", "16:55", "17:00", "17:05", "17:10", "17:15", "17:20", "17:25", "17:30", "17:35", "17:40", "17:45", "17:50", "17:55", "18:00", "18:05", "18:10", "18:15", "18:20", "18:25", "18:30", "18:35", "18:40", "18:45", "18:50", "18:55", "19:00", "19:05", "19:10", "19:15", "19:20", "19:25", "19:30", "19:35", "19:40", "19:45", "19:50", "19:55", "20:00", "20:05", "20:10", "20:15", "20:20", "20:25", "20:30", "20:35", "20:40", "20:45", "20:50", "20:55", "21:00", "21:05", "21:10", "21:15", "21:20", "21:25", "21:30", "21:35", "21:40", "21:45", "21:50", "21:55", "22:00", "22:05", "22:10", "22:15", "22:20", "22:25", "22:30", "22:35", "22:40", "22:45", "22:50", "22:55", "23:00", "23:05", "23:10", "23:15", "23:20", "23:25", "23:30", "23:35", "23:40", "23:45", "23:50", "23:55"})
        Me.ComboBoxMi.Location = New System.Drawing.Point(41, 3)
        Me.ComboBoxMi.Name = "ComboBoxMi"
        Me.ComboBoxMi.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxMi.TabIndex = 18
        '
        'CheckBoxMi
        '
        Me.CheckBoxMi.AutoSize = True
        Me.CheckBoxMi.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxMi.Name = "CheckBoxMi"
        Me.CheckBoxMi.Size = New System.Drawing.Size(37, 17)
        Me.CheckBoxMi.TabIndex = 17
        Me.CheckBoxMi.Text = "Mi"
        Me.ToolTip1.SetToolTip(Me.CheckBoxMi, "Mittwoch")
        Me.CheckBoxMi.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabelLastSyncDi)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.ComboBoxDi)
        Me.Panel2.Controls.Add(Me.CheckBoxDi)
        Me.Panel2.Location = New System.Drawing.Point(129, 112)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(110, 61)
        Me.Panel2.TabIndex = 20
        '
        'LabelLastSyncDi
        '
        Me.LabelLastSyncDi.BackColor = System.Drawing.Color.Transparent
        Me.LabelLastSyncDi.Location = New System.Drawing.Point(0, 41)
        Me.LabelLastSyncDi.Name = "LabelLastSyncDi"
        Me.LabelLastSyncDi.Size = New System.Drawing.Size(109, 14)
        Me.LabelLastSyncDi.TabIndex = 22
        Me.LabelLastSyncDi.Text = "LabelLastSyncDi"
        Me.LabelLastSyncDi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 14)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Letzte Synchronisation"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBoxDi
        '
        Me.ComboBoxDi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDi.Enabled = False
        Me.ComboBoxDi.FormattingEnabled = True
        Me.ComboBoxDi.Items.AddRange(New Object() {"", "00:00", "00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:35", "00:40", "00:45", "00:50", "00:55", "01:00", "01:05", "01:10", "01:15", "01:20", "01:25", "01:30", "01:35", "01:40", "01:45", "01:50", "01:55", "02:00", "02:05", "02:10", "02:15", "02:20", "02:25", "02:30", "02:35", "02:40", "02:45", "02:50", "02:55", "03:00", "03:05", "03:10", "03:15", "03:20", "03:25", "03:30", "03:35", "03:40", "03:45", "03:50", "03:55", "04:00", "04:05", "04:10", "04:15", "04:20", "04:25", "04:30", "04:35", "04:40", "04:45", "04:50", "04:55", "05:00", "05:05", "05:10", "05:15", "05:20", "05:25", "05:30", "05:35", "05:40", "05:45", "05:50", "05:55", "06:00", "06:05", "06:10", "06:15", "06:20", "06:25", "06:30", "06:35", "06:40", "06:45", "06:50", "06:55", "07:00", "07:05", "07:10", "07:15", "07:20", "07:25", "07:30", "07:35", "07:40", "07:45", "07:50", "07:55", "08:00", "08:05", "08:10", "08:15", "08:20", "08:25", "08:30", "08:35", "08:40", "08:45", "08:50", "08:55", "09:00", "09:05", "09:10", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:50", "09:55", "10:00", "10:05", "10:10", "10:15", "10:20", "10:25", "10:30", "10:35", "10:40", "10:45", "10:50", "10:55", "11:00", "11:05", "11:10", "11:15", "11:20", "11:25", "11:30", "11:35", "11:40", "11:45", "11:50", "11:55", "12:00", "12:05", "12:10", "12:15", "12:20", "12:25", "12:30", "12:35", "12:40", "12:45", "12:50", "12:55", "13:00", "13:05", "13:10", "13:15", "13:20", "13:25", "13:30", "13:35", "13:40", "13:45", "13:50", "13:55", "14:00", "14:05", "14:10", "14:15", "14:20", "14:25", "14:30", "14:35", "14:40", "14:45", "14:50", "14:55", "15:00", "15:05", "15:10", "15:15", "15:20", "15:25", "15:30", "15:35", "15:40", "15:45", "15:50", "15:55", "16:00", "16:05", "16:10", "16:15", "16:20", "16:25", "16:30", "16:35", "16:40", "16:45", "16:50", "16:55", "17:00", "17:05", "17:10", "17:15", "17:20", "17:25", "17:30", "17:35", "17:40", "17:45", "17:50", "17:55", "18:00", "18:05", "18:10", "18:15", "18:20", "18:25", "18:30", "18:35", "18:40", "18:45", "18:50", "18:55", "19:00", "19:05", "19:10", "19:15", "19:20", "19:25", "19:30", "19:35", "19:40", "19:45", "19:50", "19:55", "20:00", "20:05", "20:10", "20:15", "20:20", "20:25", "20:30", "20:35", "20:40", "20:45", "20:50", "20:55", "21:00", "21:05", "21:10", "21:15", "21:20", "21:25", "21:30", "21:35", "21:40", "21:45", "21:50", "21:55", "22:00", "22:05", "22:10", "22:15", "22:20", "22:25", "22:30", "22:35", "22:40", "22:45", "22:50", "22:55", "23:00", "23:05", "23:10", "23:15", "23:20", "23:25", "23:30", "23:35", "23:40", "23:45", "23:50", "23:55"})
        Me.ComboBoxDi.Location = New System.Drawing.Point(41, 3)
        Me.ComboBoxDi.Name = "ComboBoxDi"
        Me.ComboBoxDi.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxDi.TabIndex = 18
        '
        'CheckBoxDi
        '
        Me.CheckBoxDi.AutoSize = True
        Me.CheckBoxDi.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxDi.Name = "CheckBoxDi"
        Me.CheckBoxDi.Size = New System.Drawing.Size(36, 17)
        Me.CheckBoxDi.TabIndex = 17
        Me.CheckBoxDi.Text = "Di"
        Me.ToolTip1.SetToolTip(Me.CheckBoxDi, "Dienstag")
        Me.CheckBoxDi.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelLastSyncMo)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.ComboBoxMo)
        Me.Panel1.Controls.Add(Me.CheckBoxMo)
        Me.Panel1.Location = New System.Drawing.Point(13, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(110, 61)
        Me.Panel1.TabIndex = 19
        '
        'LabelLastSyncMo
        '
        Me.LabelLastSyncMo.BackColor = System.Drawing.Color.Transparent
        Me.LabelLastSyncMo.Location = New System.Drawing.Point(0, 41)
        Me.LabelLastSyncMo.Name = "LabelLastSyncMo"
        Me.LabelLastSyncMo.Size = New System.Drawing.Size(109, 14)
        Me.LabelLastSyncMo.TabIndex = 20
        Me.LabelLastSyncMo.Text = "LabelLastSyncMo"
        Me.LabelLastSyncMo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 14)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Letzte Synchronisation"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBoxMo
        '
        Me.ComboBoxMo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMo.Enabled = False
        Me.ComboBoxMo.FormattingEnabled = True
        Me.ComboBoxMo.Items.AddRange(New Object() {"", "00:00", "00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:35", "00:40", "00:45", "00:50", "00:55", "01:00", "01:05", "01:10", "01:15", "01:20", "01:25", "01:30", "01:35", "01:40", "01:45", "01:50", "01:55", "02:00", "02:05", "02:10", "02:15", "02:20", "02:25", "02:30", "02:35", "02:40", "02:45", "02:50", "02:55", "03:00", "03:05", "03:10", "03:15", "03:20", "03:25", "03:30", "03:35", "03:40", "03:45", "03:50", "03:55", "04:00", "04:05", "04:10", "04:15", "04:20", "04:25", "04:30", "04:35", "04:40", "04:45", "04:50", "04:55", "05:00", "05:05", "05:10", "05:15", "05:20", "05:25", "05:30", "05:35", "05:40", "05:45", "05:50", "05:55", "06:00", "06:05", "06:10", "06:15", "06:20", "06:25", "06:30", "06:35", "06:40", "06:45", "06:50", "06:55", "07:00", "07:05", "07:10", "07:15", "07:20", "07:25", "07:30", "07:35", "07:40", "07:45", "07:50", "07:55", "08:00", "08:05", "08:10", "08:15", "08:20", "08:25", "08:30", "08:35", "08:40", "08:45", "08:50", "08:55", "09:00", "09:05", "09:10", "09:15", "09:20", "09:25", "09:30", "09:35", "09:40", "09:45", "09:50", "09:55", "10:00", "10:05", "10:10", "10:15", "10:20", "10:25", "10:30", "10:35", "10:40", "10:45", "10:50", "10:55", "11:00", "11:05", "11:10", "11:15", "11:20", "11:25", "11:30", "11:35", "11:40", "11:45", "11:50", "11:55", "12:00", "12:05", "12:10", "12:15", "12:20", "12:25", "12:30", "12:35", "12:40", "12:45", "12:50", "12:55", "13:00", "13:05", "13:10", "13:15", "13:20", "13:25", "13:30", "13:35", "13:40", "13:45", "13:50", "13:55", "14:00", "14:05", "14:10", "14:15", "14:20", "14:25", "14:30", "14:35", "14:40", "14:45", "14:50", "14:55", "15:00", "15:05", "15:10", "15:15", "15:20", "15:25", "15:30", "15:35", "15:40", "15:45", "15:50", "15:55", "16:00", "16:05", "16:10", "16:15", "16:20", "16:25", "16:30", "16:35", "16:40", "16:45", "16:50", "16:55", "17:00", "17:05", "17:10", "17:15", "17:20", "17:25", "17:30", "17:35", "17:40", "17:45", "17:50", "17:55", "18:00", "18:05", "18:10", "18:15", "18:20", "18:25", "18:30", "18:35", "18:40", "18:45", "18:50", "18:55", "19:00", "19:05", "19:10", "19:15", "19:20", "19:25", "19:30", "19:35", "19:40", "19:45", "19:50", "19:55", "20:00", "20:05", "20:10", "20:15", "20:20", "20:25", "20:30", "20:35", "20:40", "20:45", "20:50", "20:55", "21:00", "21:05", "21:10", "21:15", "21:20", "21:25", "21:30", "21:35", "21:40", "21:45", "21:50", "21:55", "22:00", "22:05", "22:10", "22:15", "22:20", "22:25", "22:30", "22:35", "22:40", "22:45", "22:50", "22:55", "23:00", "23:05", "23:10", "23:15", "23:20", "23:25", "23:30", "23:35", "23:40", "23:45", "23:50", "23:55"})
        Me.ComboBoxMo.Location = New System.Drawing.Point(41, 3)
        Me.ComboBoxMo.Name = "ComboBoxMo"
        Me.ComboBoxMo.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxMo.TabIndex = 18
        '
        'CheckBoxMo
        '
        Me.CheckBoxMo.AutoSize = True
        Me.CheckBoxMo.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxMo.Name = "CheckBoxMo"
        Me.CheckBoxMo.Size = New System.Drawing.Size(41, 17)
        Me.CheckBoxMo.TabIndex = 17
        Me.CheckBoxMo.Text = "Mo"
        Me.ToolTip1.SetToolTip(Me.CheckBoxMo, "Montag")
        Me.CheckBoxMo.UseVisualStyleBackColor = True
        '
        'LabelEndDatum
        '
        Me.LabelEndDatum.BackColor = System.Drawing.Color.White
        Me.LabelEndDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEndDatum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEndDatum.Location = New System.Drawing.Point(420, 57)
        Me.LabelEndDatum.Name = "LabelEndDatum"
        Me.LabelEndDatum.Size = New System.Drawing.Size(113, 16)
        Me.LabelEndDatum.TabIndex = 13
        Me.LabelEndDatum.Text = "Ohne End-Datum"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(327, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "End Datum:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.calendar_date
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(190, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(33, 30)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Startdatum auswählen.")
        '
        'LabelStartDatum
        '
        Me.LabelStartDatum.BackColor = System.Drawing.Color.White
        Me.LabelStartDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStartDatum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelStartDatum.Location = New System.Drawing.Point(108, 57)
        Me.LabelStartDatum.Name = "LabelStartDatum"
        Me.LabelStartDatum.Size = New System.Drawing.Size(76, 16)
        Me.LabelStartDatum.TabIndex = 10
        Me.LabelStartDatum.Text = "01.01.2010"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Start Datum:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Backupset:"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(105, 19)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(482, 24)
        Me.ComboBox1.TabIndex = 7
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.help
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(317, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(19, 19)
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(309, 28)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Synchronisationsplaner aktivieren"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.BackColor = System.Drawing.Color.White
        Me.OKButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.OKButton.Image = My.Resources.Resources.ERASE02
        Me.OKButton.Location = New System.Drawing.Point(489, 328)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(41, 32)
        Me.OKButton.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.OKButton, "Formular zurücksetzen.")
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'ZurückButton
        '
        Me.ZurückButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZurückButton.BackColor = System.Drawing.Color.White
        Me.ZurückButton.BackgroundImage = My.Resources.Resources.zurück
        Me.ZurückButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ZurückButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ZurückButton.Location = New System.Drawing.Point(569, 328)
        Me.ZurückButton.Name = "ZurückButton"
        Me.ZurückButton.Size = New System.Drawing.Size(41, 32)
        Me.ZurückButton.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.ZurückButton, "Zurück zum vorherigem Dialog.")
        Me.ZurückButton.UseVisualStyleBackColor = False
        '
        'EndButton
        '
        Me.EndButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EndButton.BackColor = System.Drawing.Color.White
        Me.EndButton.Image = My.Resources.Resources.beenden
        Me.EndButton.Location = New System.Drawing.Point(442, 328)
        Me.EndButton.Name = "EndButton"
        Me.EndButton.Size = New System.Drawing.Size(41, 32)
        Me.EndButton.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.EndButton, "Programm beenden.")
        Me.EndButton.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Label3"
        Me.Label3.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Image = My.Resources.Resources.acsyncro_druck_icon
        Me.Button10.Location = New System.Drawing.Point(583, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(37, 37)
        Me.Button10.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.Button10, "Programm im Infobereich der Startliste minimieren...")
        Me.Button10.UseVisualStyleBackColor = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "Synchronisationsplanung wird ausgeführt..."
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(130, 339)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'LabelAutosync
        '
        Me.LabelAutosync.AutoSize = True
        Me.LabelAutosync.Location = New System.Drawing.Point(207, 322)
        Me.LabelAutosync.Name = "LabelAutosync"
        Me.LabelAutosync.Size = New System.Drawing.Size(13, 13)
        Me.LabelAutosync.TabIndex = 36
        Me.LabelAutosync.Text = "0"
        Me.LabelAutosync.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "acsyncro_time.ico")
        Me.ImageList1.Images.SetKeyName(1, "acsyncro_time_rot.ico")
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(245, 336)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 37
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'ContextMenuStripNotify
        '
        Me.ContextMenuStripNotify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufgabenplanungAnzeigenToolStripMenuItem, Me.ToolStripSeparator1, Me.AufgabenplanungStartToolStripMenuItem, Me.AufgabenplanungStopToolStripMenuItem})
        Me.ContextMenuStripNotify.Name = "ContextMenuStripNotify"
        Me.ContextMenuStripNotify.Size = New System.Drawing.Size(221, 76)
        '
        'AufgabenplanungAnzeigenToolStripMenuItem
        '
        Me.AufgabenplanungAnzeigenToolStripMenuItem.Name = "AufgabenplanungAnzeigenToolStripMenuItem"
        Me.AufgabenplanungAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AufgabenplanungAnzeigenToolStripMenuItem.Text = "Aufgabenplanung anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(217, 6)
        '
        'AufgabenplanungStartToolStripMenuItem
        '
        Me.AufgabenplanungStartToolStripMenuItem.Name = "AufgabenplanungStartToolStripMenuItem"
        Me.AufgabenplanungStartToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AufgabenplanungStartToolStripMenuItem.Text = "Aufgabenplanung start..."
        '
        'AufgabenplanungStopToolStripMenuItem
        '
        Me.AufgabenplanungStopToolStripMenuItem.Name = "AufgabenplanungStopToolStripMenuItem"
        Me.AufgabenplanungStopToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AufgabenplanungStopToolStripMenuItem.Text = "Aufgabenplanung stop..."
        '
        'frmAufgabenplanung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.frmBackup_bild1
        Me.ClientSize = New System.Drawing.Size(623, 372)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.LabelAutosync)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.ZurückButton)
        Me.Controls.Add(Me.EndButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAufgabenplanung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aufgabenplanung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripNotify.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
