''' <summary>
''' Edits the email-notification settings of the current backup set against the file
''' Config_&lt;name&gt; in the startup folder, with the name taken from frmBackup.Label6. Load fills
''' the controls from the config_backupset1-24 globals and fills the address book from set_app.set
''' through AppSetRead. Recipients are written to the file as soon as they are added or deleted,
''' while the flag, subject, text and priority are written only by OK. ListBox1 keeps exactly 20
''' slots, and slot i maps to file line i+5, so deletions blank a slot instead of removing it.
''' </summary>
Public Class frmEmail

    ' Zeilen 1-24 der Datei Config_<Backupset>: 1 Email nach Synchronisation (True/False),
    ' 2 Betreff, 3 Nachrichtentext, 4 Priorität, 5-24 zwanzig Empfänger ("" = freier Platz).

    Private Sub frmEmail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This runs on every close, including ZurückButton's Me.Close, so the backup window comes
        ' back.
        frmBackup.Show()
    End Sub

    Private Sub frmEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelBackupsetname.Text = frmBackup.Label6.Text
        Button5.ImageIndex = 0

        'Backupset-Einstellung anzeigen (config_backupset1-24 wurden vor dem Öffnen mit ConfigBackupRead gelesen)
        CheckBox1.Checked = (config_backupset1 = "True")
        TextBox1.Text = config_backupset2
        TextBox2.Text = config_backupset3
        ComboBox1.Text = config_backupset4
        ListBox1.Items.Clear()
        For Each Empfänger As String In New String() {config_backupset5, config_backupset6, config_backupset7, config_backupset8, config_backupset9, config_backupset10, config_backupset11, config_backupset12, config_backupset13, config_backupset14, config_backupset15, config_backupset16, config_backupset17, config_backupset18, config_backupset19, config_backupset20, config_backupset21, config_backupset22, config_backupset23, config_backupset24}
            ' Appending "" turns an unset global (Nothing) into "", so the slot still counts as
            ' free for IndexOf("").
            ListBox1.Items.Add(Empfänger & "")
        Next

        'Globales Adressbuch (set_app.set Zeilen 19-38)
        AppSetRead()
        ComboBox2.Items.Clear()
        For Each Adresse As String In New String() {line_19, line_20, line_21, line_22, line_23, line_24, line_25, line_26, line_27, line_28, line_29, line_30, line_31, line_32, line_33, line_34, line_35, line_36, line_37, line_38}
            ' Empty address-book lines are skipped, so the combo box lists only filled entries.
            If Adresse <> "" Then ComboBox2.Items.Add(Adresse)
        Next
    End Sub

    'Empfänger aus dem Adressbuch in den ersten freien Platz eintragen
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox2.Text = "" Then
            MsgBox("Wählen Sie zuerst einen Empfänger aus dem Adressbuch aus.", MsgBoxStyle.Information, "Empfänger hinzufügen")
            Exit Sub
        End If
        Dim i As Integer = ListBox1.Items.IndexOf("")
        If i < 0 Then
            MsgBox("Es sind bereits 20 Empfänger eingetragen. Löschen Sie zuerst einen Empfänger.", MsgBoxStyle.Information, "Empfänger hinzufügen")
            Exit Sub
        End If
        ListBox1.Items(i) = ComboBox2.Text
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, i + 5, ComboBox2.Text)
    End Sub

    'Ausgewählten Empfänger löschen; der Platz bleibt leer, damit jeder Eintrag bei seiner Zeile bleibt.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Integer = ListBox1.SelectedIndex
        If i < 0 Then
            MsgBox("Sie müssen zuerst einen Empfänger in der Liste auswählen um einen Eintrag löschen zu können.", MsgBoxStyle.Information, "Empfänger löschen")
            Exit Sub
        End If
        ' Blanking keeps every other recipient at its index, so each one still matches its file
        ' line.
        ListBox1.Items(i) = ""
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, i + 5, "")
    End Sub

    'Alle Empfänger löschen
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' This relies on Load having added exactly 20 items; a shorter list would throw here.
        For i As Integer = 0 To 19
            ListBox1.Items(i) = ""
            ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, i + 5, "")
        Next
    End Sub

    'Testemail an jeden Empfänger des Backupsets, mit den Servereinstellungen aus set_app.set (Zeilen 11-18)
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The file is re-read, so server settings changed elsewhere are used for this test.
        AppSetRead()
        Dim gesendet As Boolean = False
        For Each Empfänger As String In ListBox1.Items
            If Empfänger <> "" Then
                ' Subject, text and priority come from the controls, so unsaved edits are tested
                ' too; each non-empty slot gets its own call.
                Email_Test_Backupset(line_17, line_18, Empfänger, TextBox1.Text, TextBox2.Text, ComboBox1.Text, line_11, line_12, line_13, line_14, line_15, False)
                gesendet = True
            End If
        Next
        If Not gesendet Then
            MsgBox("Sie müssen zuerst einen Empfänger eintragen um eine Testemail senden zu können.", MsgBoxStyle.Information, "Testemail")
        End If
    End Sub

    'Zeilen 1-4 speichern (die Empfänger werden beim Hinzufügen und Löschen gespeichert)
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' CStr of a Boolean gives "True" or "False", which matches the "True" test in Load. OK
        ' saves without closing the form.
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 1, CStr(CheckBox1.Checked))
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 2, TextBox1.Text)
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 3, TextBox2.Text)
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 4, ComboBox1.Text)
    End Sub

    Private Sub ZurückButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the whole program at once, so fields not yet saved with OK are lost.
    ''' </summary>
    Private Sub EndButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndButton.Click
        End
    End Sub

End Class
