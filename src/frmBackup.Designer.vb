<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.QuellTextBox1 = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.ZielTextBox2 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BackupsetEinstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmaileinstellungFürAktuellesBackupsetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SynchronisationseinstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FiltereinstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArchiveinstellungZIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.LogDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlleEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ZurückZumStartmenuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgrammBeendenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.SyncButton = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.CheckBox_bereinigen = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerlaufsprotokollToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZurückZumStartmenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ProgrammBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogDateiÖffnenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImInfobereichMinimierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AufgabenplanungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LizenznummerEintragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.AufNeueVersionPrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.InteressanteLinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlvoTiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ACSysmon2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ToolTip_Baloon = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStripNotify = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GarvaVioÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AktuellesBackupsetÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.SynchronisationVonStartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupsetÖffnenbearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.BackupsetStartenSynchronisationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.EinstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ProgrammBeendenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgroundWorkerZipExtract = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorkerZipPack = New System.ComponentModel.BackgroundWorker
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripNotify.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Backupset - Name:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(147, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 33)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Backupsetname"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = My.Resources.Resources.verz_pfeil1
        Me.Button1.Location = New System.Drawing.Point(24, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 46)
        Me.Button1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Button1, "Quelle auswählen...")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.QuellTextBox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(15, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 93)
        Me.Panel1.TabIndex = 4
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = My.Resources.Resources.help_weiss
        Me.PictureBox5.Location = New System.Drawing.Point(184, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 5
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Hilfe...")
        Me.PictureBox5.Visible = False
        '
        'QuellTextBox1
        '
        Me.QuellTextBox1.BackColor = System.Drawing.Color.LightGray
        Me.QuellTextBox1.Enabled = False
        Me.QuellTextBox1.Location = New System.Drawing.Point(24, 63)
        Me.QuellTextBox1.Name = "QuellTextBox1"
        Me.QuellTextBox1.ReadOnly = True
        Me.QuellTextBox1.Size = New System.Drawing.Size(154, 20)
        Me.QuellTextBox1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.ZielTextBox2)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Location = New System.Drawing.Point(347, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 93)
        Me.Panel2.TabIndex = 5
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.help_weiss
        Me.PictureBox6.Location = New System.Drawing.Point(184, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Hilfe...")
        Me.PictureBox6.Visible = False
        '
        'ZielTextBox2
        '
        Me.ZielTextBox2.BackColor = System.Drawing.Color.LightGray
        Me.ZielTextBox2.Enabled = False
        Me.ZielTextBox2.Location = New System.Drawing.Point(24, 63)
        Me.ZielTextBox2.Name = "ZielTextBox2"
        Me.ZielTextBox2.ReadOnly = True
        Me.ZielTextBox2.Size = New System.Drawing.Size(152, 20)
        Me.ZielTextBox2.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Image = My.Resources.Resources.verz_pfeil2
        Me.Button2.Location = New System.Drawing.Point(24, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(152, 46)
        Me.Button2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Button2, "Ziel auswählen...")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(87, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 24)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Von:"
        Me.ToolTip1.SetToolTip(Me.Label3, "Quelle")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(422, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 24)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Nach:"
        Me.ToolTip1.SetToolTip(Me.Label4, "Ziel")
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(12, 265)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(535, 182)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 10
        Me.ToolTip_Baloon.SetToolTip(Me.ListView1, "Synchronisationsaufträge")
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Synchronisieren Quelle nach Ziel -->   Quelle nach Ziel mit bereinigung --> x   " & _
            "in beiden Richtungen <-->"
        Me.ColumnHeader1.Width = 500
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupsetEinstellungToolStripMenuItem, Me.ToolStripSeparator6, Me.LogDToolStripMenuItem, Me.ToolStripSeparator4, Me.MToolStripMenuItem, Me.AlleEinträgeLöschenToolStripMenuItem, Me.ToolStripSeparator2, Me.ZurückZumStartmenuToolStripMenuItem1, Me.ProgrammBeendenToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(314, 154)
        '
        'BackupsetEinstellungToolStripMenuItem
        '
        Me.BackupsetEinstellungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmaileinstellungFürAktuellesBackupsetToolStripMenuItem, Me.SynchronisationseinstellungToolStripMenuItem, Me.FiltereinstellungToolStripMenuItem, Me.ArchiveinstellungZIPToolStripMenuItem})
        Me.BackupsetEinstellungToolStripMenuItem.Image = My.Resources.Resources.backupset_klein_png
        Me.BackupsetEinstellungToolStripMenuItem.Name = "BackupsetEinstellungToolStripMenuItem"
        Me.BackupsetEinstellungToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.BackupsetEinstellungToolStripMenuItem.Text = "Backupset Einstellung für aktuelles Backupset"
        '
        'EmaileinstellungFürAktuellesBackupsetToolStripMenuItem
        '
        Me.EmaileinstellungFürAktuellesBackupsetToolStripMenuItem.Image = My.Resources.Resources.mail_ico
        Me.EmaileinstellungFürAktuellesBackupsetToolStripMenuItem.Name = "EmaileinstellungFürAktuellesBackupsetToolStripMenuItem"
        Me.EmaileinstellungFürAktuellesBackupsetToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.EmaileinstellungFürAktuellesBackupsetToolStripMenuItem.Text = "Emaileinstellung"
        '
        'SynchronisationseinstellungToolStripMenuItem
        '
        Me.SynchronisationseinstellungToolStripMenuItem.Image = My.Resources.Resources.sync_optionen_png
        Me.SynchronisationseinstellungToolStripMenuItem.Name = "SynchronisationseinstellungToolStripMenuItem"
        Me.SynchronisationseinstellungToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.SynchronisationseinstellungToolStripMenuItem.Text = "Synchronisationseinstellung"
        '
        'FiltereinstellungToolStripMenuItem
        '
        Me.FiltereinstellungToolStripMenuItem.Image = My.Resources.Resources.filter_ico
        Me.FiltereinstellungToolStripMenuItem.Name = "FiltereinstellungToolStripMenuItem"
        Me.FiltereinstellungToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.FiltereinstellungToolStripMenuItem.Text = "Filtereinstellung"
        '
        'ArchiveinstellungZIPToolStripMenuItem
        '
        Me.ArchiveinstellungZIPToolStripMenuItem.Image = My.Resources.Resources.solvirel_winzip_5
        Me.ArchiveinstellungZIPToolStripMenuItem.Name = "ArchiveinstellungZIPToolStripMenuItem"
        Me.ArchiveinstellungZIPToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ArchiveinstellungZIPToolStripMenuItem.Text = "Archiveinstellung (ZIP)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(310, 6)
        '
        'LogDToolStripMenuItem
        '
        Me.LogDToolStripMenuItem.Enabled = False
        Me.LogDToolStripMenuItem.Image = My.Resources.Resources.report_log
        Me.LogDToolStripMenuItem.Name = "LogDToolStripMenuItem"
        Me.LogDToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.LogDToolStripMenuItem.Text = "Log-Datei öffnen / speichern..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(310, 6)
        '
        'MToolStripMenuItem
        '
        Me.MToolStripMenuItem.Image = My.Resources.Resources.ERASE02
        Me.MToolStripMenuItem.Name = "MToolStripMenuItem"
        Me.MToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MToolStripMenuItem.Text = "Markierter Eintrag löschen"
        '
        'AlleEinträgeLöschenToolStripMenuItem
        '
        Me.AlleEinträgeLöschenToolStripMenuItem.Image = My.Resources.Resources.delet_klein
        Me.AlleEinträgeLöschenToolStripMenuItem.Name = "AlleEinträgeLöschenToolStripMenuItem"
        Me.AlleEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.AlleEinträgeLöschenToolStripMenuItem.Text = "Alle Einträge löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(310, 6)
        '
        'ZurückZumStartmenuToolStripMenuItem1
        '
        Me.ZurückZumStartmenuToolStripMenuItem1.Image = My.Resources.Resources.menu_startform_icon
        Me.ZurückZumStartmenuToolStripMenuItem1.Name = "ZurückZumStartmenuToolStripMenuItem1"
        Me.ZurückZumStartmenuToolStripMenuItem1.Size = New System.Drawing.Size(313, 22)
        Me.ZurückZumStartmenuToolStripMenuItem1.Text = "Zurück zum Startmenu..."
        '
        'ProgrammBeendenToolStripMenuItem1
        '
        Me.ProgrammBeendenToolStripMenuItem1.Image = My.Resources.Resources.menu_exit_icon
        Me.ProgrammBeendenToolStripMenuItem1.Name = "ProgrammBeendenToolStripMenuItem1"
        Me.ProgrammBeendenToolStripMenuItem1.Size = New System.Drawing.Size(313, 22)
        Me.ProgrammBeendenToolStripMenuItem1.Text = "Programm beenden"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "sync.ico")
        Me.ImageList1.Images.SetKeyName(1, "sync _sw.ico")
        Me.ImageList1.Images.SetKeyName(2, "sync_hinweis_2.ico")
        Me.ImageList1.Images.SetKeyName(3, "sync_hinweis_2_grau.ico")
        Me.ImageList1.Images.SetKeyName(4, "ok.ico")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(12, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(315, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Synchronisationsaufträge (Inhalt Backupset):"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(157, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(390, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Backupset - Name:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(12, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(129, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Backupset - Ablage:"
        Me.ToolTip1.SetToolTip(Me.Label7, "Speicherort für alle Backupset.")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Image = My.Resources.Resources.delet_klein
        Me.Button4.Location = New System.Drawing.Point(522, 234)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 26)
        Me.Button4.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.Button4, "Alle Einträge löschen.")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Image = My.Resources.Resources.ERASE02
        Me.Button5.Location = New System.Drawing.Point(498, 234)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 26)
        Me.Button5.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.Button5, "Markierter Eintrag löschen.")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'SyncButton
        '
        Me.SyncButton.BackColor = System.Drawing.SystemColors.Control
        Me.SyncButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SyncButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SyncButton.Image = My.Resources.Resources.solvirel_klein2
        Me.SyncButton.Location = New System.Drawing.Point(568, 389)
        Me.SyncButton.Name = "SyncButton"
        Me.SyncButton.Size = New System.Drawing.Size(53, 52)
        Me.SyncButton.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.SyncButton, "Synchronisations - Aufträge  im aktuellen Backupset starten.")
        Me.SyncButton.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Enabled = False
        Me.Button3.Image = My.Resources.Resources.report_log
        Me.Button3.Location = New System.Drawing.Point(460, 234)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 26)
        Me.Button3.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.Button3, "Log-Datei des aktuellen Backupset...")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.syncpfeil
        Me.PictureBox1.Location = New System.Drawing.Point(32, 35)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "--> Synchronisationsauftrag in einer Richtung erstellen.")
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.syncpfeilzwei_2
        Me.PictureBox2.Location = New System.Drawing.Point(32, 35)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "<--> Synchronisationsauftrag in beiden Richtungen erstellen.")
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.help_weiss
        Me.PictureBox3.Location = New System.Drawing.Point(75, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Hilfe...")
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = My.Resources.Resources.help_weiss
        Me.PictureBox4.Location = New System.Drawing.Point(75, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Hilfe...")
        Me.PictureBox4.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl1.Location = New System.Drawing.Point(232, 120)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(99, 93)
        Me.TabControl1.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.TabControl1, "Synchronisationsauftrag hinzufügen.")
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox_bereinigen)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(91, 67)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "----> x"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateGray
        Me.Label11.Location = New System.Drawing.Point(62, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 26)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "x"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_bereinigen
        '
        Me.CheckBox_bereinigen.AutoSize = True
        Me.CheckBox_bereinigen.Checked = True
        Me.CheckBox_bereinigen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_bereinigen.Location = New System.Drawing.Point(6, 18)
        Me.CheckBox_bereinigen.Name = "CheckBox_bereinigen"
        Me.CheckBox_bereinigen.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox_bereinigen.TabIndex = 3
        Me.CheckBox_bereinigen.Text = "Bereinigung"
        Me.ToolTip_Baloon.SetToolTip(Me.CheckBox_bereinigen, "Standsrd ist Bereinigung aktiviert. Verzeichnisse und Dateien die es im Quellort " & _
                "nicht mehr gibt werden im Zielort gelöscht.")
        Me.CheckBox_bereinigen.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.PictureBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(91, 67)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "<---->"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.BackgroundImage = My.Resources.Resources.info
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Location = New System.Drawing.Point(15, 85)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.TabIndex = 33
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Wichtiger Hinweis.")
        Me.PictureBox8.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Image = My.Resources.Resources.startmenu
        Me.Button8.Location = New System.Drawing.Point(568, 120)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(43, 38)
        Me.Button8.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.Button8, "Zurück zum Startmenu...")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Image = My.Resources.Resources.acsyncro_beenden_icon
        Me.Button9.Location = New System.Drawing.Point(568, 164)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(43, 38)
        Me.Button9.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.Button9, "Programm beenden.")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Image = My.Resources.Resources.acsyncro_druck_icon
        Me.Button10.Location = New System.Drawing.Point(594, 24)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(37, 37)
        Me.Button10.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.Button10, "Programm im Infobereich der Startliste minimieren...")
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = My.Resources.Resources.info16x16
        Me.PictureBox9.Location = New System.Drawing.Point(568, 367)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 35
        Me.PictureBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox9, "Hinweis Synchronisation")
        Me.PictureBox9.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = My.Resources.Resources.info16x16
        Me.PictureBox10.Location = New System.Drawing.Point(605, 367)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 36
        Me.PictureBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Hinweis Synchronisation mit Archivierung...")
        Me.PictureBox10.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Image = My.Resources.Resources.batch_icon
        Me.Button6.Location = New System.Drawing.Point(568, 265)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(43, 38)
        Me.Button6.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.Button6, "Batch-Datei von diesem Backupset erstellen.")
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Label8"
        Me.Label8.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.ExtraToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(633, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerlaufsprotokollToolStripMenuItem, Me.ZurückZumStartmenuToolStripMenuItem, Me.ToolStripSeparator1, Me.ProgrammBeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'VerlaufsprotokollToolStripMenuItem
        '
        Me.VerlaufsprotokollToolStripMenuItem.Enabled = False
        Me.VerlaufsprotokollToolStripMenuItem.Image = My.Resources.Resources.Verlaufprotokoll_png
        Me.VerlaufsprotokollToolStripMenuItem.Name = "VerlaufsprotokollToolStripMenuItem"
        Me.VerlaufsprotokollToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.VerlaufsprotokollToolStripMenuItem.Text = "Verlaufsprotokoll"
        Me.VerlaufsprotokollToolStripMenuItem.ToolTipText = "Synchronisation-Verlaufsprotokoll von allen Backupsets anzeigen."
        '
        'ZurückZumStartmenuToolStripMenuItem
        '
        Me.ZurückZumStartmenuToolStripMenuItem.Image = My.Resources.Resources.startmenu
        Me.ZurückZumStartmenuToolStripMenuItem.Name = "ZurückZumStartmenuToolStripMenuItem"
        Me.ZurückZumStartmenuToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ZurückZumStartmenuToolStripMenuItem.Text = "Zurück zum startmenu..."
        Me.ZurückZumStartmenuToolStripMenuItem.ToolTipText = "Zurück zum Startdialog."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        'ProgrammBeendenToolStripMenuItem
        '
        Me.ProgrammBeendenToolStripMenuItem.Image = My.Resources.Resources.beenden
        Me.ProgrammBeendenToolStripMenuItem.Name = "ProgrammBeendenToolStripMenuItem"
        Me.ProgrammBeendenToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ProgrammBeendenToolStripMenuItem.Text = "Programm beenden"
        Me.ProgrammBeendenToolStripMenuItem.ToolTipText = "Programm beenden."
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogDateiÖffnenSpeichernToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'LogDateiÖffnenSpeichernToolStripMenuItem
        '
        Me.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
        Me.LogDateiÖffnenSpeichernToolStripMenuItem.Image = My.Resources.Resources.report_log
        Me.LogDateiÖffnenSpeichernToolStripMenuItem.Name = "LogDateiÖffnenSpeichernToolStripMenuItem"
        Me.LogDateiÖffnenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.LogDateiÖffnenSpeichernToolStripMenuItem.Text = "Log-Datei öffnen / speichern..."
        Me.LogDateiÖffnenSpeichernToolStripMenuItem.ToolTipText = "Synchronisationsprotokoll vom aktuellen Backupset im Editor öffnen."
        '
        'ExtraToolStripMenuItem
        '
        Me.ExtraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem, Me.ImInfobereichMinimierenToolStripMenuItem, Me.AufgabenplanungToolStripMenuItem})
        Me.ExtraToolStripMenuItem.Name = "ExtraToolStripMenuItem"
        Me.ExtraToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ExtraToolStripMenuItem.Text = "Extra"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.Image = My.Resources.Resources.setting16x16
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen..."
        Me.EinstellungenToolStripMenuItem.ToolTipText = "Programmeinstellungen"
        '
        'ImInfobereichMinimierenToolStripMenuItem
        '
        Me.ImInfobereichMinimierenToolStripMenuItem.Image = My.Resources.Resources.menu_tray_icon
        Me.ImInfobereichMinimierenToolStripMenuItem.Name = "ImInfobereichMinimierenToolStripMenuItem"
        Me.ImInfobereichMinimierenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ImInfobereichMinimierenToolStripMenuItem.Text = "Im Infobereich minimieren..."
        Me.ImInfobereichMinimierenToolStripMenuItem.ToolTipText = "Dialog im Infobereich minimieren."
        Me.ImInfobereichMinimierenToolStripMenuItem.Visible = False
        '
        'AufgabenplanungToolStripMenuItem
        '
        Me.AufgabenplanungToolStripMenuItem.Image = My.Resources.Resources.acsyncro_time
        Me.AufgabenplanungToolStripMenuItem.Name = "AufgabenplanungToolStripMenuItem"
        Me.AufgabenplanungToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AufgabenplanungToolStripMenuItem.Text = "Aufgabenplanung"
        Me.AufgabenplanungToolStripMenuItem.ToolTipText = "Aufgabenplanung um Synchronisation an einem bestimmten Zeitpunkt zu starten."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem, Me.LizenznummerEintragenToolStripMenuItem, Me.ToolStripSeparator3, Me.AufNeueVersionPrüfenToolStripMenuItem, Me.ToolStripSeparator5, Me.InteressanteLinksToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = My.Resources.Resources.info16x16
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.InfoToolStripMenuItem.Text = "Info.."
        Me.InfoToolStripMenuItem.ToolTipText = "Programminformationen (Version, Herstellerinfo usw.)"
        '
        'LizenznummerEintragenToolStripMenuItem
        '
        Me.LizenznummerEintragenToolStripMenuItem.Image = My.Resources.Resources.lizenz_16_16
        Me.LizenznummerEintragenToolStripMenuItem.Name = "LizenznummerEintragenToolStripMenuItem"
        Me.LizenznummerEintragenToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.LizenznummerEintragenToolStripMenuItem.Text = "Lizenznummer eintragen..."
        Me.LizenznummerEintragenToolStripMenuItem.ToolTipText = "Programm aktivieren."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'AufNeueVersionPrüfenToolStripMenuItem
        '
        Me.AufNeueVersionPrüfenToolStripMenuItem.Image = My.Resources.Resources.update_ico
        Me.AufNeueVersionPrüfenToolStripMenuItem.Name = "AufNeueVersionPrüfenToolStripMenuItem"
        Me.AufNeueVersionPrüfenToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AufNeueVersionPrüfenToolStripMenuItem.Text = "Auf neue Version prüfen..."
        Me.AufNeueVersionPrüfenToolStripMenuItem.ToolTipText = "Auf aktuelle Version im Internet prüfen (Vergleichen mit Ihre Lokale Version)."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(211, 6)
        '
        'InteressanteLinksToolStripMenuItem
        '
        Me.InteressanteLinksToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlvoTiaToolStripMenuItem, Me.ACSysmon2ToolStripMenuItem})
        Me.InteressanteLinksToolStripMenuItem.Image = My.Resources.Resources.internet
        Me.InteressanteLinksToolStripMenuItem.Name = "InteressanteLinksToolStripMenuItem"
        Me.InteressanteLinksToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.InteressanteLinksToolStripMenuItem.Text = "Interessante Links"
        Me.InteressanteLinksToolStripMenuItem.ToolTipText = "Hersteller informationen."
        '
        'AlvoTiaToolStripMenuItem
        '
        Me.AlvoTiaToolStripMenuItem.Image = My.Resources.Resources.it
        Me.AlvoTiaToolStripMenuItem.Name = "AlvoTiaToolStripMenuItem"
        Me.AlvoTiaToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AlvoTiaToolStripMenuItem.Text = "Muster-Service"
        Me.AlvoTiaToolStripMenuItem.ToolTipText = "Hersteller im Internet."
        '
        'ACSysmon2ToolStripMenuItem
        '
        Me.ACSysmon2ToolStripMenuItem.Image = My.Resources.Resources.acsysmonico
        Me.ACSysmon2ToolStripMenuItem.Name = "ACSysmon2ToolStripMenuItem"
        Me.ACSysmon2ToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ACSysmon2ToolStripMenuItem.Text = "ACSysmon2"
        Me.ACSysmon2ToolStripMenuItem.ToolTipText = "Systemüberwachung"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(9, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(557, 15)
        Me.Label9.TabIndex = 20
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Enabled = False
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(12, 444)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(535, 23)
        Me.Label10.TabIndex = 21
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(490, 235)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(3, 24)
        Me.Panel5.TabIndex = 23
        '
        'ToolTip_Baloon
        '
        Me.ToolTip_Baloon.AutoPopDelay = 10000
        Me.ToolTip_Baloon.InitialDelay = 500
        Me.ToolTip_Baloon.IsBalloon = True
        Me.ToolTip_Baloon.ReshowDelay = 100
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = My.Resources.Resources.garvavio_klein_banner
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(534, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(99, 22)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 27
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "GarvaVio im Internet...")
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "GarvaVio"
        '
        'ContextMenuStripNotify
        '
        Me.ContextMenuStripNotify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GarvaVioÖffnenToolStripMenuItem, Me.AktuellesBackupsetÖffnenToolStripMenuItem, Me.ToolStripSeparator7, Me.SynchronisationVonStartenToolStripMenuItem, Me.BackupsetÖffnenbearbeitenToolStripMenuItem, Me.BackupsetStartenSynchronisationToolStripMenuItem, Me.ToolStripSeparator8, Me.EinstellungToolStripMenuItem, Me.ToolStripSeparator9, Me.ProgrammBeendenToolStripMenuItem2})
        Me.ContextMenuStripNotify.Name = "ContextMenuStripNotify"
        Me.ContextMenuStripNotify.Size = New System.Drawing.Size(315, 176)
        '
        'GarvaVioÖffnenToolStripMenuItem
        '
        Me.GarvaVioÖffnenToolStripMenuItem.Image = My.Resources.Resources.acsyncro_icon
        Me.GarvaVioÖffnenToolStripMenuItem.Name = "GarvaVioÖffnenToolStripMenuItem"
        Me.GarvaVioÖffnenToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.GarvaVioÖffnenToolStripMenuItem.Text = "GarvaVio öffnen (Startmenu)"
        '
        'AktuellesBackupsetÖffnenToolStripMenuItem
        '
        Me.AktuellesBackupsetÖffnenToolStripMenuItem.Image = My.Resources.Resources.backupset_klein_png
        Me.AktuellesBackupsetÖffnenToolStripMenuItem.Name = "AktuellesBackupsetÖffnenToolStripMenuItem"
        Me.AktuellesBackupsetÖffnenToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.AktuellesBackupsetÖffnenToolStripMenuItem.Text = "Aktuelles Backupset öffnen"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(311, 6)
        '
        'SynchronisationVonStartenToolStripMenuItem
        '
        Me.SynchronisationVonStartenToolStripMenuItem.Image = My.Resources.Resources.sync
        Me.SynchronisationVonStartenToolStripMenuItem.Name = "SynchronisationVonStartenToolStripMenuItem"
        Me.SynchronisationVonStartenToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SynchronisationVonStartenToolStripMenuItem.Text = "Synchronisation von () starten..."
        '
        'BackupsetÖffnenbearbeitenToolStripMenuItem
        '
        Me.BackupsetÖffnenbearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1})
        Me.BackupsetÖffnenbearbeitenToolStripMenuItem.Image = My.Resources.Resources.backupset_klein_png
        Me.BackupsetÖffnenbearbeitenToolStripMenuItem.Name = "BackupsetÖffnenbearbeitenToolStripMenuItem"
        Me.BackupsetÖffnenbearbeitenToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.BackupsetÖffnenbearbeitenToolStripMenuItem.Text = "Backupset öffnen/bearbeiten"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(355, 23)
        '
        'BackupsetStartenSynchronisationToolStripMenuItem
        '
        Me.BackupsetStartenSynchronisationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox2})
        Me.BackupsetStartenSynchronisationToolStripMenuItem.Image = My.Resources.Resources.sync_rad
        Me.BackupsetStartenSynchronisationToolStripMenuItem.Name = "BackupsetStartenSynchronisationToolStripMenuItem"
        Me.BackupsetStartenSynchronisationToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.BackupsetStartenSynchronisationToolStripMenuItem.Text = "Synchronisation von einem Backupset starten"
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(355, 23)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(311, 6)
        '
        'EinstellungToolStripMenuItem
        '
        Me.EinstellungToolStripMenuItem.Image = My.Resources.Resources.setting16x16
        Me.EinstellungToolStripMenuItem.Name = "EinstellungToolStripMenuItem"
        Me.EinstellungToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.EinstellungToolStripMenuItem.Text = "Einstellung"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(311, 6)
        '
        'ProgrammBeendenToolStripMenuItem2
        '
        Me.ProgrammBeendenToolStripMenuItem2.Image = My.Resources.Resources.beenden
        Me.ProgrammBeendenToolStripMenuItem2.Name = "ProgrammBeendenToolStripMenuItem2"
        Me.ProgrammBeendenToolStripMenuItem2.Size = New System.Drawing.Size(314, 22)
        Me.ProgrammBeendenToolStripMenuItem2.Text = "Programm beenden"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "solvirel_klein.jpg")
        Me.ImageList2.Images.SetKeyName(1, "solvirel_zip_klein2.jpg")
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackgroundImage = My.Resources.Resources.frmBackup_bild1
        Me.ClientSize = New System.Drawing.Size(633, 470)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SyncButton)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmBackup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backupset: Bearbeiten - Starten"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripNotify.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ProgrammBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammBeendenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncButton As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlleEinträgeLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZurückZumStartmenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZurückZumStartmenuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
