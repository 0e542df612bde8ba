''' <summary>
''' Shows and edits four extra options of the backup set named in frmBackup.Label6. On load it reads
''' that set's settings file from the program folder line by line in a fixed order and fills three
''' radio buttons and the recycle-bin check box from the file's 25th to 28th lines. OK writes those
''' four values back to the same positions through ChangeLine. AppSetRead decides whether two help
''' icons are shown, and closing the form brings frmBackup back.
''' </summary>
Public Class frmExtendedSetting

    Private Sub frmExtendedSetting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmBackup.Show()
    End Sub

    Private Sub frmExtendedSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        ' Label6 on frmBackup holds the set name, which is also used to build the file name
        ' Config_ plus that name, so both must agree.
        LabelBackupsetname.Text = frmBackup.Label6.Text

        'Config Anzeigen
        Dim Programm As String
        Dim Pfad As String
        Dim PfadZiel As String
        Dim Typ As String
        Dim Periode As String
        Dim Jahr As String
        Dim Monat As String
        Dim Woche As String
        Dim Tag As String
        Dim Stunde As String
        Dim Minute As String
        Dim Kommentar As String
        Dim Verschlüsselung As String
        Dim VerschlüsselungsKennwort As String
        Dim Backupset As String
        Dim Option9_Aufträge_sind_aktiv As String
        Dim Zusatzeinstellung As String
        Dim Option3_Vorgang1 As String
        Dim Option3_Vorgang2 As String
        Dim Option3_Zieldatei_immer_ueberschreiben As String
        Dim Option3_Papierkorb_statt_loeschung As String
        Dim LogfileCompress As String
        Dim Option3_Quellordner As String
        Dim Option3_Zielordner As String
        Dim Option3_NurModifizierteDatei_kopieren As String
        Dim Option3_NurModifizierteDatei_kopieren_zielschonfoldervorhanden As String
        Dim Option3_NurModifizierteDatei_kopieren_zieleinesortiert As String
        Dim Option3_Loeschung_an_der_Quelle_eingeben_Ziel_Einstellungsdatei_vergleichen As String
        Dim Option5_Zieldatei_löschen_bevor_übertragen As String
        ' In Datei lesen
        Dim reader As New IO.StreamReader(Application.StartupPath & "\" & "Config_" & frmBackup.Label6.Text)
        Programm = reader.ReadLine()
        Kommentar = reader.ReadLine()
        Option3_Quellordner = reader.ReadLine()
        Option3_Zielordner = reader.ReadLine()
        Option3_NurModifizierteDatei_kopieren = reader.ReadLine()
        Option3_NurModifizierteDatei_kopieren_zielschonfoldervorhanden = reader.ReadLine()
        Option3_NurModifizierteDatei_kopieren_zieleinesortiert = reader.ReadLine()
        Option3_Loeschung_an_der_Quelle_eingeben_Ziel_Einstellungsdatei_vergleichen = reader.ReadLine()
        Option5_Zieldatei_löschen_bevor_übertragen = reader.ReadLine()
        Pfad = reader.ReadLine()
        PfadZiel = reader.ReadLine()
        Typ = reader.ReadLine()
        Periode = reader.ReadLine()
        Jahr = reader.ReadLine()
        Monat = reader.ReadLine()
        Woche = reader.ReadLine()
        Tag = reader.ReadLine()
        Stunde = reader.ReadLine()
        Minute = reader.ReadLine()
        Verschlüsselung = reader.ReadLine()
        VerschlüsselungsKennwort = reader.ReadLine()
        Backupset = reader.ReadLine()
        Option9_Aufträge_sind_aktiv = reader.ReadLine()
        Zusatzeinstellung = reader.ReadLine()
        Option3_Vorgang1 = reader.ReadLine()
        Option3_Vorgang2 = reader.ReadLine()
        Option3_Zieldatei_immer_ueberschreiben = reader.ReadLine()
        Option3_Papierkorb_statt_loeschung = reader.ReadLine()
        LogfileCompress = reader.ReadLine()
        reader.Close()
        ' Checked takes the line text through implicit conversion to Boolean, so these lines must
        ' hold text such as True or False, as OKButton_Click writes them.
        RadioButton1.Checked = Option3_Vorgang1
        RadioButton2.Checked = Option3_Vorgang2
        RadioButton3.Checked = Option3_Zieldatei_immer_ueberschreiben
        CheckBoxPapierkorb.Checked = Option3_Papierkorb_statt_loeschung
        AppSetRead()
        ' line_1 is compared with the exact text True, and any other value hides both icons.
        If line_1 = "True" Then
            PictureBox12.Visible = True
            PictureBox1.Visible = True
        Else
            PictureBox12.Visible = False
            PictureBox1.Visible = False
        End If

    End Sub

    Private Sub ZurückButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückButton.Click
        frmBackup.Show()
        ' Me.Close raises FormClosed, which calls frmBackup.Show a second time.
        Me.Close()
    End Sub
    ''' <summary>
    ''' End stops the whole application at once, so FormClosed does not run.
    ''' </summary>
    Private Sub EndButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndButton.Click
        End
    End Sub
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' The numbers 25 to 28 are the positions at which Load reads these four values, counting
        ' the first line as 1. Changing the read order means changing these numbers. The form
        ' stays open after saving.
        ChangeLine(Application.StartupPath & "\" & "Config_" & frmBackup.Label6.Text, 25, RadioButton1.Checked)
        ChangeLine(Application.StartupPath & "\" & "Config_" & frmBackup.Label6.Text, 26, RadioButton2.Checked)
        ChangeLine(Application.StartupPath & "\" & "Config_" & frmBackup.Label6.Text, 27, RadioButton3.Checked)
        ChangeLine(Application.StartupPath & "\" & "Config_" & frmBackup.Label6.Text, 28, CheckBoxPapierkorb.Checked)
    End Sub

    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        ' The form is only hidden, not closed, so FormClosed does not fire while frmImage shows
        ' the help text.
        Me.Visible = False
        frmImage.Show()
        frmImage.Text = "Synchronisationsauftrag deaktivieren"
        frmImage.Label1.Text = "Synchronisationsaufträge"
        frmImage.Label2.Text = "Deaktivieren Sie einen oder mehrere Synchronisationsaufträge um zum Beispiel diese von den Synchronisationsoptionen auszuschliessen."
        frmImage.PictureBox1.BackgroundImage = My.Resources.auftrag_deaktivieren
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Warns that the recycle bin does not work on removable media or network drives.
        MsgBox("Achtung, funktioniert nicht auf austauschbaren Medien und Netzlaufwerke.", , "Papierkorb")
    End Sub

End Class
