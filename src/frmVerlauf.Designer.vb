<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerlauf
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerlauf))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Zeilennummer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Backupsetname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Synchronisationstyp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Synchronisation_gestartet = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Synchronisationsdauer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Verzeichnis_Kopiert_Bereinigt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Datei_Kopiert_Bereinigt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VerzeichnisFilter_Verzeichnisse_nicht_Kopiert_Bereinigt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Verzeichnis_Datei_Filter_nicht_Kopiert_Bereinigt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SynchronisationsprotokollAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerlaufsdateiLeerenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZurückToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerlaufsdateiÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerlaufsdateiLeerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Left)  _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Zeilennummer, Me.Backupsetname, Me.Synchronisationstyp, Me.Synchronisation_gestartet, Me.Synchronisationsdauer, Me.Verzeichnis_Kopiert_Bereinigt, Me.Datei_Kopiert_Bereinigt, Me.VerzeichnisFilter_Verzeichnisse_nicht_Kopiert_Bereinigt, Me.Verzeichnis_Datei_Filter_nicht_Kopiert_Bereinigt})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 68)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(636, 411)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Zeilennummer
        '
        Me.Zeilennummer.Text = "Zeilennummer"
        Me.Zeilennummer.Width = 80
        '
        'Backupsetname
        '
        Me.Backupsetname.Text = "Backupsetname"
        Me.Backupsetname.Width = 120
        '
        'Synchronisationstyp
        '
        Me.Synchronisationstyp.Text = "Synchronisationstyp"
        Me.Synchronisationstyp.Width = 240
        '
        'Synchronisation_gestartet
        '
        Me.Synchronisation_gestartet.Text = "Synchronisation gestartet"
        Me.Synchronisation_gestartet.Width = 340
        '
        'Synchronisationsdauer
        '
        Me.Synchronisationsdauer.Text = "Synchronisationsdauer"
        Me.Synchronisationsdauer.Width = 200
        '
        'Verzeichnis_Kopiert_Bereinigt
        '
        Me.Verzeichnis_Kopiert_Bereinigt.Text = "Verzeichnis: Kopie / Bereinigung"
        Me.Verzeichnis_Kopiert_Bereinigt.Width = 240
        '
        'Datei_Kopiert_Bereinigt
        '
        Me.Datei_Kopiert_Bereinigt.Text = "Datei: Kopie / Bereinigung"
        Me.Datei_Kopiert_Bereinigt.Width = 220
        '
        'VerzeichnisFilter_Verzeichnisse_nicht_Kopiert_Bereinigt
        '
        Me.VerzeichnisFilter_Verzeichnisse_nicht_Kopiert_Bereinigt.Text = "Verzeichnis-Filter: Verzeichnis keine Kopie / Bereinigung"
        Me.VerzeichnisFilter_Verzeichnisse_nicht_Kopiert_Bereinigt.Width = 400
        '
        'Verzeichnis_Datei_Filter_nicht_Kopiert_Bereinigt
        '
        Me.Verzeichnis_Datei_Filter_nicht_Kopiert_Bereinigt.Text = "Verzeichnis-Datei-Filter: keine Kopie / Bereinigung"
        Me.Verzeichnis_Datei_Filter_nicht_Kopiert_Bereinigt.Width = 520
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SynchronisationsprotokollAnzeigenToolStripMenuItem, Me.ToolStripSeparator2, Me.VerlaufsdateiLeerenToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(263, 54)
        '
        'SynchronisationsprotokollAnzeigenToolStripMenuItem
        '
        Me.SynchronisationsprotokollAnzeigenToolStripMenuItem.Image = My.Resources.Resources.report_log
        Me.SynchronisationsprotokollAnzeigenToolStripMenuItem.Name = "SynchronisationsprotokollAnzeigenToolStripMenuItem"
        Me.SynchronisationsprotokollAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.SynchronisationsprotokollAnzeigenToolStripMenuItem.Text = "Synchronisationsprotokoll anzeigen"
        Me.SynchronisationsprotokollAnzeigenToolStripMenuItem.ToolTipText = "Synchronisationsprotokoll von diesem Backupset anzeigen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(259, 6)
        '
        'VerlaufsdateiLeerenToolStripMenuItem1
        '
        Me.VerlaufsdateiLeerenToolStripMenuItem1.Image = My.Resources.Resources.delet_klein
        Me.VerlaufsdateiLeerenToolStripMenuItem1.Name = "VerlaufsdateiLeerenToolStripMenuItem1"
        Me.VerlaufsdateiLeerenToolStripMenuItem1.Size = New System.Drawing.Size(262, 22)
        Me.VerlaufsdateiLeerenToolStripMenuItem1.Text = "Verlaufsdatei leeren"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(411, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Verlaufsprotokoll der Synchronisation von allen Backupset"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(636, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZurückToolStripMenuItem, Me.ToolStripSeparator1, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'ZurückToolStripMenuItem
        '
        Me.ZurückToolStripMenuItem.Image = My.Resources.Resources.zurück
        Me.ZurückToolStripMenuItem.Name = "ZurückToolStripMenuItem"
        Me.ZurückToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ZurückToolStripMenuItem.Text = "Zurück..."
        Me.ZurückToolStripMenuItem.ToolTipText = "Zurück zum vorheriger Dialog."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(117, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Image = My.Resources.Resources.beenden
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        Me.BeendenToolStripMenuItem.ToolTipText = "Programm beenden."
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerlaufsdateiÖffnenToolStripMenuItem, Me.VerlaufsdateiLeerenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'VerlaufsdateiÖffnenToolStripMenuItem
        '
        Me.VerlaufsdateiÖffnenToolStripMenuItem.Image = My.Resources.Resources.report_log
        Me.VerlaufsdateiÖffnenToolStripMenuItem.Name = "VerlaufsdateiÖffnenToolStripMenuItem"
        Me.VerlaufsdateiÖffnenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VerlaufsdateiÖffnenToolStripMenuItem.Text = "Verlaufsdatei öffnen"
        Me.VerlaufsdateiÖffnenToolStripMenuItem.ToolTipText = "Verlaufsdatei im Editor öffnen."
        '
        'VerlaufsdateiLeerenToolStripMenuItem
        '
        Me.VerlaufsdateiLeerenToolStripMenuItem.Image = My.Resources.Resources.delet_klein
        Me.VerlaufsdateiLeerenToolStripMenuItem.Name = "VerlaufsdateiLeerenToolStripMenuItem"
        Me.VerlaufsdateiLeerenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VerlaufsdateiLeerenToolStripMenuItem.Text = "Verlaufsdatei leeren"
        Me.VerlaufsdateiLeerenToolStripMenuItem.ToolTipText = "Verlaufsdatei und Liste leeren."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = My.Resources.Resources.info16x16
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.InfoToolStripMenuItem.Text = "Info..."
        Me.InfoToolStripMenuItem.ToolTipText = "Programminformationen (Version, Herstellerinfo usw.)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.help
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox1.Location = New System.Drawing.Point(604, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 454)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Verlaufsprotokoll Info.")
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.BackgroundImage = My.Resources.Resources.garvavio_klein_banner
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(537, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(99, 22)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 42
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "GarvaVio im Internet...")
        '
        'frmVerlauf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.frmBackup_bild1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(636, 478)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmVerlauf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verlaufsprotokoll"
        Me.TopMost = True
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Zeilennummer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Backupsetname As System.Windows.Forms.ColumnHeader
    Friend WithEvents Synchronisationstyp As System.Windows.Forms.ColumnHeader
    Friend WithEvents Synchronisation_gestartet As System.Windows.Forms.ColumnHeader
    Friend WithEvents Synchronisationsdauer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Verzeichnis_Kopiert_Bereinigt As System.Windows.Forms.ColumnHeader
    Friend WithEvents Datei_Kopiert_Bereinigt As System.Windows.Forms.ColumnHeader
    Friend WithEvents VerzeichnisFilter_Verzeichnisse_nicht_Kopiert_Bereinigt As System.Windows.Forms.ColumnHeader
    Friend WithEvents Verzeichnis_Datei_Filter_nicht_Kopiert_Bereinigt As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerlaufsdateiÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ZurückToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerlaufsdateiLeerenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SynchronisationsprotokollAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerlaufsdateiLeerenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
End Class
