' Serves as the start window of a backup tool: it lists the backup set files (Backupset*.set) in
' the application folder, lets the user create, open or delete a set, and checks the license while
' loading. Opening a set, whether by button, double-click, key press or a combo entry, follows the
' same steps. It fills frmBackup's labels from Label3 (full path) and Label4 (file name), reads
' archiv_backupset1 after ArchivDateiRead to pick the protection image, and then hides this form.
' Many handlers first show frmProgress as a borderless splash, and frmStartmenu_Activated closes
' it again when this form becomes active. Load decides demoprogramm, fills four combo boxes from
' FileListBox1, and evaluates command-line parameters through ParameterAusfuehren only in licensed
' mode.
Option Explicit On
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Environment 'Um Systemverzeichnis OS  auszulesen

Partial Public Class frmStartmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the set selected in FileListBox1 in frmBackup. Label3 receives the full path and
    ''' Label4 the bare file name. Both are read back later by the delete handlers and copied into
    ''' frmBackup, so they act as this form's record of the current selection.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click


        'Auf .set Datei klicken und das Backupset ausführen
        Dim BackupsetPath1 As String
        ' Joins folder and file name with a backslash, e.g. Path C:\App and FileName
        ' Backupset_Work.set give C:\App\Backupset_Work.set. With nothing selected, FileName is
        ' empty and the result ends in a bare backslash, which the guard below clears.
        BackupsetPath1 = FileListBox1.Path + "\" + FileListBox1.FileName
        Label3.Text = BackupsetPath1


        Label4.Text = FileListBox1.FileName
        Dim Fenster4 As String
        Fenster4 = FileListBox1.Path
        ' The guard runs after the labels were written. On an empty selection it resets both to
        ' empty and hides Label4, and the empty Label3 is what later makes the delete handlers do
        ' nothing.
        If FileListBox1.FileName = "" Then
            Label3.Text = ""
            Label4.Text = ""
            Label4.Visible = False
            Exit Sub
        End If
        ' Shows frmProgress as a borderless, topmost splash with a waiting text. It stays up until
        ' frmStartmenu_Activated closes it once this form is active again.
        frmProgress.Show()
        frmProgress.FormBorderStyle = FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Backupset wird gestartet, bitte warten..."
        frmProgress.Text = "Backupset starten..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        'Starten des Backupset Erfasst der Datei
        frmBackup.Show()
        'Lesen Sie bitte die Archiv .set Datei aus und Check passwortschutz
        Call ArchivDateiRead(FileListBox1.FileName)
        ' The shared flag archiv_backupset1 is tested right after ArchivDateiRead, so that call
        ' must come first. True selects image 1 of ImageList2 for the sync button and shows
        ' PictureBox10; False selects image 0 and hides it.
        If archiv_backupset1 = True Then
            'Backupset mit Passwortschutz
            'Backupset durch Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(1)
            frmBackup.PictureBox10.Visible = True
        Else
            'Backupset ohne Passwortschutz
            'Backupset ohne Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(0)
            frmBackup.PictureBox10.Visible = False
        End If
        ' frmBackup.Label2 gets the folder, Label6 the file name and Label8 the full path. The two
        ' tooltips repeat Label6 and Label2, so long names stay readable when cut off.
        frmBackup.Label2.Text = Fenster4
        frmBackup.Label6.Text = Label4.Text
        frmBackup.Label8.Text = Label3.Text
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label6, frmBackup.Label6.Text)
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label2, frmBackup.Label2.Text)
        Label4.Visible = True

        Dim Filename3 As String
        ' The log name is derived from the set name without its extension: Backupset_Work.set
        ' gives Backupset_Work, so the check looks for log_Backupset_Work.txt in the startup
        ' folder.
        Filename3 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
        ' The log button and both log menu items in frmBackup are enabled only when that log file
        ' exists, and disabled otherwise.
        If System.IO.File.Exists(Application.StartupPath + "\log_" + Filename3 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True

        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If

        ' Hides rather than closes this form, so the list, the labels and the tray icon keep their
        ' state for when the user returns.
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes every file that belongs to the set in Label3 (its path) and Label4 (its name). An
    ''' empty Label3 means nothing is selected, so nothing is deleted.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Backupset löschen, alle Dateien vom Backupset löschen

        If Label3.Text = "" Then
            Exit Sub
        Else

            Dim Filename7 As String
            ' Derives the base name shared by the companion files; for Label4 Backupset_Work.set
            ' it is Backupset_Work.
            Filename7 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
            ' The set file itself is removed by the full path stored in Label3.
            If System.IO.File.Exists(Label3.Text) Then
                'Backupset löschen
                System.IO.File.Delete(Label3.Text)
            End If
            ' The config file keeps the full set name, extension included, after its prefix
            ' (Config_Backupset_Work.set). The log, archive and filter files use the base name
            ' without extension.
            If System.IO.File.Exists(FileListBox1.Path + "\" + "Config_" + Label4.Text) Then
                'Config löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "Config_" + Label4.Text)
            End If
            If System.IO.File.Exists(FileListBox1.Path + "\" + "log_" + Filename7 + ".txt") Then
                'Logdatei löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "log_" + Filename7 + ".txt")
            End If
            ' Archive and filter files carry the .set extension, but their Archiv_ and Filter_
            ' prefixes keep them out of FileListBox1, whose pattern needs names starting with
            ' Backupset.
            If System.IO.File.Exists(FileListBox1.Path + "\" + "Archiv_" + Filename7 + ".set") Then
                'Archivdatei löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "Archiv_" + Filename7 + ".set")
            End If
            If System.IO.File.Exists(FileListBox1.Path + "\" + "Filter_" + Filename7 + ".set") Then
                'Filterdatei löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "Filter_" + Filename7 + ".set")
            End If
            ' The sc_ files live in Application.StartupPath and pass through RemoveWriteProtection
            ' before deletion. File.Delete raises no error when the file is absent, so these calls
            ' need no Exists test.
            Call RemoveWriteProtection(Application.StartupPath + "\" + "sc_filter_" + Filename7 + ".txt")
            System.IO.File.Delete(Application.StartupPath + "\" + "sc_filter_" + Filename7 + ".txt")

            Call RemoveWriteProtection(Application.StartupPath + "\" + "sc_" + Filename7 + ".bat")
            System.IO.File.Delete(Application.StartupPath + "\" + "sc_" + Filename7 + ".bat")

            Call RemoveWriteProtection(Application.StartupPath + "\" + "sc_" + Filename7 + ".bat")
            System.IO.File.Delete(Application.StartupPath + "\" + "sc_" + Filename7 + ".bat")

            ' Re-reads the folder so the deleted set leaves the list. It then clears both labels
            ' so a second delete click stops at the guard above.
            FileListBox1.Refresh()
            Label4.Text = ""
            Label3.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Creates a new backup set. It asks for a name, writes an empty .set file and a default
    ''' Config_ file in the startup folder, then opens the new set in frmBackup just as a list
    ''' selection would.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim DateinameA As String
        DateinameA = InputBox("Geben Sie einen Namen für das neue Backupset ein ohne Sonderzeichen ( ; ß usw.)", "Backupset neu...")

        ' InputBox returns an empty string both for an empty entry and for Cancel, so this one
        ' test covers both.
        If DateinameA = "" Then
            MsgBox("Sie haben keinen Backupsetnamen eingegeben oder Sie haben die Schaltfläche -- Abbrechen -- gewählt. Wählen Sie nochmals die Schaltfläche  -- neues Backupset --  und geben Sie einen Namen für Ihr neues Backupset ein.", MsgBoxStyle.Exclamation, "Neues Backupset")

            Exit Sub
        End If
        ' Rejects any character listed by Path.GetInvalidFileNameChars, since the name becomes
        ' part of a file name. Other characters the prompt warns about, such as ß, pass this test.
        If DateinameA.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
            MsgBox("Der Backupsetname enthält ein Zeichen, das in Dateinamen nicht erlaubt ist ( \ / : * ? "" < > | ). Wählen Sie nochmals die Schaltfläche  -- neues Backupset --  und geben Sie einen anderen Namen ein.", MsgBoxStyle.Exclamation, "Neues Backupset")
            Exit Sub
        End If

        'Datum.Heute festlegen
        Dim uhrzeit_stunde As String
        Dim TodayDate As String

        ' Date and time use underscores so they are valid in a file name. The name Work yields
        ' Backupset_Work_dd_MM_yyyy_Uhr_HH_mm_ss.set with the current values filled in. Two sets
        ' with the same name in the same second get the same name, and File.CreateText would
        ' overwrite the first.
        uhrzeit_stunde = Format(DateTime.Now, "HH_mm_ss")
        TodayDate = Format(DateTime.Now, "dd_MM_yyyy")
        Dim Filename As String
        Dim Filename1 As String
        ' The Backupset_ prefix and .set extension match FileListBox1.Pattern, so the new set
        ' appears in the list. The config name begins with Config_ and therefore stays out of it.
        Filename = "Backupset_" + DateinameA + "_" + TodayDate + "_Uhr_" + uhrzeit_stunde + ".set"
        Filename1 = "Config_" + Filename
        Dim objWriter3 As StreamWriter
        'Neue .set Datei erstellen
        objWriter3 = System.IO.File.CreateText(Application.StartupPath + "\" + Filename)
        ' Closing the writer at once leaves an empty set file on disk.
        objWriter3.Close()

        'Config Datei Schreiben

        ' Create files within text files
        Dim sw As StreamWriter = File.CreateText(Application.StartupPath + "\" + Filename1)
        sw.WriteLine("False")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("Normal")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("True")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("True")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("False")
        ' Close flushes the buffered lines to disk; before that the file may still be empty or
        ' incomplete.
        sw.Close()


        MsgBox("Dateien wurden an diesem Ort erfolgreich gespeichert. ----> Backupset-Datei: " + Application.StartupPath + "\" + Filename + " ----> Konfiguration-Datei: " + Application.StartupPath + "\" + Filename1 + " ----> Zusätzlich wird das neue Backupset jetzt gestartet...", MsgBoxStyle.Information, "Backupset und Konfiguration - Datei")

        'Refresh Filelistbox
        FileListBox1.Refresh()

        'Backupset starten
        Dim BackupsetPath1 As String
        Dim FilePfad1 As String

        ' The new set's path is built from the startup folder, while frmBackup.Label2 below
        ' receives FileListBox1.Path. Both name the same folder because Load sets
        ' FileListBox1.Path to Application.StartupPath.
        BackupsetPath1 = Application.StartupPath + "\" + Filename
        Label3.Text = BackupsetPath1


        Label4.Text = Filename
        FilePfad1 = FileListBox1.Path
        frmProgress.Show()
        frmProgress.FormBorderStyle = FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Das neue Backupset wird gestartet, bitte warten..."
        frmProgress.Text = "Backupset starten..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        'Starten des Backupset Erfasst der Datei
        frmBackup.Show()
        'Lesen Sie bitte die Archiv .set Datei aus und Check passwortschutz
        Call ArchivDateiRead(Filename)
        If archiv_backupset1 = True Then
            'Backupset mit Passwortschutz
            'Backupset durch Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(1)
            frmBackup.PictureBox10.Visible = True
        Else
            'Backupset ohne Passwortschutz
            'Backupset ohne Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(0)
            frmBackup.PictureBox10.Visible = False
        End If

        frmBackup.Label2.Text = FilePfad1
        frmBackup.Label6.Text = Label4.Text
        frmBackup.Label8.Text = Label3.Text
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label6, frmBackup.Label6.Text)
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label2, frmBackup.Label2.Text)
        Label4.Visible = True

        ' Unlike Button2_Click, the form is hidden before the log check. A freshly created set
        ' normally has no log yet, which leaves the log controls disabled.
        Me.Visible = False

        Dim Filename3 As String
        Filename3 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
        If System.IO.File.Exists(Application.StartupPath + "\log_" + Filename3 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True

        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Any key pressed in FileListBox1 opens the selected set in frmBackup. It uses the same steps
    ''' as Button2_Click but shows no frmProgress splash.
    ''' </summary>
    Private Sub FileListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FileListBox1.KeyPress
        'Backupset starten Eingabefeld ist wählbar
        Dim BackupsetPath1 As String
        BackupsetPath1 = FileListBox1.Path + "\" + FileListBox1.FileName
        Label3.Text = BackupsetPath1


        Label4.Text = FileListBox1.FileName
        Dim Fenster4 As String
        Fenster4 = FileListBox1.Path
        ' An empty selection resets the labels and stops before frmBackup is shown.
        If FileListBox1.FileName = "" Then
            Label3.Text = ""
            Label4.Text = ""
            Label4.Visible = False
            Exit Sub
        End If

        'Starten des Backupset Erfasst der Datei
        frmBackup.Show()
        'Lesen Sie bitte die Archiv .set Datei aus und Check passwortschutz
        Call ArchivDateiRead(FileListBox1.FileName)
        If archiv_backupset1 = True Then
            'Backupset mit Passwortschutz
            'Backupset durch Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(1)
            frmBackup.PictureBox10.Visible = True
        Else
            'Backupset ohne Passwortschutz
            'Backupset ohne Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(0)
            frmBackup.PictureBox10.Visible = False
        End If
        frmBackup.Label2.Text = Fenster4
        frmBackup.Label6.Text = Label4.Text
        frmBackup.Label8.Text = Label3.Text
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label6, frmBackup.Label6.Text)
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label2, frmBackup.Label2.Text)
        Label4.Visible = True

        Dim Filename3 As String
        Filename3 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
        If System.IO.File.Exists(Application.StartupPath + "\log_" + Filename3 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True

        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If

        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Double-clicking a list entry repeats Button2_Click step for step, including the splash.
    ''' </summary>
    Private Sub FileListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FileListBox1.MouseDoubleClick
        'Auf .set Datei klicken und das Backupset ausführen
        Dim BackupsetPath1 As String
        BackupsetPath1 = FileListBox1.Path + "\" + FileListBox1.FileName
        Label3.Text = BackupsetPath1


        Label4.Text = FileListBox1.FileName
        Dim Fenster4 As String
        Fenster4 = FileListBox1.Path
        If FileListBox1.FileName = "" Then
            Label3.Text = ""
            Label4.Text = ""
            Label4.Visible = False
            Exit Sub
        End If
        frmProgress.Show()
        frmProgress.FormBorderStyle = FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Backupset wird gestartet, bitte warten..."
        frmProgress.Text = "Backupset starten..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        'Starten des Backupset Erfasst der Datei
        frmBackup.Show()
        'Lesen Sie bitte die Archiv .set Datei aus und Check passwortschutz
        Call ArchivDateiRead(FileListBox1.FileName)
        If archiv_backupset1 = True Then
            'Backupset mit Passwortschutz
            'Backupset durch Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(1)
            frmBackup.PictureBox10.Visible = True
        Else
            'Backupset ohne Passwortschutz
            'Backupset ohne Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(0)
            frmBackup.PictureBox10.Visible = False
        End If
        frmBackup.Label2.Text = Fenster4
        frmBackup.Label6.Text = Label4.Text
        frmBackup.Label8.Text = Label3.Text
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label6, frmBackup.Label6.Text)
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label2, frmBackup.Label2.Text)
        Label4.Visible = True


        Dim Filename3 As String
        Filename3 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
        If System.IO.File.Exists(Application.StartupPath + "\log_" + Filename3 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True

        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Only records the selection in Label3 and Label4 and shows Label4; it does not open
    ''' frmBackup.
    ''' </summary>
    Private Sub FileListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBox1.SelectedIndexChanged
        Dim BackupsetPath1 As String
        BackupsetPath1 = FileListBox1.Path + "\" + FileListBox1.FileName
        Label3.Text = BackupsetPath1


        Label4.Text = FileListBox1.FileName
        Dim Fenster4 As String
        Fenster4 = FileListBox1.Path


        ' ArchivDateiRead runs before the empty-name check, so it is also called with an empty
        ' file name when the selection is cleared. For a real entry it refreshes archiv_backupset1
        ' for that set.
        Call ArchivDateiRead(FileListBox1.FileName)
        If FileListBox1.FileName = "" Then
            Label3.Text = ""
            Label4.Text = ""
            Label4.Visible = False

            Exit Sub
        End If

        Label4.Visible = True
    End Sub

    ''' <summary>
    ''' Menu version of the delete. It removes the set and its Config_, log_, Archiv_ and Filter_
    ''' files from FileListBox1.Path, but unlike Button3_Click it leaves the sc_ files in the
    ''' startup folder in place.
    ''' </summary>
    Private Sub BackupsetLöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupsetLöschenToolStripMenuItem.Click
        'Backupset löschen, alle Dateien vom Backupset löschen

        If Label3.Text = "" Then
            Exit Sub
        Else

            Dim Filename7 As String
            ' Same base-name derivation as in Button3_Click: Backupset_Work.set gives
            ' Backupset_Work.
            Filename7 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
            If System.IO.File.Exists(Label3.Text) Then
                'Backupset löschen
                System.IO.File.Delete(Label3.Text)
            End If
            If System.IO.File.Exists(FileListBox1.Path + "\" + "Config_" + Label4.Text) Then
                'Config löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "Config_" + Label4.Text)
            End If
            If System.IO.File.Exists(FileListBox1.Path + "\" + "log_" + Filename7 + ".txt") Then
                'Logdatei löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "log_" + Filename7 + ".txt")
            End If
            If System.IO.File.Exists(FileListBox1.Path + "\" + "Archiv_" + Filename7 + ".set") Then
                'Archivdatei löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "Archiv_" + Filename7 + ".set")
            End If
            If System.IO.File.Exists(FileListBox1.Path + "\" + "Filter_" + Filename7 + ".set") Then
                'Filterdatei löschen
                System.IO.File.Delete(FileListBox1.Path + "\" + "Filter_" + Filename7 + ".set")
            End If
            ' Refreshing the list and clearing both labels makes a repeated menu click exit at the
            ' empty-Label3 guard.
            FileListBox1.Refresh()
            Label4.Text = ""
            Label3.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Menu version of Button1_Click, with the same validation, file naming, default configuration
    ''' and opening steps; only the prompt and message texts differ.
    ''' </summary>
    Private Sub NeuesBackupsetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuesBackupsetToolStripMenuItem.Click
        Dim DateinameA As String
        DateinameA = InputBox("Geben Sie einen Namen für das neue Backupset ein ohne deutsche Umlaute Sonderzeichen (KEIN ä, ö, ü, ß usw.)", "Backupset neu...")

        ' Covers both an empty entry and Cancel, since InputBox returns an empty string for each.
        If DateinameA = "" Then
            MsgBox("Sie haben keinen Backupsetname eingegeben oder Sie haben die Schaltfläche Abbrechen gewählt. Wählen Sie nochmals die Schaltfläche  -- neues Backupset --  und geben Sie einen Namen für Ihr neues Backupset ein.", MsgBoxStyle.Exclamation, "Neues Backupset")
            Exit Sub
        End If
        If DateinameA.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
            MsgBox("Der Backupsetname enthält ein Zeichen, das in Dateinamen nicht erlaubt ist ( \ / : * ? "" < > | ). Wählen Sie nochmals die Schaltfläche  -- neues Backupset --  und geben Sie einen anderen Namen ein.", MsgBoxStyle.Exclamation, "Neues Backupset")
            Exit Sub
        End If
        'Datum.Heute festlegen
        Dim uhrzeit_stunde As String
        Dim TodayDate As String

        uhrzeit_stunde = Format(DateTime.Now, "HH_mm_ss")
        TodayDate = Format(DateTime.Now, "dd_MM_yyyy")
        Dim Filename As String
        Dim Filename1 As String
        ' Produces a name such as Backupset_Work_dd_MM_yyyy_Uhr_HH_mm_ss.set, which matches the
        ' list pattern. Its config twin Config_Backupset_Work_... does not.
        Filename = "Backupset_" + DateinameA + "_" + TodayDate + "_Uhr_" + uhrzeit_stunde + ".set"
        Filename1 = "Config_" + Filename
        Dim objWriter3 As StreamWriter
        'Neue .set Datei erstellen
        objWriter3 = System.IO.File.CreateText(Application.StartupPath + "\" + Filename)
        objWriter3.Close()

        'Config Datei Schreiben

        ' Create files within text files
        Dim sw As StreamWriter = File.CreateText(Application.StartupPath + "\" + Filename1)
        ' Same 33-line default layout as in Button1_Click, with False, Normal, True and False
        ' values at identical positions.
        sw.WriteLine("False")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("Normal")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("True")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("True")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.WriteLine("False")
        sw.Close()


        MsgBox("Dateien wurden an diesem Ort erfolgreich gespeichert. ----> Backupset-Datei: " + Application.StartupPath + "\" + Filename + " ----> Konfiguration-Datei: " + Application.StartupPath + "\" + Filename1 + " ----> Zusätzlich wird das neue Backupset jetzt gestartet...", MsgBoxStyle.Information, "Backupset und Konfiguration - Datei")

        'Refresh Filelistbox
        FileListBox1.Refresh()

        'Backupset starten
        Dim BackupsetPath1 As String
        Dim FilePfad1 As String

        BackupsetPath1 = Application.StartupPath + "\" + Filename
        Label3.Text = BackupsetPath1


        ' Label4 holds only the file name, while Label3 above holds the full path; the delete
        ' handlers depend on both.
        Label4.Text = Filename
        FilePfad1 = FileListBox1.Path
        frmProgress.Show()
        frmProgress.FormBorderStyle = FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Das neue Backupset wird gestartet, bitte warten..."
        frmProgress.Text = "Backupset starten..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        'Starten des Backupset Erfasst der Datei
        frmBackup.Show()
        'Lesen Sie bitte die Archiv .set Datei aus und Check passwortschutz
        Call ArchivDateiRead(Filename)
        If archiv_backupset1 = True Then
            'Backupset mit Passwortschutz
            'Backupset durch Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(1)
            frmBackup.PictureBox10.Visible = True
        Else
            'Backupset ohne Passwortschutz
            'Backupset ohne Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(0)
            frmBackup.PictureBox10.Visible = False
        End If
        frmBackup.Label2.Text = FilePfad1
        frmBackup.Label6.Text = Label4.Text
        frmBackup.Label8.Text = Label3.Text
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label6, frmBackup.Label6.Text)
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label2, frmBackup.Label2.Text)
        Label4.Visible = True

        Me.Visible = False

        Dim Filename3 As String
        Filename3 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
        If System.IO.File.Exists(Application.StartupPath + "\log_" + Filename3 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True

        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Shows the splash, hides this form and opens frmAbout, writing this form's name into
    ''' frmAbout.Label1.
    ''' </summary>
    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        frmProgress.Show()
        frmProgress.FormBorderStyle = FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Programm-Information wird gestartet, bitte warten..."
        frmProgress.Text = "Programm-Information wird gestartet..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        Me.Visible = False
        frmAbout.Show()
        frmAbout.Label1.Text = "frmStartmenu"
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, without running Dispose or Finalize for the open forms.
    ''' </summary>
    Private Sub ProgrammBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Runs each time this form becomes the active window, for example when another form shows it
    ''' again. It undoes the splash styling (bordered, height 165, picture and panel hidden) before
    ''' closing frmProgress.
    ''' </summary>
    Private Sub frmStartmenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'Progress Fenster ausblenden, beenden
        frmProgress.FormBorderStyle = FormBorderStyle.FixedSingle
        frmProgress.PictureBox1.Visible = False
        frmProgress.Panel2.Visible = False
        frmProgress.Height = 165
        frmProgress.Close()

        'Startmenu Verlaufprotokoll überprüfen
        If System.IO.File.Exists(Application.StartupPath + "\sync_verlauf.txt") Then
            ' The history menu item is enabled only while sync_verlauf.txt exists in the startup
            ' folder, and the test repeats on every activation.
            VerlaufsprotokollToolStripMenuItem.Enabled = True

        Else
            VerlaufsprotokollToolStripMenuItem.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' License state of the session: "1" means demo mode and "0" means a license was confirmed.
    ''' Load sets it, and only "0" lets command-line parameters run.
    ''' </summary>
    Public demoprogramm As String
    ''' <summary>
    ''' Sets up the file list, reads application settings, chooses demo or licensed mode, fills the
    ''' combo boxes, and in licensed mode runs the command-line parameters. Every license branch
    ''' jumps to the label demoM, so the list filling below always runs.
    ''' </summary>
    Private Sub frmStartmenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Filelistbox konfigurieren
        FileListBox1.Path = Application.StartupPath
        ' The pattern limits the list to names starting with Backupset and ending in .set, which
        ' hides the Config_, Archiv_ and Filter_ companions.
        FileListBox1.Pattern = ("Backupset*.set")

        'Applikations Einstellungen lesen
        Call AppsetRead()
        'Lizenzdatei wird überprüft
        Dim s As Boolean
        ' LizenzDateiAbfrage fills s. False applies the demo layout straight away, with no online
        ' or registry check.
        LizenzDateiAbfrage(s)
        If s = False Then
            demoprogramm = "1"
            'Buttons sollen falls der Kunde eine Lizenz hat sichtbar sein
            InteressanteLinksToolStripMenuItem.Visible = True
            ToolStripSeparator3.Visible = True
            Panel1.Visible = True
            ' Demo layout: the links menu, separator and Panel1 are visible on a 360-pixel form,
            ' while the tray button, tray menu item and task scheduling are hidden.
            Me.Height = 360
            Button10.Visible = False
            ImInfobereichMinimierenToolStripMenuItem.Visible = False
            AufgabenplanungToolStripMenuItem.Visible = False
            Me.Text = Me.Text & "  Demo-Version!"
            GoTo demoM
        End If
        Dim online, LZModus, LZModusONOFF As String
        Dim LZModusBoolean As Boolean
        ' Whether this address is reachable decides between the online license check and the
        ' offline registry fallback.
        online = "http://www.vendor-site.example"
        LZModus = "lzmode"
        LZModusONOFF = "Einstellungen"


        'Internetverbindung anschauen
        LZModusBoolean = IsURLAvail(online)
        'Onlinekennung, Zugangsverbindung zum Internet ist vorhanden
        If LZModusBoolean = True Then 'Wir haben eine Verbindung zum Internet und fragen die Lizenz online ab ob sie noch gültig ist...
            ' LizenzOnlineAbfrageBoolean is read right after the call. True gives the licensed
            ' layout, with height 300, tray options and task scheduling; False gives the demo
            ' layout.
            Call LizenzOnlineAbfrage(Lizenz_Username, ComputerID, Lizenz_Email, Lizenz_Lizenznummer, LizenzOnlineAbfrageBoolean)
            If LizenzOnlineAbfrageBoolean = True Then
                'Bei der Onlinekennung wurde keine ongültige Lizenz festgestellt. Es kann mit der
                'Onlinekennung ein Backupset gestartet werden.
                demoprogramm = "0"
                'Buttons sollen falls der Kunde eine Lizenz hat sichtbar sein
                InteressanteLinksToolStripMenuItem.Visible = False
                ToolStripSeparator3.Visible = False
                Panel1.Visible = False
                Me.Height = 300
                Button10.Visible = True
                ImInfobereichMinimierenToolStripMenuItem.Visible = True
                AufgabenplanungToolStripMenuItem.Visible = True
                GoTo demoM
            Else
                demoprogramm = "1"
                'Buttons sollen falls der Kunde eine Lizenz hat sichtbar sein
                InteressanteLinksToolStripMenuItem.Visible = True
                ToolStripSeparator3.Visible = True
                Panel1.Visible = True
                Me.Height = 360
                Button10.Visible = False
                ImInfobereichMinimierenToolStripMenuItem.Visible = False
                AufgabenplanungToolStripMenuItem.Visible = False
                Me.Text = Me.Text & "  Demo-Version!"
                GoTo demoM
            End If
        ElseIf GetSetting(LZModus, LZModusONOFF, "aktiv", "") = "1" And GetSetting(LZModus, LZModusONOFF, "id", "") = ComputerID And GetSetting(LZModus, LZModusONOFF, "liz", "") = Lizenz_Lizenznummer Then
            demoprogramm = "0"
            'Buttons sollen falls der Kunde eine Lizenz hat sichtbar sein
            InteressanteLinksToolStripMenuItem.Visible = False
            ToolStripSeparator3.Visible = False
            Panel1.Visible = False
            Me.Height = 300
            Button10.Visible = True
            ImInfobereichMinimierenToolStripMenuItem.Visible = True
            AufgabenplanungToolStripMenuItem.Visible = True
            GoTo demoM
        Else
            demoprogramm = "1"
            'Buttons sollen falls der Kunde eine Lizenz hat sichtbar sein
            InteressanteLinksToolStripMenuItem.Visible = True
            ToolStripSeparator3.Visible = True
            Panel1.Visible = True
            Me.Height = 360
            Button10.Visible = False
            ImInfobereichMinimierenToolStripMenuItem.Visible = False
            AufgabenplanungToolStripMenuItem.Visible = False
            ' This branch appends two exclamation marks instead of one, so the title shows that
            ' demo mode came from the offline path.
            Me.Text = Me.Text & "  Demo-Version!!"
            GoTo demoM
        End If
' Every license branch arrives here, so the combo boxes are filled in demo and licensed mode
' alike.
demoM:



        'Alle Backupset's in das Combobox im Startmenu eintragen
        Dim i As Integer
        ' The four blocks below fill ToolStripComboBox1, ToolStripComboBox2 and both combo boxes
        ' of frmBackup the same way: the placeholder entry first, then the names from
        ' FileListBox1. Any exception while reading an item ends the loop and is discarded by the
        ' empty Catch, keeping the items added so far.
        Dim Zusatzzeichen As String
        Dim h As Integer
        i = -1
        h = FileListBox1.Items.Count
        ' The combo selection handlers compare against this placeholder text, so picking it clears
        ' the selection instead of opening a set.
        ToolStripComboBox1.ComboBox.Items.Add("Backupset auswählen...")
        ToolStripComboBox1.ComboBox.Text = "Backupset auswählen..."
        Try
            For i = 0 To h Step 1
                Zusatzzeichen = FileListBox1.Items.Item(i)
                ToolStripComboBox1.ComboBox.Items.Add(Zusatzzeichen)
            Next
        Catch
        End Try

        Dim o As Integer
        Dim Zusatzzeichen2 As String
        Dim h2 As Integer
        o = -1
        h2 = FileListBox1.Items.Count
        ToolStripComboBox2.ComboBox.Items.Add("Backupset auswählen...")
        ToolStripComboBox2.ComboBox.Text = "Backupset auswählen..."
        Try
            For o = 0 To h2 Step 1
                Zusatzzeichen2 = FileListBox1.Items.Item(o)
                ToolStripComboBox2.ComboBox.Items.Add(Zusatzzeichen2)
            Next
        Catch
        End Try


        Dim l As Integer
        Dim Zusatzzeichen3 As String
        Dim h3 As Integer
        l = -1
        h3 = FileListBox1.Items.Count
        ' frmBackup's combos are filled from this form's list, so they show the files present when
        ' this form loaded.
        frmBackup.ToolStripComboBox1.ComboBox.Items.Add("Backupset auswählen...")
        frmBackup.ToolStripComboBox1.ComboBox.Text = "Backupset auswählen..."
        Try
            For l = 0 To h3 Step 1
                Zusatzzeichen3 = FileListBox1.Items.Item(l)
                frmBackup.ToolStripComboBox1.ComboBox.Items.Add(Zusatzzeichen3)
            Next
        Catch
        End Try

        Dim m As Integer
        Dim Zusatzzeichen4 As String
        Dim h4 As Integer
        m = -1
        h4 = FileListBox1.Items.Count
        frmBackup.ToolStripComboBox2.ComboBox.Items.Add("Backupset auswählen...")
        frmBackup.ToolStripComboBox2.ComboBox.Text = "Backupset auswählen..."
        Try
            For m = 0 To h4 Step 1
                Zusatzzeichen4 = FileListBox1.Items.Item(m)
                frmBackup.ToolStripComboBox2.ComboBox.Items.Add(Zusatzzeichen4)
            Next
        Catch
        End Try

        ' Backupset starten über Parameter


        ', es dient auch für die Prüfung ob das Programm beendet werden soll
        If demoprogramm = "0" Then Call ParameterAusfuehren()
    End Sub

    ''' <summary>
    ''' After ExecuteParams, Parameter1 and Parameter2 are tested in order: help, default set,
    ''' default set silent, and finally a named set from the list. The local Backupset stays "0"
    ''' until some branch has handled the call.
    ''' </summary>
    Friend Sub ParameterAusfuehren()

            Call ExecuteParams()
            Dim Backupset As String
            Backupset = "0" 'Nein Backupset wurde noch nicht gestartet

            'Parameterbfrage mit -? 
            If Parameter1 = "-?" Or Parameter1 = "-help" Or Parameter1 = "?" Or Parameter1 = "help" Or Parameter1 = "/?" Or Parameter1 = "/help" Or Parameter1 = "/h" Or Parameter1 = "/H" Or Parameter1 = "-h" Or Parameter1 = "-H" Then
                ' Any of the help switches shows the syntax text and then ends the process with
                ' End.
                MsgBox("GarvaVio können Sie auch mit einem Syntax mit Parameter aufstarten, dazü müssen Sie im DosFenster den Syntax eingeben: GarvaVio.exe MyBackupsetname.set -Parameter Zum Beispiel: GarvaVio.exe MyBackupsetname.set -s mit diesem Syntax haben Sie die Möglichkeit SolviRel auszuführen und ein Backupset im silent (stum, ohne Eingabefeld oder Infofenster) Modus zu starten. Wenn Sie im Programm unter Einstellung eine Standard Backupset gewählt haben so haben sie die Möglichkeit mit dem Parameter /d zum Beispiel: GarvaVio.exe /d GarvaVio mit dem Standard Backupset eine Synchronisation zu starten. Sie müssen so im Syntax keine Backupsetname eingeben. Wenn Sie zusätzlich den Parameter /s hinzufügen (GarvaVio.exe /d/s) so wird das Standard Backupset im silent Modus gestarten also ohne Bestätigung und Meldung. Im silent Modus wird nach der Synchronisation das Programm immer beendet. Wenn Sie eine Batchdatei mit dem Syntax erstellen können Sie diese Datei im Windows Aufgabenplanung mit einem Zeitplaner verknüpfen um GarvaVio an einem bestimmten Zeitpunkt zu synchronisieren. Um  eine Batchdatei zu erstellen müssen Sie eine Textdatei mit Inhalt zum Beispiel erste Zeile c:\Programme\GarvaVio\GarvaVio.exe /d/s danach die Textdatei speichern, Dateiname: start.txt danach Datei unbennenen in start.bat", MsgBoxStyle.OkOnly, "GarvaVio mit Parameter ausführen.")
                Backupset = "1" 'Ja, GarvaVio wird beendet
                End
            End If
            'Parameterbfrage mit /d 
            If Parameter1 = "-d" And Parameter2 = "" Or Parameter1 = "-D" And Parameter2 = "" Or Parameter1 = "/d" And Parameter2 = "" Or Parameter1 = "/D" And Parameter2 = "" Or Parameter1 = "d" And Parameter2 = "" Or Parameter1 = "D" And Parameter2 = "" Then
                ' And binds tighter than Or in Visual Basic, so each pair such as Parameter1 =
                ' "/d" And Parameter2 = "" is tested as a unit; /d followed by a second argument
                ' matches none of them. The default set named by line_39 is started and the
                ' program keeps running.
                MsgBox("Die Synchronisation wird mit dem standard Backupset - " & line_39 & " - gestartet.", MsgBoxStyle.OkOnly, "Synchronisation mit standard Backupset")
                Call SyncGoParameterDefaultBackupset()
                Backupset = "1" 'Ja, GarvaVio wird nicht beendet
            End If
            'Parameterbfrage mit /d/s 
            If Parameter1 = "-d-s" And Parameter2 = "" Or Parameter1 = "-D-S" And Parameter2 = "" Or Parameter1 = "/d/s" And Parameter2 = "" Or Parameter1 = "/D/S" And Parameter2 = "" Or Parameter1 = "ds" And Parameter2 = "" Or Parameter1 = "DS" And Parameter2 = "" Then
                ' Silent default run: SyncGoParameterDefaultBackupsetSilent is called without a
                ' message, and End then terminates the process.
                Call SyncGoParameterDefaultBackupsetSilent()
                Backupset = "1" 'Ja, GarvaVio wird beendet
                End
            End If

            ' Only when no switch matched is Parameter1 compared with each list entry by string
            ' equality, so it must be the full file name, e.g. Backupset_Work.set. dr is Count
            ' minus 1, so with an empty list the loop does not run and no message appears.
            If Backupset = "0" Then
                Dim n As Integer
                Dim Zusatzzeichen5 As String
                Dim dr As Integer
                n = -1
                dr = FileListBox1.Items.Count - 1
                Try
                    For n = 0 To dr Step 1
                        Zusatzzeichen5 = FileListBox1.Items.Item(n)
                        'Modus -Starten
                        If Parameter1 = Zusatzzeichen5 And Parameter2 = "" Then
                            ' A name with no second argument is confirmed by a message and passed
                            ' to SyncGoParameter. Setting Backupset to "1" suppresses the
                            ' not-found message at the end of the loop.
                            MsgBox("Die Synchronisation vom Backupset -" & Parameter1 & "- wird gestartet.", MsgBoxStyle.OkOnly)
                            Call SyncGoParameter()
                            Backupset = "1"
                        End If
                        'Modus -Starten silent
                        If Parameter1 = Zusatzzeichen5 And Parameter2 = "-s" Or Parameter1 = Zusatzzeichen5 And Parameter2 = "-S" Or Parameter1 = Zusatzzeichen5 And Parameter2 = "/s" Or Parameter1 = Zusatzzeichen5 And Parameter2 = "/S" Or Parameter1 = Zusatzzeichen5 And Parameter2 = "s" Or Parameter1 = Zusatzzeichen5 And Parameter2 = "S" Then
                            ' A name followed by any s switch runs SyncGoParameterSilent, and End
                            ' then stops the process, so later entries are never compared.
                            Call SyncGoParameterSilent()
                            Backupset = "1" 'Ja, GarvaVio wird beendet
                            End
                        End If
                        'Wenn kein Backupset geststartet wurde, so versuchen wir es noch einmal mit einem 
                        'anderen Backupset. Dazu darf GarvaVio nicht beendet werden.
                        If n = dr Then
                            If Backupset = "0" Then
                                MsgBox("Backupsetname -" & Parameter1 & "- existiert nicht oder Sie haben im Syntax einen falschen Parameter gewählt. Versuchen Sie den Syntax nochmals mit einem anderen Backupsetname auszuführen.", MsgBoxStyle.OkOnly)
                            End If
                        End If
                    Next
                Catch
                End Try
            End If
    End Sub

    ''' <summary>
    ''' Hides this form and opens frmEinstellung, writing this form's name into its Label1.
    ''' </summary>
    Private Sub EinstellungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungToolStripMenuItem.Click
        Me.Visible = False
        frmEinstellung.Show()
        frmEinstellung.Label1.Text = "frmStartmenu"
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        ' CallUrl receives the product page address when the picture is clicked.
        Call CallUrl("https://www.vendor-site.example/pages/startseite/produkte/garvavio.php")
    End Sub

    ''' <summary>
    ''' Same splash pattern as the info item, but it opens frmUpdate and writes this form's name
    ''' into its Label1.
    ''' </summary>
    Private Sub AufNeueVersionPrüfenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufNeueVersionPrüfenToolStripMenuItem.Click
        'Startmenu Update neue Version anzeigen
        frmProgress.Show()
        frmProgress.FormBorderStyle = FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Auf neue Version prüfen, wird gestartet, bitte warten..."
        frmProgress.Text = "Auf neue Version prüfen, wird gestartet..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        Me.Visible = False
        frmUpdate.Show()
        frmUpdate.Label1.Text = "frmStartmenu"
    End Sub

    Private Sub QuadaZoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuadaZoToolStripMenuItem.Click
        Call CallUrl("http://www.vendor-site.example/")
    End Sub

    Private Sub ACSysmon2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ACSysmon2ToolStripMenuItem.Click
        Call CallUrl("https://www.vendor-site.example/pages/startseite/produkte/acsysmon2.php")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Call CallUrl("http://www.vendor-site.example/")
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call CallUrl("https://www.vendor-site.example/pages/startseite/produkte/acsysmon2.php")
    End Sub

    ''' <summary>
    ''' Opens frmAbout like InfoToolStripMenuItem_Click, then shows its Panel1, hides its Button1
    ''' and calls SetzeIcon(1).
    ''' </summary>
    Private Sub LizenznummerEintragenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LizenznummerEintragenToolStripMenuItem.Click

        frmProgress.Show()
        frmProgress.FormBorderStyle = FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Lizenzinformation wird gestartet, bitte warten..."
        frmProgress.Text = "Lizenzinformation wird gestartet..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        Me.Visible = False
        frmAbout.Show()
        frmAbout.Label1.Text = "frmStartmenu"
        frmAbout.Panel1.Visible = True
        frmAbout.Button1.Visible = False
        frmAbout.SetzeIcon(1)

    End Sub

    ''' <summary>
    ''' Tray-menu version of the settings entry. It also hides the tray icon before switching to
    ''' frmEinstellung.
    ''' </summary>
    Private Sub EinstellungToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungToolStripMenuItem1.Click
        NotifyIcon1.Visible = False
        Me.Visible = False
        frmEinstellung.Show()
        frmEinstellung.Label1.Text = "frmStartmenu"
    End Sub

    ''' <summary>
    ''' Minimizes to the notification area by showing the tray icon, attaching
    ''' ContextMenuStripNotifyStartmenu and hiding the form. Load hides this button in demo mode.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        'Schaltfläche womit Sie GarvaVio im Infobereich minimieren können

        NotifyIcon1.Visible = True
        NotifyIcon1.ContextMenuStrip = ContextMenuStripNotifyStartmenu
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon reverses the minimize: the icon disappears and the form is
    ''' shown again.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        'GarvaVio im Infobereich mit Doppelklick auf TrayIcon wiederherstellen
        NotifyIcon1.Visible = False
        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Context-menu restore, with the same two steps as the icon double-click.
    ''' </summary>
    Private Sub GarvaVioÖffnenStartmenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GarvaVioÖffnenStartmenuToolStripMenuItem.Click
        'GarvaVio aus dem Infobereich wiederherstellen
        NotifyIcon1.Visible = False
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Menu twin of Button10_Click; Load likewise hides it in demo mode.
    ''' </summary>
    Private Sub ImInfobereichMinimierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImInfobereichMinimierenToolStripMenuItem.Click
        'GarvaVio im Infobereich minimieren
        NotifyIcon1.Visible = True
        NotifyIcon1.ContextMenuStrip = ContextMenuStripNotifyStartmenu
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Opens a set chosen in ToolStripComboBox1, building the path from Application.StartupPath and
    ''' the combo text rather than from FileListBox1. It follows Button2_Click without the splash
    ''' and finally hides both this form and the tray icon.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged

        Dim BackupsetPath1 As String


        Dim FilePfad1 As String

        BackupsetPath1 = Application.StartupPath + "\" + ToolStripComboBox1.Text
        Label3.Text = BackupsetPath1


        Label4.Text = ToolStripComboBox1.Text

        FilePfad1 = FileListBox1.Path

        ' Empty text or the placeholder clears the labels written just above and stops before
        ' frmBackup opens.
        If ToolStripComboBox1.Text = "" Or ToolStripComboBox1.Text = "Backupset auswählen..." Then
            Label3.Text = ""
            Label4.Text = ""
            Label4.Visible = False
            Exit Sub
        End If
        'Starten des Backupset Erfasst der Datei
        frmBackup.Show()
        'Lesen Sie bitte die Archiv .set Datei aus und Check passwortschutz
        Call ArchivDateiRead(ToolStripComboBox1.Text)
        If archiv_backupset1 = True Then
            'Backupset mit Passwortschutz
            'Backupset durch Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(1)
            frmBackup.PictureBox10.Visible = True
        Else
            'Backupset ohne Passwortschutz
            'Backupset ohne Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(0)
            frmBackup.PictureBox10.Visible = False
        End If
        frmBackup.Label2.Text = FilePfad1
        frmBackup.Label6.Text = Label4.Text
        frmBackup.Label8.Text = Label3.Text
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label6, frmBackup.Label6.Text)
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label2, frmBackup.Label2.Text)
        Label4.Visible = True

        Dim Filename3 As String
        Filename3 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
        If System.IO.File.Exists(Application.StartupPath + "\log_" + Filename3 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True

        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If
        Me.Visible = False
        NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Like ToolStripComboBox1_SelectedIndexChanged, but it asks for confirmation and then starts
    ''' synchronization at once by calling frmBackup.SyncButton_Click directly with this handler's
    ''' sender and e.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged

        Dim BackupsetPath1 As String

        Dim FilePfad1 As String

        BackupsetPath1 = Application.StartupPath + "\" + ToolStripComboBox2.Text
        Label3.Text = BackupsetPath1


        Label4.Text = ToolStripComboBox2.Text

        FilePfad1 = FileListBox1.Path

        If ToolStripComboBox2.Text = "" Or ToolStripComboBox2.Text = "Backupset auswählen..." Then
            Label3.Text = ""
            Label4.Text = ""
            Label4.Visible = False
            Exit Sub
        End If

        Dim Answer2 As Integer
        Answer2 = MsgBox("Wollen Sie jetzt die Synchronisation vom Backupset (" & ToolStripComboBox2.Text & ") starten?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Synchronisation starten")

        ' Answering No shows the tray icon again and stops, leaving Label3 and Label4 set to the
        ' chosen set.
        If Answer2 = MsgBoxResult.No Then
            NotifyIcon1.Visible = True
            Exit Sub
        End If

        'Starten des Backupset Erfasst der Datei
        frmBackup.Show()
        'Lesen Sie bitte die Archiv .set Datei aus und Check passwortschutz
        Call ArchivDateiRead(ToolStripComboBox2.Text)
        If archiv_backupset1 = True Then
            'Backupset mit Passwortschutz
            'Backupset durch Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(1)
            frmBackup.PictureBox10.Visible = True
        Else
            'Backupset ohne Passwortschutz
            'Backupset ohne Passwort (Archivdatei) freigeschaltet
            frmBackup.SyncButton.Image = frmBackup.ImageList2.Images.Item(0)
            frmBackup.PictureBox10.Visible = False
        End If
        frmBackup.Label2.Text = FilePfad1
        frmBackup.Label6.Text = Label4.Text
        frmBackup.Label8.Text = Label3.Text
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label6, frmBackup.Label6.Text)
        frmBackup.ToolTip1.SetToolTip(frmBackup.Label2, frmBackup.Label2.Text)
        Label4.Visible = True

        Dim Filename3 As String
        Filename3 = IO.Path.GetFileNameWithoutExtension(Label4.Text)
        If System.IO.File.Exists(Application.StartupPath + "\log_" + Filename3 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True

        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If
        ' The direct call to SyncButton_Click comes only after frmBackup's labels, tooltips and
        ' protection image are set for the chosen set. This repeats the order of opening a set and
        ' then clicking its sync button.
        Me.Visible = False

        'Backupset starten
        frmBackup.SyncButton_Click(sender, e)
        NotifyIcon1.Visible = False
    End Sub

    Private Sub ProgrammBeendenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem1.Click
        End
    End Sub

    ''' <summary>
    ''' Empty; the combo's work happens in its SelectedIndexChanged handler.
    ''' </summary>
    Private Sub ToolStripComboBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.Click

    End Sub

    ''' <summary>
    ''' Empty; selection is handled in ToolStripComboBox1_SelectedIndexChanged.
    ''' </summary>
    Private Sub ToolStripComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click

    End Sub

    ''' <summary>
    ''' Hides this form, opens frmAufgabenplanung and fills its ComboBox1 with the placeholder and
    ''' the list entries, using the same loop and empty Catch as Load. A non-empty line_1_planer
    ''' becomes the combo text; otherwise the placeholder is shown.
    ''' </summary>
    Private Sub AufgabenplanungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenplanungToolStripMenuItem.Click
        Me.Visible = False
        frmAufgabenplanung.Show()
        frmAufgabenplanung.Label3.Text = "frmStartmenu"
        Dim i As Integer
        Dim Zusatzzeichen As String
        Dim h As Integer
        i = -1
        h = FileListBox1.Items.Count
        frmAufgabenplanung.ComboBox1.Items.Add("Backupset auswählen...")
        frmAufgabenplanung.ComboBox1.Text = "Backupset auswählen..."
        Try
            For i = 0 To h Step 1
                Zusatzzeichen = FileListBox1.Items.Item(i)
                frmAufgabenplanung.ComboBox1.Items.Add(Zusatzzeichen)
            Next
        Catch
        End Try
        If line_1_planer = "" Then


            frmAufgabenplanung.ComboBox1.Text = "Backupset auswählen..."

        Else
            frmAufgabenplanung.ComboBox1.Text = line_1_planer


        End If
    End Sub

    ''' <summary>
    ''' Reachable only while sync_verlauf.txt exists, because frmStartmenu_Activated enables this
    ''' item on that condition. It hides this form and opens frmVerlauf with this form's name in
    ''' Label2.
    ''' </summary>
    Private Sub VerlaufsprotokollToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerlaufsprotokollToolStripMenuItem.Click
        Me.Visible = False
        frmVerlauf.Show()
        frmVerlauf.Label2.Text = "frmStartmenu"
    End Sub
End Class
