Partial Class frmBackup
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox_bereinigen As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip_Baloon As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

    Friend WithEvents InteressanteLinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlvoTiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACSysmon2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufNeueVersionPrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LizenznummerEintragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents BackupsetEinstellungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmaileinstellungFürAktuellesBackupsetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SynchronisationseinstellungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripNotify As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GarvaVioÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EinstellungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AktuellesBackupsetÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImInfobereichMinimierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SynchronisationVonStartenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProgrammBeendenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupsetÖffnenbearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents BackupsetStartenSynchronisationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FiltereinstellungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufgabenplanungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents ArchiveinstellungZIPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorkerZipExtract As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerZipPack As System.ComponentModel.BackgroundWorker
End Class
