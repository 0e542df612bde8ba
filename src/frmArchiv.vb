' Edits one backup set's archiving settings: whether archiving is on, the archive password, and a
' second check box. On load it requires Ionic.Zip.dll next to the executable, takes the set name
' from frmBackup and fills the controls from archiv_backupset1 to archiv_backupset3; without the
' library it offers a download instead. On close it writes the three values back to the per-set
' file "Archiv_" plus the set name, but only if they were loaded. It then shows frmBackup with its
' sync button image and PictureBox10 reflecting whether archiving is on.
Option Explicit On
Imports Ionic.Zip

Public Class frmArchiv

    ''' <summary>
    ''' Set only after the controls were filled from the stored values, so a missing library never
    ''' leads FormClosed to overwrite the file with blank defaults.
    ''' </summary>
    Private einstellungenGeladen As Boolean = False

    Private Sub ZurückButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once and does not raise FormClosed, so unlike
    ''' ZurückButton nothing from this form is saved.
    ''' </summary>
    Private Sub EndButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndButton.Click
        End
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        MsgBox("Zur Archivdatei können Sie ein Passwort zuweisen. Das heisst wenn Jemand auf das Ziellaufwerk Zugriff hat kann die Archivdatei ohne Passwort nicht öffnen.", , "Zip-Archiv-Passwort")
    End Sub

    Private Sub frmArchiv_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Call ArchivDateiWrite()

        If einstellungenGeladen Then
            Call ChangeLine(Application.StartupPath & "\Archiv_" & LabelBackupsetname.Text, 1, CheckBoxArchiv.Checked)
            Call ChangeLine(Application.StartupPath & "\Archiv_" & LabelBackupsetname.Text, 2, TextBoxPasswort.Text)
            Call ChangeLine(Application.StartupPath & "\Archiv_" & LabelBackupsetname.Text, 3, CheckBoxArchivAbout.Checked)
        End If

        ' Image index 1 with PictureBox10 visible marks archiving on in frmBackup; index 0 with it
        ' hidden marks it off.
        frmBackup.Show()

        If CheckBoxArchiv.Checked = True Then

            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images(1)
            frmBackup.PictureBox10.Visible = True

        Else

            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images(0)
            frmBackup.PictureBox10.Visible = False

        End If

    End Sub

    Private Sub frmArchiv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The library is looked for only as a file in the startup directory, not in any subfolder.
        If IO.File.Exists(Application.StartupPath & "\Ionic.Zip.dll") Then

            LabelBackupsetname.Text = frmBackup.Label6.Text

            Call ArchivDateiWrite()

            ' These values are read only after ArchivDateiWrite has been called.
            CheckBoxArchiv.Checked = archiv_backupset1
            TextBoxPasswort.Text = archiv_backupset2
            CheckBoxArchivAbout.Checked = archiv_backupset3
            einstellungenGeladen = True

            ' The password box and indicator pictures follow the check box: PictureBox1 shows when
            ' on, PictureBox2 when off. CheckBoxArchiv_Click repeats this block.
            If CheckBoxArchiv.Checked = True Then

                TextBoxPasswort.Enabled = True
                PictureBox1.Visible = True
                PictureBox2.Visible = False

            Else

                TextBoxPasswort.Enabled = False
                PictureBox1.Visible = False
                PictureBox2.Visible = True

            End If

            Call ArchivDateiWrite()

        Else

            ' Answering No does nothing more; the form stays open with default controls and
            ' einstellungenGeladen stays False.
            Select Case MsgBox("Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Wollen Sie diese Datei jetzt runterladen? Wenn Sie ja wählen müssen Sie diese Datei in das Programmverzeichnis speichern und danach im Programmverzeichnis entpacken (da es sich um eine Zip Datei handelt) dort wo sich die Datei (GarvaVio.exe) befindet, nicht in einem Unterordner.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Addon dll Datei fehlt - Download")
                Case MsgBoxResult.Yes

                    Call CallUrl("http://addon-host.example/downloads/Ionic.Zip.zip")

                Case MsgBoxResult.No

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Click fires after the check box has toggled, so the branch sees the new Checked value.
    ''' </summary>
    Private Sub CheckBoxArchiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxArchiv.Click

        If IO.File.Exists(Application.StartupPath & "\Ionic.Zip.dll") Then

            Call ArchivDateiWrite()

            If CheckBoxArchiv.Checked = True Then

                TextBoxPasswort.Enabled = True
                PictureBox1.Visible = True
                PictureBox2.Visible = False

            Else

                TextBoxPasswort.Enabled = False
                PictureBox1.Visible = False
                PictureBox2.Visible = True

            End If

            Call ArchivDateiWrite()

        Else

            ' Without the library the click is undone: Checked is forced back to False and the
            ' controls return to the off state.
            CheckBoxArchiv.Checked = False

            TextBoxPasswort.Enabled = False
            PictureBox1.Visible = False
            PictureBox2.Visible = True

            ' Same download offer as in Load, with slightly different wording.
            Select Case MsgBox("Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Wollen sie diese Datei jetzt Downloaden? Wenn Sie ja wählen sollten Sie diese Datei in das Programmverzeichnis speichern und danach im Programmverzeichnis entpacken da es eine Zip Datei ist.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Addon dll Datei fehlt")
                Case MsgBoxResult.Yes

                    Call CallUrl("http://addon-host.example/downloads/Ionic.Zip.zip")

                Case MsgBoxResult.No

            End Select

        End If

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        MsgBox("Wenn das Archiv-Passwort während der Synchronisation bei einem Synchronisatiosauftrag im Backupset falsch ist soll die laufende Synchronisation abgebrochen werden und mit dem nächsten Synchronisationsauftrag begonnen werden. Ansonsten wird dieser Synchronisationsauftrag neu synchronisiert das heisst es werden alle Daten vom Quell-Laufwerk in das Ziel-Laufwerk kopiert danach die Archiv-Datei gelöscht weil nicht geöffnet werden kann da das Passwort falsch ist. Wenn Archivierung aktiviert ist wird danach der Inhalt vom Ziel-Laufwerk in die Archiv-Datei verpackt und mit dem in den Archiveinstellung definierten Passwort verschlüsselt.", , "Synchronisationsvorgang bei falschem Archiv-Passwort")

    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        MsgBox("Wenn Sie Archivierung aktivieren wird nach der Synchronisation der Inhalt von Ziellaufwerk in einer Zip Datei verpackt. Wenn danach nochmals synchronisiert wird, wird das Archiv zuerst entpackt danach synchronisiert. Am Schluss der Synchronisation wird der Inhalt vom Ziellaufwerk wieder verpackt.", , "Archivierung aktivieren")

    End Sub
End Class
