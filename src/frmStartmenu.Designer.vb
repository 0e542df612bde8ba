<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartmenu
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartmenu))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.FileListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuesBackupsetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupsetLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerlaufsprotokollToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProgrammBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImInfobereichMinimierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AufgabenplanungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenznummerEintragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AufNeueVersionPrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.InteressanteLinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadaZoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ACSysmon2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStripNotifyStartmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GarvaVioÖffnenStartmenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupsetÖffnenBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.BackupsetStartenSynchronisationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.EinstellungToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProgrammBeendenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStripNotifyStartmenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(14, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Neues Backupset..."
        Me.ToolTip1.SetToolTip(Me.Button1, "Backupset - Datei erstellen.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(151, 71)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(126, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Backupset starten..."
        Me.ToolTip1.SetToolTip(Me.Button2, "Markierte Backupset - Datei öffnen...")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(288, 71)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(114, 23)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Backupset löschen"
        Me.ToolTip1.SetToolTip(Me.Button3, "Markierte Backupset löschen. Achtung, es werden die Dateien Backupsetdatei, Konfi" & _
            "gurationsdatei und Logdatei von markierten Backupset gelöscht.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'FileListBox1
        '
        Me.FileListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FileListBox1.FormattingEnabled = True
        Me.FileListBox1.Location = New System.Drawing.Point(14, 100)
        Me.FileListBox1.Name = "FileListBox1"
        Me.FileListBox1.Pattern = "Backupset*.set"
        Me.FileListBox1.Size = New System.Drawing.Size(388, 134)
        Me.FileListBox1.TabIndex = 7
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuesBackupsetToolStripMenuItem, Me.ToolStripSeparator1, Me.BackupsetLöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(174, 54)
        '
        'NeuesBackupsetToolStripMenuItem
        '
        Me.NeuesBackupsetToolStripMenuItem.Image = My.Resources.Resources.menu_backupsetneu_icon
        Me.NeuesBackupsetToolStripMenuItem.Name = "NeuesBackupsetToolStripMenuItem"
        Me.NeuesBackupsetToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NeuesBackupsetToolStripMenuItem.Text = "Neues Backupset..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'BackupsetLöschenToolStripMenuItem
        '
        Me.BackupsetLöschenToolStripMenuItem.Image = My.Resources.Resources.delet_klein
        Me.BackupsetLöschenToolStripMenuItem.Name = "BackupsetLöschenToolStripMenuItem"
        Me.BackupsetLöschenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.BackupsetLöschenToolStripMenuItem.Text = "Backupset löschen"
        Me.BackupsetLöschenToolStripMenuItem.ToolTipText = "Markierte Backupset löschen. Achtung, es werden die Dateien Backupsetdatei, Konfi" & _
            "gurationsdatei und Logdatei von markierten Backupset gelöscht."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Label3"
        Me.Label3.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(0, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(396, 33)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Backupset neu erstellen oder auswählen"
        Me.ToolTip1.SetToolTip(Me.Label1, "Erstellen Sie hier ein neues Backupset oder wählen Sie Ihr Backupset aus um es z" & _
                "u öffnen.")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(14, 237)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(388, 35)
        Me.Label4.TabIndex = 9
        Me.Label4.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.ExtraToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(420, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerlaufsprotokollToolStripMenuItem, Me.ToolStripSeparator7, Me.ProgrammBeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'VerlaufsprotokollToolStripMenuItem
        '
        Me.VerlaufsprotokollToolStripMenuItem.Enabled = False
        Me.VerlaufsprotokollToolStripMenuItem.Image = My.Resources.Resources.Verlaufprotokoll_png
        Me.VerlaufsprotokollToolStripMenuItem.Name = "VerlaufsprotokollToolStripMenuItem"
        Me.VerlaufsprotokollToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VerlaufsprotokollToolStripMenuItem.Text = "Verlaufsprotokoll"
        Me.VerlaufsprotokollToolStripMenuItem.ToolTipText = "Synchronisation-Verlaufsprotokoll von allen Backupsets anzeigen."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(177, 6)
        '
        'ProgrammBeendenToolStripMenuItem
        '
        Me.ProgrammBeendenToolStripMenuItem.Image = My.Resources.Resources.beenden
        Me.ProgrammBeendenToolStripMenuItem.Name = "ProgrammBeendenToolStripMenuItem"
        Me.ProgrammBeendenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ProgrammBeendenToolStripMenuItem.Text = "Programm beenden"
        Me.ProgrammBeendenToolStripMenuItem.ToolTipText = "Programm beenden."
        '
        'ExtraToolStripMenuItem
        '
        Me.ExtraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungToolStripMenuItem, Me.ImInfobereichMinimierenToolStripMenuItem, Me.AufgabenplanungToolStripMenuItem})
        Me.ExtraToolStripMenuItem.Name = "ExtraToolStripMenuItem"
        Me.ExtraToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.ExtraToolStripMenuItem.Text = "Extra"
        '
        'EinstellungToolStripMenuItem
        '
        Me.EinstellungToolStripMenuItem.Image = My.Resources.Resources.setting16x16
        Me.EinstellungToolStripMenuItem.Name = "EinstellungToolStripMenuItem"
        Me.EinstellungToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.EinstellungToolStripMenuItem.Text = "Einstellung"
        Me.EinstellungToolStripMenuItem.ToolTipText = "Programmeinstellungen"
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
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem, Me.LizenznummerEintragenToolStripMenuItem, Me.ToolStripSeparator2, Me.AufNeueVersionPrüfenToolStripMenuItem, Me.ToolStripSeparator3, Me.InteressanteLinksToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = My.Resources.Resources.info16x16
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.InfoToolStripMenuItem.Text = "Info..."
        Me.InfoToolStripMenuItem.ToolTipText = "Programm Informationen..."
        '
        'LizenznummerEintragenToolStripMenuItem
        '
        Me.LizenznummerEintragenToolStripMenuItem.Image = My.Resources.Resources.lizenz_16_16
        Me.LizenznummerEintragenToolStripMenuItem.Name = "LizenznummerEintragenToolStripMenuItem"
        Me.LizenznummerEintragenToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.LizenznummerEintragenToolStripMenuItem.Text = "Lizenznummer eintragen..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(211, 6)
        '
        'AufNeueVersionPrüfenToolStripMenuItem
        '
        Me.AufNeueVersionPrüfenToolStripMenuItem.Image = My.Resources.Resources.update_ico
        Me.AufNeueVersionPrüfenToolStripMenuItem.Name = "AufNeueVersionPrüfenToolStripMenuItem"
        Me.AufNeueVersionPrüfenToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AufNeueVersionPrüfenToolStripMenuItem.Text = "Auf neue Version prüfen..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'InteressanteLinksToolStripMenuItem
        '
        Me.InteressanteLinksToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuadaZoToolStripMenuItem, Me.ACSysmon2ToolStripMenuItem})
        Me.InteressanteLinksToolStripMenuItem.Image = My.Resources.Resources.internet
        Me.InteressanteLinksToolStripMenuItem.Name = "InteressanteLinksToolStripMenuItem"
        Me.InteressanteLinksToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.InteressanteLinksToolStripMenuItem.Text = "Interessante Links"
        '
        'QuadaZoToolStripMenuItem
        '
        Me.QuadaZoToolStripMenuItem.Image = My.Resources.Resources.it
        Me.QuadaZoToolStripMenuItem.Name = "QuadaZoToolStripMenuItem"
        Me.QuadaZoToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.QuadaZoToolStripMenuItem.Text = "QuadaZo"
        Me.QuadaZoToolStripMenuItem.ToolTipText = "QuadaZo im Internet..."
        '
        'ACSysmon2ToolStripMenuItem
        '
        Me.ACSysmon2ToolStripMenuItem.Image = My.Resources.Resources.acsysmonico
        Me.ACSysmon2ToolStripMenuItem.Name = "ACSysmon2ToolStripMenuItem"
        Me.ACSysmon2ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ACSysmon2ToolStripMenuItem.Text = "ACSysmon2"
        Me.ACSysmon2ToolStripMenuItem.ToolTipText = "ACSysmon2 im Internet..."
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.acsysmon2_banner_klein
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(10, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(109, 34)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Informationen über ACSysmon (Systemmonitoring)...")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.logo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(326, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(95, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Informationen über uns...")
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Image = My.Resources.Resources.acsyncro_druck_icon
        Me.Button10.Location = New System.Drawing.Point(381, 24)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(37, 37)
        Me.Button10.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.Button10, "Programm im Infobereich der Startliste minimieren...")
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = My.Resources.Resources.garvavio_klein_banner
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(320, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(99, 22)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 28
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "GarvaVio im Internet...")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 276)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 56)
        Me.Panel1.TabIndex = 31
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "GarvaVio"
        '
        'ContextMenuStripNotifyStartmenu
        '
        Me.ContextMenuStripNotifyStartmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GarvaVioÖffnenStartmenuToolStripMenuItem, Me.ToolStripSeparator4, Me.BackupsetÖffnenBearbeitenToolStripMenuItem, Me.BackupsetStartenSynchronisationToolStripMenuItem, Me.ToolStripSeparator5, Me.EinstellungToolStripMenuItem1, Me.ToolStripSeparator6, Me.ProgrammBeendenToolStripMenuItem1})
        Me.ContextMenuStripNotifyStartmenu.Name = "ContextMenuStripNotifyStartmenu"
        Me.ContextMenuStripNotifyStartmenu.Size = New System.Drawing.Size(315, 132)
        '
        'GarvaVioÖffnenStartmenuToolStripMenuItem
        '
        Me.GarvaVioÖffnenStartmenuToolStripMenuItem.Image = My.Resources.Resources.acsyncro_icon
        Me.GarvaVioÖffnenStartmenuToolStripMenuItem.Name = "GarvaVioÖffnenStartmenuToolStripMenuItem"
        Me.GarvaVioÖffnenStartmenuToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.GarvaVioÖffnenStartmenuToolStripMenuItem.Text = "GarvaVio öffnen (Startmenu)..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(311, 6)
        '
        'BackupsetÖffnenBearbeitenToolStripMenuItem
        '
        Me.BackupsetÖffnenBearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1})
        Me.BackupsetÖffnenBearbeitenToolStripMenuItem.Image = My.Resources.Resources.backupset_klein_png
        Me.BackupsetÖffnenBearbeitenToolStripMenuItem.Name = "BackupsetÖffnenBearbeitenToolStripMenuItem"
        Me.BackupsetÖffnenBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.BackupsetÖffnenBearbeitenToolStripMenuItem.Text = "Backupset öffnen/bearbeiten"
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(311, 6)
        '
        'EinstellungToolStripMenuItem1
        '
        Me.EinstellungToolStripMenuItem1.Image = My.Resources.Resources.setting16x16
        Me.EinstellungToolStripMenuItem1.Name = "EinstellungToolStripMenuItem1"
        Me.EinstellungToolStripMenuItem1.Size = New System.Drawing.Size(314, 22)
        Me.EinstellungToolStripMenuItem1.Text = "Einstellung"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(311, 6)
        '
        'ProgrammBeendenToolStripMenuItem1
        '
        Me.ProgrammBeendenToolStripMenuItem1.Image = My.Resources.Resources.beenden
        Me.ProgrammBeendenToolStripMenuItem1.Name = "ProgrammBeendenToolStripMenuItem1"
        Me.ProgrammBeendenToolStripMenuItem1.Size = New System.Drawing.Size(314, 22)
        Me.ProgrammBeendenToolStripMenuItem1.Text = "Programm beenden"
        '
        'frmStartmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.startmenu_bild1
        Me.ClientSize = New System.Drawing.Size(420, 332)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.FileListBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmStartmenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Startmenu (GarvaVio)"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStripNotifyStartmenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents FileListBox1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BackupsetLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuesBackupsetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ExtraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AufNeueVersionPrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InteressanteLinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadaZoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACSysmon2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LizenznummerEintragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStripNotifyStartmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GarvaVioÖffnenStartmenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EinstellungToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ImInfobereichMinimierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupsetÖffnenBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupsetStartenSynchronisationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProgrammBeendenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufgabenplanungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerlaufsprotokollToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator

End Class
