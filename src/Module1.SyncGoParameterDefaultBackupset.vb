' Runs the backupset named in line_39 as a command-line job. Each ';'-separated line of that file
' in the program folder becomes one source/target job. A job is listed in frmBackup.ListView1, may
' be unpacked from a zip in the target first and packed into it again afterwards, and is copied
' one way, one way with cleanup, or both ways, as its arrow field says. The log file
' log_<name>.txt is recreated at the start, written through datei_schreiben during the jobs, and
' closed with a report built from the shared counters and the run time. After that, the status
' window layout is chosen from the shared flags bereinigung_aktiv and sync_zwei_richtung, a
' history line goes to sync_verlauf.txt, and each filled mail recipient slot gets one summary mail
' when mailing is enabled. Option Compare Text makes every string comparison here ignore case, so
' 'true' or 'TRUE' in a flag field matches 'True'.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.VisualBasic.FileSystem
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Partial Module Module1

    ''' <summary>
    ''' Takes no arguments. The backupset file name comes from line_39, and every result goes to
    ''' shared counters, forms and files. The steps run in a fixed order: reset counters and
    ''' windows, write the log header, run the jobs line by line, write the report, set the status
    ''' layout, write history, send mail.
    ''' </summary>
    Public Sub SyncGoParameterDefaultBackupset()

        ' An empty line_39 ends the routine before any window is shown or any file is touched, so
        ' a call with no backupset does nothing at all.
        If line_39 = "" Then Exit Sub
        ' Parameter1 is a file name relative to Application.StartupPath. It names the backupset
        ' file that is read, the log file (through its name without extension), the 'Archiv_'
        ' settings file and the history entry.
        Parameter1 = line_39
        ' AppSetRead runs here, before counters and forms are reset, and runs again just before
        ' mailing, so the mail step reads settings loaded at that later moment.
        AppSetRead()
        'Synchronisation Beginn_________________________________________________________________

        'Quell Verzeichnis anzeigen und Zähler auf null stellen______________________________
        zählerVerzeichnis = 0
        ' Nothing in this routine increments these counters. They are only read after the job
        ' loop, for the log report, the status labels, the window title, the history line and the
        ' mail text. Setting them to zero here is what makes those figures start fresh for this
        ' run.
        zählerVerzeichnisFilter = 0
        zählerDateien = 0
        zählerDateienFilter = 0
        zählerDateienÜberschrieben = 0
        zählerVerzeichnisBereinigung = 0
        zählerVerzeichnisBereinigungFilter = 0
        zählerDateienBereinigung = 0
        zählerDateienBereinigungFilter = 0
        ' Both flags are plain strings, not Booleans. Inside the loop they are only ever set to
        ' 'true' and never set back. So if any single line of the set uses '----> x' or '<---->',
        ' the matching flag is still 'true' when the layout is chosen at the end.
        bereinigung_aktiv = "false"
        sync_zwei_richtung = "false"
        ' All eight list boxes and both progress bars are cleared before Show, so the status
        ' window starts empty even if an earlier run left it open with content.
        frmStatus.ListBox1.Items.Clear()
        frmStatus.ListBox2.Items.Clear()
        frmStatus.ListBox3.Items.Clear()
        frmStatus.ListBox4.Items.Clear()
        frmStatus.ListBox5.Items.Clear()
        frmStatus.ListBox6.Items.Clear()
        frmStatus.ListBox7.Items.Clear()
        frmStatus.ListBox8.Items.Clear()
        frmStatus.ProgressBar1.Value = 0
        frmStatus.ProgressBar2.Value = 0
        ' Show is not modal, so execution goes straight on into the log header and the jobs while
        ' the status window is on screen.
        frmStatus.Show()

        'Synchronisations Log Start
        Dim Nachrichtentext As String
        Dim Ausgabezeit As String
        Dim Ausgabedatum As String
        ' Start time and date are kept as formatted strings. They are parsed back later to get the
        ' duration, which is why the duration has whole-second resolution. The history line also
        ' uses them as they are.
        Ausgabezeit = Format(Now(), "HH:mm:ss")
        Ausgabedatum = Format(Now(), "dd.MM.yyyy")
        ' Example: Parameter1 'Standard.txt' gives Log_Name 'Standard' and the log file
        ' '<StartupPath>\log_Standard.txt'. All later writes build this same path again.
        Dim Log_Name As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        Dim writer As StreamWriter
        Dim writerzus As StreamWriter
        ' File.CreateText creates the log or truncates an existing one, and the writer is closed
        ' at once. This empties the log, so each run starts a fresh file instead of adding to the
        ' previous run's log.
        writer = File.CreateText(Application.StartupPath & "\log_" & Log_Name & ".txt")
        writer.Close()
        Dim Logdateiname As String = Application.StartupPath & "\log_" & Log_Name & ".txt"
        ' FileMode.Append opens the now empty file at its end. The writer uses the system default
        ' code page, and the report at the end is written the same way.
        Dim fs1 As New FileStream(Logdateiname, FileMode.Append)
        writerzus = New StreamWriter(fs1, System.Text.Encoding.Default)
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        ' The header names the backupset and records that the run was started through the
        ' command-line parameter. The date and time below are the start values captured above.
        writerzus.WriteLine("Logdatei von Backupset: " & Parameter1 & " (Synchronisation über CommandLine - Parameter - gestartet.)")
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writerzus.WriteLine("Datum: " & Ausgabedatum)
        writerzus.WriteLine("Uhrzeit: " & Ausgabezeit)
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writerzus.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        writerzus.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        ' Closing the writer here releases the log file before the jobs write to the same path
        ' through datei_schreiben.
        writerzus.Close()

        'Synchronisations Log Ende
        Dim StreamReader As System.IO.StreamReader
        ' The Try has a Finally but no Catch. An exception from any job step closes the reader and
        ' then leaves the routine, so for that run the report, layout, history and mail steps
        ' below are skipped.
        Try
            ' The backupset file is opened from the program folder and read with the default code
            ' page, one job per line.
            StreamReader = New System.IO.StreamReader(Application.StartupPath & "\" & Parameter1, System.Text.Encoding.Default)

            ' Seeking to 0 puts the freshly opened stream at its first byte before reading starts.
            StreamReader.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            Dim line As String 'Gesamter kopflose delimeted Backupsetnamen eintrag in der Backupset Datei 
            ' Peek returns -1 at end of stream, so the loop stops after the last line. An empty
            ' file gives no jobs, and the report is still written with every counter at 0.
            Do While StreamReader.Peek() > -1
                line = StreamReader.ReadLine
                Dim values() As String
                'Split - Funktion um Strings zu splitten.
                values = Split(line, ";")
                Dim lvi As ListViewItem

                ' Each backupset line is split on ";". values(0) is the direction arrow, values(1)
                ' the source, values(2) the target and values(3) the enabled flag. A line with
                ' fewer than four fields, including an empty one, is skipped.
                If UBound(values) < 3 Then Continue Do
                ' The list entry shows source, arrow and target; for the example line its text is
                ' 'C:\Daten ----> D:\Sicherung'. Its image and check state are set by whichever
                ' branch follows.
                lvi = New ListViewItem(values(1) & " " & values(0) & " " & values(2))
                ' The target is stored in the shared Backupverzeichnis_Ziel_modul before the
                ' source is checked, for every line that passes the field check. After the loop it
                ' holds the target of the last such line.
                Backupverzeichnis_Ziel_modul = values(2)
                ' Only the source folder is checked for existence; the target is not. A missing
                ' source skips every archive and copy step for this line.
                If System.IO.Directory.Exists(values(1)) Then
                    ' Thanks to Option Compare Text, 'true' or 'TRUE' enables the job. Any other
                    ' value, including an empty one, leaves it disabled with image 1 and writes
                    ' nothing to the log.
                    If values(3) = "True" Then


                        ' SyncPfeil is shared state holding this line's arrow. It selects the sync
                        ' mode below and is written into the job's end lines in the log.
                        SyncPfeil = values(0)

                        ' Every log line is passed to datei_schreiben together with the full log
                        ' path. The '#' lines frame one job in the log.
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & values(1) & ") Ziel-Laufwerk: (" & values(2) & ")")
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")

                        '_________________________________________________________________________________________________________________________________
                        'Archivierung ZIP (Lizenz mässig eingeschränkt Kostenlose Nutzung) Beginn
                        '_________________________________________________________________________________________________________________________________
                        Dim ZielverzName1 As String
                        ' ArchivDateiRead is called with the backupset name before the lines that
                        ' follow read the archive password from archiv_backupset2.
                        ArchivDateiRead(Parameter1)
                        ' The zip is named after the last part of the target path. For
                        ' 'D:\Sicherung' this gives 'Sicherung', and the archive path becomes
                        ' 'D:\Sicherung\Sicherung.zip'.
                        ZielverzName1 = System.IO.Path.GetFileNameWithoutExtension(values(2))
                        ZipPackDirectoryPath = values(2) 'Archiv Verzeichnis setzen (Zielverzeichnis)
                        ZipPackPasswort = archiv_backupset2 'Archiv Passwort setzen
                        ZipPackDestinationFile = values(2) & "\" & ZielverzName1 & ".zip"
                        ' NoFilextendZipLogFile gets the backupset name without extension, which
                        ' is the same value as Log_Name.
                        NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(Parameter1)

                        ' Unpacking happens only when that zip already exists in the target. A
                        ' target packed by an earlier run is therefore unpacked before the copy
                        ' routines run on it, and a target without the zip goes straight to the
                        ' sync.
                        If System.IO.File.Exists(ZipPackDestinationFile) Then

                            ' The zip add-on DLL has to be in the program folder. Without it,
                            ' extraction is skipped, only a notice goes to the log, and the job
                            ' still goes on to the copy step.
                            If System.IO.File.Exists(Application.StartupPath & "\Ionic.Zip.dll") Then
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Archivierung:")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Die Archivdatei (" & ZipPackDestinationFile & ") wird in das Ziellaufwerk extrahiert: (" & values(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "")
                                'Progresse Label vor dem extrahieren schon mal zeigen
                                frmProgress.Show()
                                'ZIP Datei Extrahieren
                                frmProgress.Label1.Text = frmProgress.Label1.Text & " Die Archivdatei (" & ZipPackDestinationFile & ") wird jetzt in das Ziellaufwerk extrahiert: (" & values(2) & ")"

                                ' The progress form copies its label into its caption and is
                                ' pinned as a top-most strip, 1000 by 25 pixels, at the top left
                                ' of the screen, so it stays visible while ZipExtract_module runs.
                                ' The label text is appended to, not replaced.
                                frmProgress.Text = frmProgress.Label1.Text
                                frmProgress.Height = 25
                                frmProgress.Width = 1000
                                frmProgress.Left = 0
                                frmProgress.Top = 0
                                frmProgress.TopMost = True
                                ' ZipExtract_module gets the zip path, the target folder and the
                                ' password. The result is read afterwards from the shared
                                ' PasswortZipFalsch rather than from a return value.
                                ZipExtract_module(ZipPackDestinationFile, ZipPackDirectoryPath, ZipPackPasswort)
                                'Loginfo
                                NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Archivierung:")
                                ' Only an empty string counts as a successful extraction. Any
                                ' other value is logged as a wrong password.
                                If PasswortZipFalsch = "" Then
                                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde erfolgreich extrahiert.")
                                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "")
                                Else
                                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde nicht extrahiert weil das Passwort nicht korrekt war.")
                                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "")
                                End If
                                ' The progress strip is closed after the result has been logged,
                                ' whatever the outcome.
                                frmProgress.Close()

                            Else
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://downloads.synctool.example/Ionic.Zip.zip")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                            End If
                        End If

                        ' A wrong password ('1') cancels this job's sync only when
                        ' archiv_backupset3 is 'True'; then no copy runs and the abort is logged.
                        ' With any other archiv_backupset3 the sync goes ahead into the target
                        ' even though the zip was not unpacked. The check also runs when no
                        ' extraction happened in this job, so it depends on PasswortZipFalsch
                        ' being reset at the end of each enabled job.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisation wurde anhand der Archiveinstellung abgebrochen, weil, das Archiv-Passwort nicht korrekt ist.: Quell-Laufwerk: (" & values(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & values(2) & ")")
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        Else
                            '_________________________________________________________________________________________________________________________________
                            'Archivierung ZIP Ende
                            '_________________________________________________________________________________________________________________________________

                            If SyncPfeil = "----> x" Then
                                ' '----> x' first copies source to target. It then runs the
                                ' cleanup routines on the target with the source as second
                                ' argument, in this order: folder list, file list, then
                                ' OrdnerkopieBereinigung.
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisation beginnt:  (" & values(1) & " ----> x " & values(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                ' bereinigung_aktiv is set before the routines are called and
                                ' stays 'true' for the rest of the run. That later selects the
                                ' cleanup layout of the status window.
                                bereinigung_aktiv = "true"
                                ' Every copy pass calls the same three routines on one folder in a
                                ' fixed order: getAllFolders, then GetFileList with True, then
                                ' Ordnerkopie to the other side with False. All three modes use
                                ' this triple, so changing its order affects every mode.
                                getAllFolders(values(1))
                                GetFileList(values(1), True)
                                Ordnerkopie(values(1), values(2), False)

                                ' The cleanup pass uses the Bereinigung variants of the triple
                                ' with the arguments swapped: target first, source second.
                                getAllFoldersBereinigung(values(2))
                                GetFileListBereinigung(values(2), True)
                                OrdnerkopieBereinigung(values(2), values(1), False)
                            End If

                            'Synchronisation QuellVerzeichnis --> ZielVerzeichnis
                            If SyncPfeil = "---->" Then

                                ' '---->' is the plain one-way mode: one copy pass from source to
                                ' target, with no cleanup and no flag change.
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisation beginnt:  (" & values(1) & " ----> " & values(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                getAllFolders(values(1))
                                GetFileList(values(1), True)
                                Ordnerkopie(values(1), values(2), False)

                            End If

                            'Synchronisation QuellVerzeichnis <----> ZielVerzeichnis
                            If SyncPfeil = "<---->" Then

                                ' '<---->' runs the copy pass twice. First source to target, then,
                                ' after that pass has finished, target to source.
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisation beginnt:  (" & values(1) & " <----> " & values(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                ' sync_zwei_richtung is only set here. As the layout blocks at the
                                ' end show, it does not change which layout is chosen.
                                sync_zwei_richtung = "true"
                                getAllFolders(values(1))
                                GetFileList(values(1), True)
                                Ordnerkopie(values(1), values(2), False)

                                getAllFolders(values(2))
                                GetFileList(values(2), True)
                                ' Return pass: the roles swap, so the target is listed and copied
                                ' back into the source with the same False argument.
                                Ordnerkopie(values(2), values(1), False)
                            End If

                            ' This closing block is written after the three mode checks whichever
                            ' of them matched. An arrow value other than the three known ones runs
                            ' no copy but is still logged as finished successfully.
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisation erfolgreich beendet: Quell-Laufwerk: (" & values(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & values(2) & ")")

                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        End If
                        ' Image 4 and a checked box mark an enabled job whose source exists. This
                        ' also applies when the job was cancelled for a wrong archive password.
                        lvi.ImageIndex = 4
                        lvi.Checked = True

                        ' The same condition as before the copy decides again: a cancelled job is
                        ' not packed, and the log states the reason.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "")
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Archivierung:")
                            datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde nicht in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt. Da anhand Archiveinstellung der Synchronisationsauftrag abgebrochen wurde weil das Archiv-Passwort nicht korrekt war!")
                        Else

                            ' Packing after the copy needs a settings file named 'Archiv_' plus
                            ' the backupset file name in the program folder, for example
                            ' 'Archiv_Standard.txt'. Without it this step is skipped and nothing
                            ' is logged.
                            If System.IO.File.Exists(Application.StartupPath & "\" & "Archiv_" & Parameter1) Then
                                'Message Archivdatei gelesen
                                ArchivDateiRead(Parameter1)

                                Dim ZielverzName As String

                                ' The name is built the same way as in the extraction step, so the
                                ' zip unpacked at the start of a job and the zip written here
                                ' share one path.
                                ZielverzName = System.IO.Path.GetFileNameWithoutExtension(values(2))

                                ' Packing runs only when archiv_backupset1 equals True. Otherwise
                                ' the archive settings are read again but nothing is packed or
                                ' logged.
                                If archiv_backupset1 = True Then
                                    If System.IO.File.Exists(Application.StartupPath & "\Ionic.Zip.dll") Then

                                        ZipPackDirectoryPath = values(2) 'Archiv Verzeichnis setzen (Zielverzeichnis)
                                        ZipPackPasswort = archiv_backupset2 'Archiv Passwort setzen
                                        ' ZipPackArchivPathName is set to an empty string before
                                        ' each pack, so no value left over from elsewhere reaches
                                        ' ZipPack_module.
                                        ZipPackArchivPathName = ""
                                        ' The destination file lies inside the folder being
                                        ' packed. For 'D:\Sicherung' this is
                                        ' 'D:\Sicherung\Sicherung.zip', the same file the next run
                                        ' unpacks at the start of the job.
                                        ZipPackDestinationFile = values(2) & "\" & ZielverzName & ".zip"

                                        frmProgress.Show()

                                        frmProgress.Label1.Text = frmProgress.Label1.Text & " Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wird jetzt in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt."

                                        frmProgress.Text = frmProgress.Label1.Text
                                        frmProgress.Height = 25
                                        frmProgress.Width = 1000
                                        frmProgress.Left = 0
                                        frmProgress.Top = 0
                                        frmProgress.TopMost = True
                                        ' ZipPack_module gets the folder, the password, the empty
                                        ' archive path name and the destination file. When it
                                        ' returns, the log records that the content was packed.
                                        ZipPack_module(ZipPackDirectoryPath, ZipPackPasswort, ZipPackArchivPathName, ZipPackDestinationFile)
                                        'Loginfo
                                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "")
                                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Archivierung:")
                                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt.")
                                        ' The progress strip closes after the packing log lines,
                                        ' just as after extraction.
                                        frmProgress.Close()
                                    Else
                                        ' When the DLL is missing, only a notice is logged, and
                                        ' the job end block below still follows.
                                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://downloads.synctool.example/Ionic.Zip.zip")
                                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                    End If
                                End If
                            End If
                        End If
                        ' This end block is written for every enabled job whose source exists,
                        ' including cancelled ones, and it reports the job as successfully
                        ' finished in each of those cases.
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisationsauftrag erfolgreich beendet: Quell-Laufwerk: (" & values(1) & ") Ziel-Laufwerk: (" & values(2) & ")")
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        ' Resetting PasswortZipFalsch at the end of each enabled job stops one
                        ' job's wrong-password result from cancelling or relabelling the next job.
                        ' Disabled and missing-source lines never reach this reset, and they do
                        ' not read the value either.
                        PasswortZipFalsch = ""
                    Else
                        ' A disabled job is unchecked with image 1 and leaves no trace in the log.
                        lvi.ImageIndex = 1
                        lvi.Checked = False
                    End If
                Else
                    ' Missing source: image 3, unchecked. The job is logged as started and then as
                    ' ended with a warning, and no archive or copy step runs.
                    lvi.ImageIndex = 3
                    lvi.Checked = False
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & values(1) & ") Ziel-Laufwerk: (" & values(2) & ")")
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "Achtung! Synchronisationsauftrag wurde beendet weil Quellverzeichnis nicht existiert: Quell-Laufwerk: (" & values(1) & ") Ziel-Laufwerk: (" & values(2) & ")")
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                    datei_schreiben(Application.StartupPath & "\log_" & Log_Name & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

                End If

                ' The item is added at the end of each iteration, so the list follows file order.
                ' The list is not cleared in this routine, so entries are added to whatever
                ' frmBackup.ListView1 already holds.
                frmBackup.ListView1.Items.Add(lvi)

            Loop
            ' On the normal path the reader is closed here. The Finally block then calls Close
            ' again, which a StreamReader accepts without error.
            StreamReader.Close()

        Finally
            'Selbst wenn eine subroutine ein Error retouniert wird der Reader sicher geschlossen
            'durch den finally block
            If StreamReader IsNot Nothing Then StreamReader.Close()
        End Try

        'Synchronisation_____________________________________________________________________________________________________________________________/ Ende
        'Synchronisationsbericht schreiben

        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Maximum
        ' The labels show the counters as the jobs left them. Assigning a number to Text works
        ' through the implicit conversion that Option Strict Off allows.
        frmStatus.LabelAnzVerzKopiert.Text = zählerVerzeichnis
        frmStatus.LabelAnzFileKopiert.Text = zählerDateien
        frmStatus.LabelAnzVerzBereinigung.Text = zählerVerzeichnisBereinigung
        frmStatus.LabelAnzFileBereinigung.Text = zählerDateienBereinigung

        '*****************************************************************************************************
        'Synchronisationsdauer berechnen
        '*****************************************************************************************************
        Dim Ausgabezeit1, Ausgabedatum1 As String
        ' End time and date are captured after the labels are filled, in the same formats as the
        ' start values, so both pairs can be parsed with one pattern.
        Ausgabezeit1 = Format(Now(), "HH:mm:ss")
        Ausgabedatum1 = Format(Now(), "dd.MM.yyyy")
        Dim Dauervar2 As Long
        Dim Dauervar3, Log_Name2 As String
        ' Date and time are joined and parsed with the fixed pattern 'dd.MM.yyyy HH:mm:ss', so a
        ' run that crosses midnight still gets a positive difference. Example: start '10:00:00'
        ' and end '10:15:00' on the same day give 900 seconds.
        Dauervar2 = DateDiff("s", Date.ParseExact(Ausgabedatum & " " & Ausgabezeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(Ausgabedatum1 & " " & Ausgabezeit1, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
        Dauervar3 = Dauervar2 & " Sekunden"
        ' Up to 600 seconds the duration stays in seconds. Above that, DateDiff is computed again
        ' in minutes, so 900 seconds becomes '15 Minuten' while exactly 600 remains '600
        ' Sekunden'.
        If Dauervar2 > 600 Then
            Dauervar2 = DateDiff("n", Date.ParseExact(Ausgabedatum & " " & Ausgabezeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(Ausgabedatum1 & " " & Ausgabezeit1, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
            Dauervar3 = Dauervar2 & " Minuten"
        End If

        ' The log name is derived again from Parameter1 and equals Log_Name, so the report goes
        ' into the same log file as the header and the job lines.
        Log_Name2 = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        Dim Logdateiname2 As String = Application.StartupPath & "\log_" & Log_Name2 & ".txt"
        ' Append mode adds the report after everything the jobs wrote. writerzus is reused with a
        ' new stream on the same path.
        Dim fs As New FileStream(Logdateiname2, FileMode.Append)
        writerzus = New StreamWriter(fs, System.Text.Encoding.Default)
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writerzus.WriteLine("Synchronisationsbericht:")
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        ' Report lines use 'name; value' pairs, unlike the header, which uses 'name: value'.
        writerzus.WriteLine("Datum; " & Ausgabedatum1)
        writerzus.WriteLine("Uhrzeit; " & Ausgabezeit1)
        writerzus.WriteLine("Synchronisationszeit; " & Dauervar3)
        writerzus.WriteLine("Anzahl Verzeichnisse kopiert; " & zählerVerzeichnis)
        writerzus.WriteLine("Anzahl Dateien kopiert; " & zählerDateien)
        writerzus.WriteLine("Anzahl Verzeichnisse bereinigt; " & zählerVerzeichnisBereinigung)
        writerzus.WriteLine("Anzahl Dateien bereinigt; " & zählerDateienBereinigung)
        ' The overwritten-file count appears only in this report and in the status window title,
        ' not in the history line or the mail text.
        writerzus.WriteLine("Anzahl Dateien überschrieben; " & zählerDateienÜberschrieben)
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writerzus.WriteLine("Dateien die durch den Filter von der Synchronisation ausgeschlossen wurden:")
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        ' The four filter counters are reported here and in the history line, but not in the mail
        ' text.
        writerzus.WriteLine("Dateien entsprechen dem Filter und wurden nicht kopiert; " & zählerDateienFilter)
        writerzus.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht kopiert oder gelöscht; " & zählerVerzeichnisFilter)
        writerzus.WriteLine("Dateien entsprechen dem Filter und wurden nicht bereinigt; " & zählerDateienBereinigungFilter)
        writerzus.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht bereinigt; " & zählerVerzeichnisBereinigungFilter)
        writerzus.WriteLine("Synchronisationsbericht ende")
        writerzus.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writerzus.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        writerzus.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        ' Closing the writer releases the log before the log buttons below check whether the file
        ' exists.
        writerzus.Close()

        'Synchronisationsbericht Ende
        'Verlaufsdbericht
        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
        'Verlaufsdbericht
        sync_verlauf_Write()
        ' sync_verlauf_Write is called first, then one history line is added to sync_verlauf.txt.
        ' The start values appear in it as time first, then date, and copy and cleanup counts are
        ' paired with ' / '.
        datei_schreiben(Application.StartupPath & "\sync_verlauf.txt", "Backupsetname (" & Parameter1 & "); Synchronisationstyp (CMD Parameter Standardbackupset); Synchronisation gestartet datum / Uhrzeit (" & Ausgabezeit & " / " & Ausgabedatum & "); Synchronisationsdauer (" & Dauervar3 & "); Verzeichnis kopiert / Gelöscht-Bereinigt (" & zählerVerzeichnis & " / " & zählerVerzeichnisBereinigung & "); Datei Kopiert / Gelöscht-Bereinigt (" & zählerDateien & " / " & zählerDateienBereinigung & "); Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerVerzeichnisFilter & " / " & zählerVerzeichnisBereinigungFilter & "); Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerDateienFilter & " / " & zählerDateienBereinigungFilter & ")")
        'Button Logdatei anzeigen einschalten
        Dim LogName As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        ' The log button and both menu items follow whether the log file exists right now. It was
        ' created at the start of this run, so normally they end up enabled.
        If System.IO.File.Exists(Application.StartupPath & "\log_" & LogName & ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
        End If

        'Progresse Form anpassen wenn eine Synchronisation mit Zwei-Richtung aktiviert ist.
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "true" Then
            ' The four flag combinations lead to just two layouts. With bereinigung_aktiv 'true'
            ' the lists are narrowed to 287, ProgressBar1 is 20 high and the cleanup labels are
            ' shown; with 'false' the lists are 599 wide, ProgressBar1 is 44 high and those labels
            ' are hidden. sync_zwei_richtung does not affect the result, and exactly one block
            ' applies because each flag is only ever 'true' or 'false' here.
            frmStatus.GroupBox2.Text = "Status für Kopier und Bereinigungsvorgang von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert / Bereinigt)."
            frmStatus.Label10.Visible = True
            frmStatus.ProgressBar1.Height = 20
            frmStatus.ListBox1.Width = 287
            frmStatus.ListBox2.Width = 287
            frmStatus.ListBox3.Width = 287
            frmStatus.ListBox4.Width = 287
            frmStatus.Label5.Visible = True
            frmStatus.Label6.Visible = True
            frmStatus.Label7.Visible = True
            frmStatus.Label8.Visible = True
            frmStatus.LabelAnzVerzZiel.Visible = True
            frmStatus.LabelAnzFileZiel.Visible = True
            frmStatus.LabelAnzVerzBereinigung.Visible = True
            frmStatus.LabelAnzFileBereinigung.Visible = True

        End If
        'Progresse Form anpassen wenn eine Synchronisation mit Zwei-Richtung NICHT aktiviert ist.
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "false" Then
            ' Same layout as the block above. A run gets here when it used '----> x' lines but no
            ' '<---->' line.
            frmStatus.GroupBox2.Text = "Status für Kopier und Bereinigungsvorgang von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert / Bereinigt)."
            frmStatus.Label10.Visible = True
            frmStatus.ProgressBar1.Height = 20
            frmStatus.ListBox1.Width = 287
            frmStatus.ListBox2.Width = 287
            frmStatus.ListBox3.Width = 287
            frmStatus.ListBox4.Width = 287
            frmStatus.Label5.Visible = True
            frmStatus.Label6.Visible = True
            frmStatus.Label7.Visible = True
            frmStatus.Label8.Visible = True
            frmStatus.LabelAnzVerzZiel.Visible = True
            frmStatus.LabelAnzFileZiel.Visible = True
            frmStatus.LabelAnzVerzBereinigung.Visible = True
            frmStatus.LabelAnzFileBereinigung.Visible = True

        End If
        'Progresse Form anpassen wenn eine Synchronisation bereinigung_aktiv = "false" und mit Zwei-Richtung aktiviert ist.
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "true" Then
            ' Copy-only layout with wide lists and hidden cleanup labels. A run gets here when it
            ' used '<---->' lines but no '----> x' line.
            frmStatus.GroupBox2.Text = "Status für Kopier von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert)."
            frmStatus.Label10.Visible = False
            frmStatus.ProgressBar1.Height = 44
            frmStatus.ListBox1.Width = 599
            frmStatus.ListBox2.Width = 599
            frmStatus.ListBox3.Width = 599
            frmStatus.ListBox4.Width = 599
            frmStatus.Label5.Visible = False
            frmStatus.Label6.Visible = False
            frmStatus.Label7.Visible = False
            frmStatus.Label8.Visible = False
            frmStatus.LabelAnzVerzZiel.Visible = False
            frmStatus.LabelAnzFileZiel.Visible = False
            frmStatus.LabelAnzVerzBereinigung.Visible = False
            frmStatus.LabelAnzFileBereinigung.Visible = False

        End If
        'Progresse Form anpassen wenn eine Synchronisation bereinigung_aktiv = "false" und mit Zwei-Richtung NICHT aktiviert ist.
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "false" Then
            ' Same copy-only layout, for runs that used only '---->' lines, had no enabled job, or
            ' had an empty backupset file.
            frmStatus.GroupBox2.Text = "Status für Kopier von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert)."
            frmStatus.Label10.Visible = False
            frmStatus.ProgressBar1.Height = 44
            frmStatus.ListBox1.Width = 599
            frmStatus.ListBox2.Width = 599
            frmStatus.ListBox3.Width = 599
            frmStatus.ListBox4.Width = 599
            frmStatus.Label5.Visible = False
            frmStatus.Label6.Visible = False
            frmStatus.Label7.Visible = False
            frmStatus.Label8.Visible = False
            frmStatus.LabelAnzVerzZiel.Visible = False
            frmStatus.LabelAnzFileZiel.Visible = False
            frmStatus.LabelAnzVerzBereinigung.Visible = False
            frmStatus.LabelAnzFileBereinigung.Visible = False

        End If


        '_____________________________________E_M_A_I_L___START_____________________________________
        'Email senden
        '_______________________________________________________________________________________________________________________________________________________________________________
        'Mail Setting für das 1. This Backupsets (12. Backupset) werden eingelesen_____________________________________
        AppSetRead()
        ' Settings are loaded again right before mailing. config_backupset1 set to 'True' turns
        ' mail on; the slots config_backupset5 through config_backupset24 are checked one by one
        ' below.
        ConfigBackupRead()
        If config_backupset1 = "True" Then
            ' An empty slot takes the empty Then branch and is skipped. A filled slot takes the
            ' Else branch and gets its own Email_Sync call.
            If config_backupset5 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' Example text: 'Synchronisation-Info: Synchronisationszeit: 15 Minuten ¦ Anzahl
                ' Verzeichnisse kopiert: 3 ¦ ...', ending with config_backupset3 after the arrow.
                ' config_backupset2, config_backupset4, the line_ values and the final False are
                ' passed unchanged to every call, and only the third argument differs.
                Email_Sync(line_17, line_18, config_backupset5, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Slot config_backupset6: handled exactly like slot 5, including the empty check.
            If config_backupset6 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' Nachrichtentext is built again, identically, before each send, so the mail text
                ' does not depend on which of the earlier slots were filled.
                Email_Sync(line_17, line_18, config_backupset6, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset7 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' Slot config_backupset7. Each send is a separate call, so one recipient's mail
                ' goes out before the next slot is checked.
                Email_Sync(line_17, line_18, config_backupset7, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset8 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset8, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset9 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset9, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset10 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' Slot config_backupset10. Every slot reads the counters as they were after the
                ' report, so all recipients get the same figures.
                Email_Sync(line_17, line_18, config_backupset10, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset11 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset11, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset12 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset12, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset13 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset13, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset14 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' Slot config_backupset14, same handling as the other slots.
                Email_Sync(line_17, line_18, config_backupset14, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset15 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset15, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset16 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset16, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset17 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset17, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset18 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' Slot config_backupset18, same handling as the other slots.
                Email_Sync(line_17, line_18, config_backupset18, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset19 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset19, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset20 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset20, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset21 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset21, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset22 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' Slot config_backupset22, same handling as the other slots.
                Email_Sync(line_17, line_18, config_backupset22, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset23 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                Email_Sync(line_17, line_18, config_backupset23, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset24 = "" Then
            Else
                'Neu Mail Setting in neuem Versands system eingelesen werden und versänden___________________________________E_M_a_i_l_d_a_t_E_N_
                Nachrichtentext = "Synchronisation-Info: Synchronisationszeit: " & Dauervar3 & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3

                ' config_backupset24 is the last of the twenty slots (5 through 24) read by this
                ' routine. After it, only the main window's WindowState is set back to Normal.
                Email_Sync(line_17, line_18, config_backupset24, config_backupset2, Nachrichtentext, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

        End If
        'Mail Setting für das 1. This Backupsets (12. Backupset) werden eingelesen_____________________________________E N D E

        frmBackup.WindowState = FormWindowState.Normal
    End Sub

End Module
