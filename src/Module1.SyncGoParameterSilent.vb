' Runs one backup set from start to finish without user input. It reads the set's project file
' line by line, syncs each enabled entry in the direction its arrow field names, and writes
' everything to a log file named after the set. Around each sync it can unpack a
' password-protected ZIP in the target and pack it again afterwards. Counters and flags live at
' module level: the copy and cleanup helpers fill them, and this code resets them first and reads
' them at the end. That end phase covers the summary report, the history line, the status window
' layout and the optional notification mails. Option Compare Text makes every string = test here
' case-insensitive, so "true", "True" and "TRUE" all match.
Option Compare Text
Imports System.IO 'wird fürs schreiben in eine Datei benötigt  (Import)
Imports Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.Windows.Forms.ListView
Imports System.Media
Imports Microsoft.Win32

Partial Module Module1

    ''' <summary>
    ''' Drives a whole run from the backup-set file name in Parameter1. The order is fixed: reset
    ''' the counters, create a fresh log, process every project line, then write the report and
    ''' history, adjust the windows and send mail. The project file must sit in the program
    ''' directory. The reader is wrapped in Try/Finally with no Catch, so a missing or unreadable
    ''' file throws out of this method and none of the report, history or mail steps run.
    ''' </summary>
    Sub SyncGoParameterSilent()
        ' Called here and again just before the mail step, so the mail step works with freshly
        ' read values.
        AppSetRead()
        ' The counters are module-level and not local, so without this reset they would carry
        ' totals over from an earlier run. The copy and cleanup helpers raise them during the
        ' loop, and the report, status labels, history line and mail text read them afterwards.
        zählerVerzeichnis = 0
        zählerVerzeichnisFilter = 0
        zählerDateien = 0
        zählerDateienFilter = 0
        zählerDateienÜberschrieben = 0
        zählerVerzeichnisBereinigung = 0
        zählerVerzeichnisBereinigungFilter = 0
        zählerDateienBereinigung = 0
        zählerDateienBereinigungFilter = 0
        ' These string flags stay "false" unless at least one mirror ("----> x") or two-way
        ' ("<---->") entry runs. A single such entry among several one-way entries is enough to
        ' switch the final status layout.
        bereinigung_aktiv = "false"
        sync_zwei_richtung = "false"
        ' The status window is cleared before it is shown, so its lists and bars reflect only this
        ' run's entries.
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
        frmStatus.Show()
        Dim LesenDatei As StreamReader
        Dim logdatei_lesen As String
        Dim zeile As String
        Dim Datenfelder() As String
        ' Start date and time are kept as formatted strings. They go into the log header and the
        ' history line, and are later parsed back with the same dd.MM.yyyy HH:mm:ss pattern to
        ' compute the duration.
        Dim StartTime As String = Format(DateTime.Now, "HH:mm:ss")
        Dim StartDate As String = Format(DateTime.Now, "dd.MM.yyyy")
        Dim BackupsetNameTimeFile As String
        ' The log name uses the set name without its extension. For example, Parameter1 "Set1.txt"
        ' gives the log file log_Set1.txt in the program directory.
        Dim Autoset_log_BackupsetNameNoFileext As String = Path.GetFileNameWithoutExtension(Parameter1)
        'Wenn die Log Datei vorhanden ist, dann wird die Datei geleert.
        Dim SW_Neu As StreamWriter
        ' CreateText makes the file or truncates an existing one, and the writer is closed at
        ' once. Its only effect is that each run starts with an empty log instead of appending to
        ' the previous run's entries.
        SW_Neu = System.IO.File.CreateText(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt")
        SW_Neu.Close()
        logdatei_lesen = Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt"
        'Das hinzufügen von Daten in eine Datei.
        Dim LogDateiFileStream As New FileStream(logdatei_lesen, FileMode.Append)
        Dim LogDateiSw As New StreamWriter(LogDateiFileStream, System.Text.Encoding.Default)
        LogDateiSw.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        LogDateiSw.WriteLine("Logdatei von Backupset: " & Parameter1 & " (Synchronisation über CommandLine - Parameter - gestartet.)")
        LogDateiSw.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        LogDateiSw.WriteLine("Datum: " & StartDate)
        LogDateiSw.WriteLine("Uhrzeit: " & StartTime)
        LogDateiSw.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        LogDateiSw.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        LogDateiSw.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        ' The header stream is closed before the loop. From here on every log line is appended
        ' through datei_schreiben using the same path, and the summary at the end reopens the file
        ' with a new stream.
        LogDateiSw.Close()
        'Die Projektdatei lesen und Zeilen parsen um zu prüfen ob alle Verzeichnisse existieren.
        Try
            ' The project file name is taken relative to the program directory. Each line holds
            ' semicolon-separated fields: field 0 is the direction arrow, 1 the source directory,
            ' 2 the target directory and 3 the enabled flag.
            LesenDatei = New StreamReader(Application.StartupPath + "\" + Parameter1, System.Text.Encoding.Default)
            LesenDatei.BaseStream.Seek(0, SeekOrigin.Begin)

            ' Daten auslesen
            Do While LesenDatei.Peek() > -1
                zeile = LesenDatei.ReadLine ' Text bis zum Zeilenende-Zeichen aus Datei einlesen
                ' Every line needs at least four fields: arrow;source;target;enabled. A blank or
                ' shorter line is skipped and adds no item to the list.
                Datenfelder = Split(zeile, ";")
                If Datenfelder.Length < 4 Then Continue Do
                ' The list item shows source, arrow and target in that order. For example,
                ' "C:\Data;---->;D:\Backup" gives the text "C:\Data ----> D:\Backup". The item is
                ' built before any checks, so disabled entries and entries with a missing source
                ' still appear in the list.
                Dim liste As New ListViewItem(Datenfelder(1) + " " + Datenfelder(0) + " " + Datenfelder(2))
                ' This is assigned for every line with enough fields, including disabled ones.
                ' After the loop it holds the target of the last such line.
                Backupverzeichnis_Ziel_modul = (Datenfelder(2)) 'für die Archivierung wird das Ziel-Verzeichnis weiter gegeben für die Variable Backupverzeichnis_Ziel_modul.
                ' Only the source directory is checked here; a missing target does not stop the
                ' entry at this point. A missing source skips the whole entry, archive steps
                ' included, and logs the abort notice in the Else branch.
                If Directory.Exists(Datenfelder(1)) Then 'Prüfung ob Verzeichnisse existieren
                    ' Option Compare Text makes "true" and "TRUE" count as enabled too. Any other
                    ' value, including an empty field, marks the entry red and unchecked and
                    ' writes nothing to the log.
                    If Datenfelder(3) = "True" Then
                        ' The arrow is kept in a module-level field. It chooses the sync branch
                        ' below and is repeated in the completion and abort log lines.
                        SyncPfeil = Datenfelder(0)
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" + Datenfelder(1) + ") Ziel-Laufwerk: (" + Datenfelder(2) + ")")
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")

                        'Hier wird gecheckt ob die Archivfunktion anzuwenden ist.
                        'Lesen (Archiv ja uns Archiv-Passwort)
                        Call ArchivDateiRead(Parameter1) ' archiv_backupset2 enthält das Passwort
                        ' The archive is named after the last segment of the target path, with any
                        ' extension-like suffix dropped. For example, target "D:\Backup\Docs"
                        ' gives the archive "D:\Backup\Docs\Docs.zip", and a folder "Data.v2"
                        ' gives "Data.zip".
                        Dim ZielLaufwerkName As String = Path.GetFileNameWithoutExtension(Datenfelder(2)) ' Planlaufwerk aus Projektdatei extrahieren
                        ' These module-level fields are the inputs for ZipExtract_module. They are
                        ' refilled from the current line each time, so one entry's archive
                        ' settings never reach another entry.
                        ZipPackDirectoryPath = Datenfelder(2)
                        ZipPackPasswort = archiv_backupset2
                        ZipPackDestinationFile = Datenfelder(2) + "\" + ZielLaufwerkName + ".zip"
                        NoFilextendZipLogFile = Path.GetFileNameWithoutExtension(Parameter1)

                        'Archivieruen und Exteahieren
                        If File.Exists(ZipPackDestinationFile) Then 'wenn Archivdatei existiert wird sie extrahiert
                            ' Extraction depends on Ionic.Zip.dll being present next to the
                            ' program. Without it only a notice goes to the log and syncing goes
                            ' ahead with the archive still packed.
                            If File.Exists(System.Windows.Forms.Application.StartupPath + "\Ionic.Zip.dll") Then
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Archivierung:")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Die Archivdatei (" + ZipPackDestinationFile + ") wird in das Ziellaufwerk extrahiert: (" + Datenfelder(2) + ")")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "")
                                ' The progress window is placed as a 1000-pixel-wide,
                                ' 25-pixel-high strip in the top-left corner, kept above other
                                ' windows. Its caption repeats the label text so the message can
                                ' still be read at that small height.
                                frmProgress.Show()
                                frmProgress.Label1.Text = frmProgress.Label1.Text + " Die Archivdatei (" + ZipPackDestinationFile + ") wird jetzt in das Ziellaufwerk extrahiert: (" + Datenfelder(2) + ")"
                                frmProgress.Text = frmProgress.Label1.Text
                                frmProgress.Height = 25
                                frmProgress.Width = 1000
                                frmProgress.Left = 0
                                frmProgress.Top = 0
                                frmProgress.TopMost = True

                                ' After this call PasswortZipFalsch signals the outcome. An empty
                                ' string is logged as a successful extraction; any other value is
                                ' logged as a wrong password, and the value "1" is tested below to
                                ' abort the entry.
                                ZipExtract_module(ZipPackDestinationFile, ZipPackDirectoryPath, ZipPackPasswort)

                                NoFilextendZipLogFile = Path.GetFileNameWithoutExtension(Parameter1)
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Archivierung:")
                                If PasswortZipFalsch = "" Then
                                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Die Archiv-Datei  (" + ZipPackDestinationFile + ")  wurde erfolgreich extrahiert.")
                                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "")
                                Else
                                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Die Archiv-Datei  (" + ZipPackDestinationFile + ")  wurde nicht extrahiert weil das Passwort nicht korrekt war.")
                                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "")
                                End If

                                ' The progress window is closed whatever the outcome, once the
                                ' result has been logged.
                                frmProgress.Close()
                            Else
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://downloads.example/downloads/Ionic.Zip.zip")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")

                            End If
                        End If
                        ' An entry is aborted only when the password was wrong ("1") and the
                        ' archive settings require aborting in that case (archiv_backupset3,
                        ' compared case-insensitively). Otherwise the sync runs even after a
                        ' failed extraction.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisation wurde anhand der Archiveinstellung abgebrochen, weil das Archiv-Passwort nicht korrekt ist.: Quell-Laufwerk: (" + Datenfelder(1) + ") " + SyncPfeil + " Ziel-Laufwerk: (" + Datenfelder(2) + ")")
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        Else
                            ' Mirror mode first copies source to target, then runs the cleanup
                            ' pass. The cleanup helpers get the target as their first argument and
                            ' the source as their second, the reverse of the copy call. Setting
                            ' bereinigung_aktiv to "true" here makes the status window show the
                            ' cleanup counters at the end.
                            If SyncPfeil = "----> x" Then 'lösche Ziel-Verzeichnis
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisation beginnt:  (" + Datenfelder(1) + " ----> x " + Datenfelder(2) + ")")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                bereinigung_aktiv = "true"
                                ' Every direction uses the same three calls in this order: folder
                                ' collection, file list, then Ordnerkopie from the first path to
                                ' the second. The cleanup variants follow the same pattern.
                                getAllFolders(Datenfelder(1))
                                GetFileList(Datenfelder(1), True)
                                Ordnerkopie(Datenfelder(1), Datenfelder(2), False) ' Ordner kopieren
                                getAllFoldersBereinigung(Datenfelder(2))
                                GetFileListBereinigung(Datenfelder(2), True)
                                OrdnerkopieBereinigung(Datenfelder(2), Datenfelder(1), False) ' Ordner löschen im Ziel-Verzeichnis ist aber quelle
                            End If

                            ' One-way mode runs only the source-to-target copy sequence. It sets
                            ' neither flag, so it adds no cleanup columns to the status layout.
                            If SyncPfeil = "---->" Then
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisation beginnt:  (" + Datenfelder(1) + " ----> " + Datenfelder(2) + ")")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                getAllFolders(Datenfelder(1))
                                GetFileList(Datenfelder(1), True)
                                Ordnerkopie(Datenfelder(1), Datenfelder(2), False)
                            End If
                            ' Two-way mode runs the copy sequence twice with the roles swapped.
                            ' The second pass starts only after the first has finished, so it
                            ' scans the target including whatever the first pass just copied
                            ' there.
                            If SyncPfeil = "<---->" Then
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisation beginnt:  (" + Datenfelder(1) + " <----> " + Datenfelder(2) + ")")
                                datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                ' This flag records that a two-way entry ran. The end-of-run
                                ' layout checks it together with bereinigung_aktiv.
                                sync_zwei_richtung = "true"
                                ' Öffnet Schnittstelle zum Ordnervergleich Funktion Quell-Verzeichnis
                                getAllFolders(Datenfelder(1))
                                GetFileList(Datenfelder(1), True)
                                Ordnerkopie(Datenfelder(1), Datenfelder(2), False)
                                getAllFolders(Datenfelder(2))
                                GetFileList(Datenfelder(2), True)
                                Ordnerkopie(Datenfelder(2), Datenfelder(1), False)
                            End If
                            ' This completion line is written for any arrow value, including one
                            ' that matches none of the three branches and therefore ran no copy
                            ' step.
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisation erfolgreich beendet: Quell-Laufwerk: (" + Datenfelder(1) + ") " + SyncPfeil + " Ziel-Laufwerk: (" + Datenfelder(2) + ")")
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        End If
                        ' Green and checked is set for every enabled entry whose source exists,
                        ' including one that was aborted over a wrong archive password. The log is
                        ' the only place the abort is recorded.
                        liste.ImageIndex = 4 'Grünes Symbol
                        liste.Checked = True 'Setzt das Kontrollkästchen in die Listview
                        ' This is the same abort condition as above. When it holds, packing is
                        ' skipped as well and the log says why, so the target is left unpacked.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "")
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Archivierung:")
                            datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" + ZipPackDirectoryPath + ")  wurde nicht in die Archivdatei  (" + ZipPackDestinationFile + ")  verpackt. Da anhand Archiveinstellung der Synchronisationsauftrag abgebrochen wurde weil das Archiv-Passwort nicht korrekt war!")
                        Else
                            ' Packing needs a settings file named "Archiv_" plus the set file name
                            ' in the program directory. For example, Parameter1 "Set1.txt" needs
                            ' "Archiv_Set1.txt". Without that file nothing is packed, even if
                            ' extraction took place earlier.
                            If File.Exists(Application.StartupPath + "\Archiv_" + Parameter1) Then
                                'Lesen (Archiv ja uns Archiv-Passwort)
                                Call ArchivDateiRead(Parameter1) ' archiv_backupset2 enthält das Passwort
                                Dim ZielLaufwerkNameArchiv As String = Path.GetFileNameWithoutExtension(Datenfelder(2)) ' Planlaufwerk aus Projektdatei extrahieren
                                'Archivierung anwenden um in die ZIP-Datei zu verpacken und zu Kryptieren
                                If archiv_backupset1 = True Then
                                    If File.Exists(System.Windows.Forms.Application.StartupPath + "\Ionic.Zip.dll") Then
                                        ZipPackDirectoryPath = Datenfelder(2)
                                        ZipPackPasswort = archiv_backupset2
                                        ' The archive path name is passed empty, and the
                                        ' destination is built exactly as for extraction. What
                                        ' this run packs is therefore the file the next run finds
                                        ' and unpacks before syncing.
                                        ZipPackArchivPathName = ""
                                        ZipPackDestinationFile = Datenfelder(2) + "\" + ZielLaufwerkNameArchiv + ".zip"
                                        'verpacke in ZIP-Datei
                                        frmProgress.Show()
                                        frmProgress.Label1.Text = frmProgress.Label1.Text + " Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" + ZipPackDirectoryPath + ")  wird jetzt in die Archivdatei  (" + ZipPackDestinationFile + ")  verpackt."
                                        frmProgress.Text = frmProgress.Label1.Text
                                        frmProgress.Height = 25
                                        frmProgress.Width = 1000
                                        frmProgress.Left = 0
                                        frmProgress.Top = 0
                                        frmProgress.TopMost = True
                                        ' Packing runs after all copy and cleanup steps for the
                                        ' entry, so the archive reflects the target as the sync
                                        ' left it.
                                        Call ZipPack_module(ZipPackDirectoryPath, ZipPackPasswort, ZipPackArchivPathName, ZipPackDestinationFile)
                                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "")
                                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Archivierung:")
                                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" + ZipPackDirectoryPath + ")  wurde in die Archivdatei  (" + ZipPackDestinationFile + ")  verpackt.")
                                        ' As with extraction, the progress window is closed only
                                        ' after the outcome has been logged.
                                        frmProgress.Close()
                                    Else
                                        ' The missing-DLL notice here matches the one written
                                        ' during extraction, so a run without the library leaves
                                        ' the notice in the log for both the unpack and the pack
                                        ' step.
                                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://downloads.example/downloads/Ionic.Zip.zip")
                                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                    End If
                                End If
                            End If
                        End If
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisationsauftrag erfolgreich beendet: Quell-Laufwerk: (" + Datenfelder(1) + ") Ziel-Laufwerk: (" + Datenfelder(2) + ")")
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")

                        'Abschnitt in die Logdatei als Trennung
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        ' The wrong-password marker is cleared at the end of each enabled entry. A
                        ' failed password therefore affects only the entry that produced it, and
                        ' the next entry starts with a clean flag.
                        PasswortZipFalsch = ""
                    Else
                        ' A disabled entry gets the red icon, stays unchecked and leaves no trace
                        ' in the log.
                        liste.ImageIndex = 1 'Rotes Symbol
                        liste.Checked = False 'Setzt das Kontrollkästchen in die Listview leer
                    End If
                Else
                    ' A missing source gets the black icon. Its log block opens like a normal
                    ' entry and then records that the entry was ended because the source does not
                    ' exist; no archive or copy step runs.
                    liste.ImageIndex = 3 ' Schwarz Symbol
                    liste.Checked = False 'Setzt das Kontrollkästchen in die Listview leer
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" + Datenfelder(1) + ") Ziel-Laufwerk: (" + Datenfelder(2) + ")")
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "Achtung! Synchronisationsauftrag wurde beendet weil Quellverzeichnis nicht existiert: Quell-Laufwerk: (" + Datenfelder(1) + ") Ziel-Laufwerk: (" + Datenfelder(2) + ")")
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                    datei_schreiben(Application.StartupPath + "\log_" + Autoset_log_BackupsetNameNoFileext + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                End If
                ' The item is appended to the main window's list without clearing it first. Every
                ' line with at least four fields adds exactly one item, whatever its outcome.
                frmBackup.ListView1.Items.Add(liste)
            Loop
            ' On a normal exit the reader is closed here and again in Finally; closing a
            ' StreamReader twice is tolerated. Finally also closes it when an exception leaves the
            ' loop.
            LesenDatei.Close()
        Finally
            If LesenDatei IsNot Nothing Then LesenDatei.Close()
        End Try

        ' The second bar is forced to its maximum to show completion, whatever value the helpers
        ' left it at.
        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Maximum
        ' Only the copied and cleaned-up counts go to these labels. The overwritten and filter
        ' counters appear only in the log report and the history line.
        frmStatus.LabelAnzVerzKopiert.Text = zählerVerzeichnis
        frmStatus.LabelAnzFileKopiert.Text = zählerDateien
        frmStatus.LabelAnzVerzBereinigung.Text = zählerVerzeichnisBereinigung
        frmStatus.LabelAnzFileBereinigung.Text = zählerDateienBereinigung

        ' Evaluate endTime and elapsedTime.
        Dim EndTime As String = Format(DateTime.Now, "HH:mm:ss")
        Dim EndDate As String = Format(DateTime.Now, "dd.MM.yyyy")
        ' Both strings are parsed back with the dd.MM.yyyy HH:mm:ss pattern they were formatted
        ' with. The date part lets a run cross midnight: 23:59:50 to
        ' 00:00:20 the next day gives 30 seconds. Resolution is one second.
        Dim elapsedTime As Long = DateDiff("s", Date.ParseExact(StartDate + " " + StartTime, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(EndDate + " " + EndTime, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
        ' Durations of up to 600 seconds are reported in seconds. For example, a run from 10:00:00
        ' to 10:09:30 gives "570 Sekunden".
        Dim elapsedTime_sync_dauer As String = elapsedTime & " Sekunden"

        ' Den Timer auf Minuten umstellen anstatt Sekunden.
        If elapsedTime > 600 Then
            elapsedTime = DateDiff("n", Date.ParseExact(StartDate + " " + StartTime, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(EndDate + " " + EndTime, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
            elapsedTime_sync_dauer = elapsedTime & " Minuten"
        End If

        'Informationen in die Log-Datei  schreibenn
        Dim LogNameNoExt As String = Path.GetFileNameWithoutExtension(Parameter1)
        ' This is the same log path as at the start, rebuilt from Parameter1, so the report lands
        ' below the per-entry blocks.
        BackupsetNameTimeFile = Application.StartupPath + "\log_" + LogNameNoExt + ".txt"
        ' Das hinzufügen von Daten in eine Datei.
        Dim fs2 As New FileStream(BackupsetNameTimeFile, FileMode.Append)
        Dim sw2 As New StreamWriter(fs2, System.Text.Encoding.Default)
        ' Passing 0 picks the WriteLine(format, arg) overload, so each text is treated as a
        ' composite format string. None of these texts contain braces, so they print unchanged and
        ' the 0 never appears. A text containing braces would be parsed as a placeholder.
        sw2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        sw2.WriteLine("Synchronisationsbericht:", 0)
        sw2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)

        ' Informationen Daten
        sw2.WriteLine("Datum; " & (EndDate), 0)
        sw2.WriteLine("Uhrzeit; " & (EndTime), 0)
        sw2.WriteLine("Synchronisationszeit; " & elapsedTime_sync_dauer, 0)
        sw2.WriteLine("Anzahl Verzeichnisse kopiert; " & zählerVerzeichnis, 0)
        sw2.WriteLine("Anzahl Dateien kopiert; " & zählerDateien, 0)
        sw2.WriteLine("Anzahl Verzeichnisse bereinigt; " & zählerVerzeichnisBereinigung, 0)
        sw2.WriteLine("Anzahl Dateien bereinigt; " & zählerDateienBereinigung, 0)
        sw2.WriteLine("Anzahl Dateien überschrieben; " & zählerDateienÜberschrieben, 0)
        sw2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        sw2.WriteLine("Dateien die durch den Filter von der Synchronisation ausgeschlossen wurden:", 0)
        sw2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        ' The four filter counters report files and directories the helpers excluded through the
        ' file or directory filters, for both the copy and the cleanup passes.
        sw2.WriteLine("Dateien entsprechen dem Filter und wurden nicht kopiert; " & zählerDateienFilter, 0)
        sw2.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht kopiert oder gelöscht; " & zählerVerzeichnisFilter, 0)
        sw2.WriteLine("Dateien entsprechen dem Filter und wurden nicht bereinigt; " & zählerDateienBereinigungFilter, 0)
        sw2.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht bereinigt; " & zählerVerzeichnisBereinigungFilter, 0)
        sw2.WriteLine("Synchronisationsbericht ende", 0)
        sw2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        sw2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        sw2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        sw2.Close()

        ' Anzahl ins Statusfenster schreiben
        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."

        sync_verlauf_Write()
        ' One history line per run is appended to sync_verlauf.txt in the program directory. It
        ' holds semicolon-separated groups: set name, run type, start time and date, duration, and
        ' the copied, cleaned-up and filtered counts, each as a pair written "a / b".
        datei_schreiben(Application.StartupPath + "\sync_verlauf.txt", "Backupsetname (" & Parameter1 & "); Synchronisationstyp (CMD Parameter silent); Synchronisation gestartet datum / Uhrzeit (" & StartTime & " / " & StartDate & "); Synchronisationsdauer (" & elapsedTime_sync_dauer & "); Verzeichnis kopiert / Gelöscht-Bereinigt (" & zählerVerzeichnis & " / " & zählerVerzeichnisBereinigung & "); Datei Kopiert / Gelöscht-Bereinigt (" & zählerDateien & " / " & zählerDateienBereinigung & "); Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerVerzeichnisFilter & " / " & zählerVerzeichnisBereinigungFilter & "); Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerDateienFilter & " / " & zählerDateienBereinigungFilter & ")")

        'Logdatei öffnen button aktivieren 
        Dim LogNameNoExtCheck As String = Path.GetFileNameWithoutExtension(Parameter1)
        ' The log-file buttons and menu items are enabled only if the log exists. It was created
        ' at the start of the run, so this normally enables them.
        If File.Exists(Application.StartupPath + "\log_" + LogNameNoExtCheck + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
        End If
        'Progressbar Aktualisierung
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "true" Then

            ' The cleanup layout shrinks the four lists to 287 pixels and the first bar to 20
            ' pixels high, which makes room for the cleanup labels and counters.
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
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "false" Then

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
        ' Without a mirror entry the four lists are widened to 599 pixels, the first bar is made
        ' 44 pixels high, and every cleanup label and counter is hidden, whether or not a two-way
        ' entry ran.
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "true" Then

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
        ' This is the pure one-way case, for example only "---->" entries or only disabled ones.
        ' It sets the same narrow-free copy-only layout as the branch above.
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "false" Then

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

        'Email-Server benutzen nach Synchronisation
        AppSetRead()

        ConfigBackupRead()

        ' Mail is sent only when config_backupset1 equals "True" (case-insensitive). Each of the
        ' twenty fields config_backupset5 to config_backupset24 that is not empty triggers one
        ' Email_Sync call; empty fields are skipped.
        If config_backupset1 = "True" Then
            If config_backupset5 = "" Then
            Else
                ' Every call gets the same message text: the duration, the four copy and cleanup
                ' counters, and config_backupset3 appended after "Nachrichtentext: ---->". Only
                ' the third argument changes from one call to the next.
                Email_Sync(line_17, line_18, config_backupset5, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset6 = "" Then
            Else
                ' This follows the same pattern with config_backupset6. If, for example, only
                ' fields 5 and 6 are filled, exactly two calls are made, with identical text.
                Email_Sync(line_17, line_18, config_backupset6, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset7 = "" Then
            Else
                ' Each call runs in turn, so the mails go out one after another in field order,
                ' from 5 to 24.
                Email_Sync(line_17, line_18, config_backupset7, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset8 = "" Then
            Else
                ' The last argument is False in every call, and all other arguments except the
                ' third field are the same, so the calls differ only in which field they pass.
                Email_Sync(line_17, line_18, config_backupset8, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset9 = "" Then
            Else
                ' This follows the same pattern with config_backupset9. The duration string in the
                ' text is the one reported in the log, in either seconds or minutes.
                Email_Sync(line_17, line_18, config_backupset9, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset10 = "" Then
            Else
                ' The counters in the mail text are the final totals over all entries of the set,
                ' not those of a single entry.
                Email_Sync(line_17, line_18, config_backupset10, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset11 = "" Then
            Else
                ' The same call with config_backupset11; an empty value skips it without affecting
                ' the fields that follow.
                Email_Sync(line_17, line_18, config_backupset11, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset12 = "" Then
            Else
                ' The same call with config_backupset12.
                Email_Sync(line_17, line_18, config_backupset12, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset13 = "" Then
            Else
                ' The same call with config_backupset13.
                Email_Sync(line_17, line_18, config_backupset13, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset14 = "" Then
            Else
                ' The same call with config_backupset14.
                Email_Sync(line_17, line_18, config_backupset14, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset15 = "" Then
            Else
                ' The same call with config_backupset15.
                Email_Sync(line_17, line_18, config_backupset15, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset16 = "" Then
            Else
                ' The same call with config_backupset16.
                Email_Sync(line_17, line_18, config_backupset16, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset17 = "" Then
            Else
                ' The same call with config_backupset17.
                Email_Sync(line_17, line_18, config_backupset17, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset18 = "" Then
            Else
                ' The same call with config_backupset18.
                Email_Sync(line_17, line_18, config_backupset18, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset19 = "" Then
            Else
                ' The same call with config_backupset19.
                Email_Sync(line_17, line_18, config_backupset19, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset20 = "" Then
            Else
                ' The same call with config_backupset20.
                Email_Sync(line_17, line_18, config_backupset20, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset21 = "" Then
            Else
                ' The same call with config_backupset21.
                Email_Sync(line_17, line_18, config_backupset21, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset22 = "" Then
            Else
                ' The same call with config_backupset22.
                Email_Sync(line_17, line_18, config_backupset22, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset23 = "" Then
            Else
                ' The same call with config_backupset23.
                Email_Sync(line_17, line_18, config_backupset23, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset24 = "" Then
            Else
                ' config_backupset24 is the last field checked; nothing beyond it is mailed.
                Email_Sync(line_17, line_18, config_backupset24, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & elapsedTime_sync_dauer & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

        End If
        'Fenster im Normal Format anzeigen
        frmBackup.WindowState = FormWindowState.Normal
    End Sub


End Module
