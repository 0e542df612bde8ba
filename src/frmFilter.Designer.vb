<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilter
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents LabelBackupsetname As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Thumbs_db As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFilter As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTXT As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_maxdesk_ini As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxJPG As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMIX As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIX As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOG As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTMP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Desktop_ini As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IconCache_db As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxXLS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDOCX As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDOC As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxXLSX As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxJS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBMP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxINI As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPNG As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPPT As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxpreferences_dat As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFolder_cfg As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxChanger_cfg As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxoutlook_ost As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTIF As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxGIF As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPTN As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDateierweiterung As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDateiname As System.Windows.Forms.ComboBox
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents ZurückButton As System.Windows.Forms.Button
    Friend WithEvents EndButton As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxFilterBereinigung As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents LabelVerz_ausschliessen As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button

    Public filter_backupset1 As String
    Public filter_backupset2 As String
    Public filter_backupset3 As String
    Public filter_backupset4 As String
    Public filter_backupset5 As String
    Public filter_backupset6 As String
    Public filter_backupset7 As String
    Public filter_backupset8 As String
    Public filter_backupset9 As String
    Public filter_backupset10 As String
    Public filter_backupset11 As String
    Public filter_backupset12 As String
    Public filter_backupset13 As String
    Public filter_backupset14 As String
    Public filter_backupset15 As String
    Public filter_backupset16 As String
    Public filter_backupset17 As String
    Public filter_backupset18 As String
    Public filter_backupset19 As String
    Public filter_backupset20 As String
    Public filter_backupset21 As String
    Public filter_backupset22 As String
    Public filter_backupset23 As String
    Public filter_backupset24 As String
    Public filter_backupset25 As String
    Public filter_backupset26 As String
    Public filter_backupset27 As String
    Public filter_backupset28 As String
    Public filter_backupset29 As String
    Public filter_backupset30 As String
    Public filter_backupset31 As String
    Public filter_backupset32 As String
    Public filter_backupset33 As String
    Public filter_backupset34 As String
    Public filter_backupset35 As String
    Public filter_backupset36 As String
    Public filter_backupset37 As String
    Public filter_backupset38 As String
    Public filter_backupset39 As String
    Public filter_backupset40 As String
    Public filter_backupset41 As String
    Public filter_backupset42 As String
    Public filter_backupset43 As String
    Public filter_backupset44 As String
    Public filter_backupset45 As String
    Public filter_backupset46 As String
    Public filter_backupset47 As String
    Public filter_backupset48 As String
    Public filter_backupset49 As String
    Public filter_backupset50 As String
    Public filter_backupset51 As String
    Public filter_backupset52 As String
    Public filter_backupset53 As String
    Public filter_backupset54 As String
    Public filter_backupset55 As String
    Public filter_backupset56 As String
    Public filter_backupset57 As String
    Public filter_backupset58 As String
    Public filter_backupset59 As String
    Public filter_backupset60 As String
    Public filter_backupset61 As String
    Public filter_backupset62 As String
    Public filter_backupset63 As String
    Public filter_backupset64 As String
    Public filter_backupset65 As String
    Public filter_backupset66 As String
    Public filter_backupset67 As String
    Public filter_backupset68 As String
    Public filter_backupset69 As String
    Public filter_backupset70 As String
    Public filter_backupset71 As String
    Public filter_backupset72 As String
    Public filter_backupset73 As String
    Public filter_backupset74 As String
    Public filter_backupset75 As String
    Public filter_backupset76 As String
    Public filter_backupset77 As String
    Public filter_backupset78 As String
    Public filter_backupset79 As String
    Public filter_backupset80 As String
    Public filter_backupset81 As String
    Public filter_backupset82 As String
    Public filter_backupset83 As String
    Public filter_backupset84 As String
    Public filter_backupset85 As String
    Public filter_backupset86 As String
    Public filter_backupset87 As String
    Public filter_backupset88 As String
    Public filter_backupset89 As String
    Public filter_backupset90 As String
    Public filter_backupset91 As String
    Public filter_backupset92 As String
    Public filter_backupset93 As String
    Public filter_backupset94 As String
    Public filter_backupset95 As String
    Public filter_backupset96 As String
    Public filter_backupset97 As String
    Public filter_backupset98 As String
    Public filter_backupset99 As String
    Public filter_backupset100 As String
    Public filter_backupset101 As String
    Public filter_backupset102 As String
    Public filter_backupset103 As String
    Public filter_backupset104 As String
    Public filter_backupset105 As String
    Public filter_backupset106 As String
    Public filter_backupset107 As String
    Public filter_backupset108 As String
    Public filter_backupset109 As String
    Public filter_backupset110 As String
    Public filter_backupset111 As String
    Public filter_backupset112 As String
    Public filter_backupset113 As String

End Class
