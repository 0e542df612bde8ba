' Runs every enabled entry of one backup set file without user prompts, then reports the totals in
' a log file, on the status form, in a history file and by e-mail. The set file is read line by
' line. For each enabled line whose source folder exists, the method may unpack a zip archive in
' the target, runs one of three sync modes chosen by the arrow field, and may pack the target into
' the zip again afterwards. The copy and cleanup routines fill module-level counters and flags
' that are reset at the start. After the loop those values drive the report text and the layout of
' the status window. Order matters: the log is recreated before the loop, every later write
' appends to it, and the counters must be zeroed before the first entry runs.
Option Compare Text
Imports System.IO
Imports System
Imports System.Windows.Forms
Imports System.Environment
Imports GarvaVio.My.Computer.FileSystem
Imports System.Text
Imports System.Net.Mail

Partial Module Module1


    ''' <summary>
    ''' The backup set file name is taken from line_39, which must already be filled when this is
    ''' called, because the empty check runs before AppSetRead. An empty value leaves the method at
    ''' once: no log file, no status window and no mail.
    ''' </summary>
    Public Sub SyncGoParameterDefaultBackupsetSilent()
        If line_39 = "" Then Exit Sub
        ' Parameter1 is a file name relative to the program folder. It is used to open the set
        ' file, to name the log ("set1.txt" gives "log_set1.txt") and to find the optional
        ' "Archiv_" settings file.
        Parameter1 = line_39
        AppSetRead()
        ' The counters are totals for the whole set file, not for one line. The copy and cleanup
        ' routines called in the loop add to them, and the report, the history line, the window
        ' title and the e-mail body all read them afterwards.
        zählerVerzeichnis = 0
        zählerVerzeichnisFilter = 0
        zählerDateien = 0
        zählerDateienFilter = 0
        zählerDateienÜberschrieben = 0
        zählerVerzeichnisBereinigung = 0
        zählerVerzeichnisBereinigungFilter = 0
        zählerDateienBereinigung = 0
        zählerDateienBereinigungFilter = 0
        ' The two mode flags are stored as the strings "true"/"false", not Booleans. They are set
        ' only inside the loop and never reset there. If any single line uses cleanup or two-way
        ' mode, the flag stays set for the rest of the run and decides the status window layout at
        ' the end.
        bereinigung_aktiv = "false"
        sync_zwei_richtung = "false"

        ' The eight list boxes and both progress bars are cleared so this run's entries are not
        ' mixed with a previous run. Show is modeless, so the form stays open while the loop below
        ' runs on the same thread.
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

        Dim LogtxtDatei As String
        Dim LogtxtDateiBericht As String
        ' Start time and date are formatted separately with fixed patterns. The duration
        ' calculation later joins them and parses them back with ParseExact using the matching
        ' "dd.MM.yyyy HH:mm:ss" pattern and the current culture, so both sides must keep the same
        ' patterns.
        Dim aktuelleZeit As String = Format(Date.Now(), "HH:mm:ss")
        Dim aktuellesStartdatum As String = Format(Date.Now(), "dd.MM.yyyy")

        Dim FileNameLogfile As String
        ' Only the extension is dropped from the set file name, so "Standard.txt" gives the log
        ' "log_Standard.txt" in the program folder.
        FileNameLogfile = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        ' File.CreateText creates the log or truncates an existing one, so each run starts with an
        ' empty log. The writer is closed at once so the file can be reopened in append mode.
        Dim writer As StreamWriter = File.CreateText(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt")
        writer.Close()

        LogtxtDatei = Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt"
        ' The header is written in append mode with the system's default ANSI encoding. This is
        ' the same encoding used to read the set file, so umlauts in paths look the same in the
        ' log.
        Dim fs As System.IO.FileStream = New System.IO.FileStream(LogtxtDatei, System.IO.FileMode.Append)
        Dim file1 As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Default)
        file1.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        file1.WriteLine("Logdatei von Backupset: " & Parameter1 & " (Synchronisation über CommandLine - Parameter - gestartet.)")
        file1.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        file1.WriteLine("Datum: " & aktuellesStartdatum)
        file1.WriteLine("Uhrzeit: " & aktuelleZeit)
        file1.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        file1.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        file1.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        ' Closing here releases the file handle before the loop. datei_schreiben is then called
        ' with the same path for every later log line, so the header must be flushed and the file
        ' unlocked first.
        file1.Close()



        Dim MyStreamReader As StreamReader
        Try
            ' The set file is looked up in the program folder, not the working directory. If it
            ' cannot be opened, the exception passes through the Finally below and leaves the
            ' method, so no report, history line or mail is produced.
            MyStreamReader = New StreamReader(Application.StartupPath & "\" & Parameter1, System.Text.Encoding.Default)
            MyStreamReader.BaseStream.Seek(0, SeekOrigin.Begin)
            Dim Inhalt As String
            Dim BackupverzeichnisQuelle_5 As String
            Dim strSplit As String()

            ' Peek returns -1 only at the end of the stream, so the loop reads until the last
            ' line. An empty set file skips the loop and goes straight to the report with all
            ' counters at zero.
            Do While MyStreamReader.Peek() > -1
                Inhalt = MyStreamReader.ReadLine()
                ' Each line of the set file must hold at least four semicolon-separated fields: 0
                ' = sync arrow, 1 = source, 2 = target, 3 = enabled flag. A line with fewer fields
                ' is skipped.
                strSplit = Split(Inhalt, ";", , CompareMethod.Text)
                If UBound(strSplit) < 3 Then Continue Do

                ' The list entry text is "source arrow target", for example "C:\Daten ---->
                ' E:\Backup". The entry is created for every line with at least four fields, and
                ' its icon and check state are set by whichever branch below applies.
                Dim li = New ListViewItem(strSplit(1) & " " & strSplit(0) & " " & strSplit(2))
                ' The target path is stored in shared module state for each parsed line before any
                ' check. This includes lines that are disabled or whose source is missing.
                Backupverzeichnis_Ziel_modul = strSplit(2)
                ' Only the source is checked for existence. A missing target folder is not tested
                ' here and is left to the copy routines.
                If (Directory.Exists(strSplit(1))) Then

                    ' Under Option Compare Text this comparison ignores case, so "true" and "TRUE"
                    ' also enable the line. Any other value, including an empty field, marks the
                    ' entry disabled and writes nothing to the log.
                    If strSplit(3) = "True" Then

                        ' SyncPfeil keeps the raw arrow field. It selects the mode further down
                        ' and is written into the log lines, so its text must match one of the
                        ' three arrow strings exactly, apart from letter case.
                        SyncPfeil = strSplit(0)

                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & strSplit(1) & ") Ziel-Laufwerk: (" & strSplit(2) & ")")
                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")

                        ' The archive settings are read for this set before archiv_backupset2 is
                        ' used as the zip password on the next lines.
                        ArchivDateiRead(Parameter1)
                        Dim VerzeichnisnameZiel_5 As String
                        ' GetFileNameWithoutExtension takes the last segment of the target path
                        ' and drops anything after its last dot. For example, "E:\Backup\Daten"
                        ' gives "Daten" and the archive "E:\Backup\Daten\Daten.zip", while
                        ' "E:\Backup\Daten.alt" gives "Daten". A target ending in a backslash
                        ' gives an empty name, so the archive becomes just ".zip" inside it.
                        VerzeichnisnameZiel_5 = System.IO.Path.GetFileNameWithoutExtension(strSplit(2))
                        ZipPackDirectoryPath = strSplit(2)
                        ZipPackPasswort = archiv_backupset2
                        ZipPackDestinationFile = strSplit(2) & "\" & VerzeichnisnameZiel_5 & ".zip"
                        NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                        ' Extraction happens only when the archive already exists inside the
                        ' target folder and Ionic.Zip.dll sits in the program folder. Without the
                        ' archive this whole step is skipped silently, and without the DLL only
                        ' the warning lines are logged.
                        If File.Exists(ZipPackDestinationFile) = True Then
                            If File.Exists(Application.StartupPath & "\" & "Ionic.Zip.dll") = True Then

                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Archivierung:")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Die Archivdatei (" & ZipPackDestinationFile & ") wird in das Ziellaufwerk extrahiert: (" & strSplit(2) & ")")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "")

                                ' The progress window is pinned to the top-left corner as a thin
                                ' topmost bar, 1000 pixels wide and 25 high. The message is
                                ' appended to the label's current text and copied into the window
                                ' title.
                                frmProgress.Show()
                                frmProgress.Label1.Text = frmProgress.Label1.Text & " Die Archivdatei (" & ZipPackDestinationFile & ") wird jetzt in das Ziellaufwerk extrahiert: (" & strSplit(2) & ")"
                                frmProgress.Text = frmProgress.Label1.Text
                                frmProgress.Height = 25
                                frmProgress.Width = 1000
                                frmProgress.Left = 0
                                frmProgress.Top = 0
                                frmProgress.TopMost = True
                                ' The archive is extracted into the target folder itself, using
                                ' the password from the archive settings. PasswortZipFalsch is
                                ' read right after this call to decide which log text follows.
                                ZipExtract_module(ZipPackDestinationFile, ZipPackDirectoryPath, ZipPackPasswort)
                                NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Archivierung:")
                                ' An empty PasswortZipFalsch is logged as a successful extraction.
                                ' Any other value is logged as an extraction refused because of a
                                ' wrong password.
                                If PasswortZipFalsch = "" Then
                                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde erfolgreich extrahiert.")
                                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "")
                                Else
                                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde nicht extrahiert weil das Passwort nicht korrekt war.")
                                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "")
                                End If

                                frmProgress.Close()
                            Else
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://files.example/downloads/Ionic.Zip.zip")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                            End If
                        End If

                        'Lesen was nach dem Komprimieren zu tun ist
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            ' The sync is cancelled only when the password flag is "1" and
                            ' archiv_backupset3 is "True". With a wrong password but
                            ' archiv_backupset3 not "True", the else branch runs and the target is
                            ' synced anyway.
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisation wurde anhand der Archiveinstellung abgebrochen, weil, das Archiv-Passwort nicht korrekt ist.: Quell-Laufwerk: (" & strSplit(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & strSplit(2) & ")")
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        Else


                            ' Delete mode first copies the source into the target, then runs the
                            ' cleanup routines on the target with the source as the comparison
                            ' side. Setting bereinigung_aktiv makes the status window show the
                            ' cleanup counters at the end.
                            If SyncPfeil = "----> x" Then 'Löschmodus-----------------------------------------------------------------------------------------------------------------------------------------------

                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisation beginnt:  (" & strSplit(1) & " ----> x " & strSplit(2) & ")")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                bereinigung_aktiv = "true"

                                ' Each mode uses the same three calls in the same order: collect
                                ' folders, collect the file list, then copy with the target as the
                                ' second argument. The cleanup trio mirrors this on the target
                                ' side.
                                getAllFolders(strSplit(1))
                                GetFileList(strSplit(1), True)
                                Ordnerkopie(strSplit(1), strSplit(2), False)

                                getAllFoldersBereinigung(strSplit(2))
                                GetFileListBereinigung(strSplit(2), True)
                                OrdnerkopieBereinigung(strSplit(2), strSplit(1), False)

                            End If

                            ' The three mode checks are separate If blocks, not an If/ElseIf
                            ' chain, and the arrow values are distinct, so at most one runs. An
                            ' arrow matching none, for example "<----", copies nothing but still
                            ' reaches the "erfolgreich beendet" lines below.
                            If SyncPfeil = "---->" Then 'Kopiermodus----------------------------------------------------------------------------------------------------------------------------------------

                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisation beginnt:  (" & strSplit(1) & " ----> " & strSplit(2) & ")")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")

                                getAllFolders(strSplit(1))
                                GetFileList(strSplit(1), True)
                                Ordnerkopie(strSplit(1), strSplit(2), False)

                            End If

                            ' Two-way mode runs the one-way copy twice: first source to target,
                            ' then target to source. The second pass starts from a fresh folder
                            ' and file scan of the target, which already contains what the first
                            ' pass copied.
                            If SyncPfeil = "<---->" Then 'Kopiermodus----------------------------------------------------------------------------------------------------------------------------------------

                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisation beginnt:  (" & strSplit(1) & " <----> " & strSplit(2) & ")")
                                datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")

                                sync_zwei_richtung = "true"

                                getAllFolders(strSplit(1))
                                GetFileList(strSplit(1), True)
                                Ordnerkopie(strSplit(1), strSplit(2), False)

                                getAllFolders(strSplit(2))
                                GetFileList(strSplit(2), True)
                                Ordnerkopie(strSplit(2), strSplit(1), False)

                            End If

                            ' This success block is written for every line that reached the mode
                            ' checks, whether or not an arrow matched and whether or not the copy
                            ' routines reported problems.
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisation erfolgreich beendet: Quell-Laufwerk: (" & strSplit(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & strSplit(2) & ")")
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")

                        End If
                        ' Icon 4 and a tick mark every enabled line with an existing source. This
                        ' includes a line whose sync was cancelled because of a wrong archive
                        ' password.
                        li.ImageIndex = 4
                        li.Checked = True

                        'Lesen was nach dem Synchronisation zu tun ist, nach dem komprimieren
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            ' When the sync was cancelled, the target is not packed again, and the
                            ' log records why.
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "")
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Archivierung:")
                            datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde nicht in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt. Da anhand Archiveinstellung der Synchronisationsauftrag abgebrochen wurde weil das Archiv-Passwort nicht korrekt war!")

                        Else

                            ' Repacking needs a settings file named "Archiv_" plus the set file
                            ' name in the program folder, for example "Archiv_set1.txt" for
                            ' "set1.txt". Without that file, nothing is packed and nothing is
                            ' logged.
                            If File.Exists(Application.StartupPath & "\" & "Archiv_" & Parameter1) = True Then
                                ' The archive settings are read again here, so archiv_backupset1
                                ' and the password reflect the file as it is after the sync.
                                ArchivDateiRead(Parameter1)
                                BackupverzeichnisQuelle_5 = System.IO.Path.GetFileNameWithoutExtension(strSplit(2))

                                ' archiv_backupset1 is compared with the Boolean True here, unlike
                                ' the string comparisons used for archiv_backupset3.
                                If archiv_backupset1 = True Then
                                    If File.Exists(Application.StartupPath & "\" & "Ionic.Zip.dll") = True Then
                                        ZipPackDirectoryPath = strSplit(2)
                                        ZipPackPasswort = archiv_backupset2
                                        ZipPackArchivPathName = ""
                                        ' The archive path is built the same way as for
                                        ' extraction, so the archive unpacked at the start of this
                                        ' entry is the one written back at the end. It lies inside
                                        ' the folder being packed.
                                        ZipPackDestinationFile = strSplit(2) & "\" & BackupverzeichnisQuelle_5 & ".zip"
                                        frmProgress.Show()
                                        frmProgress.Label1.Text = frmProgress.Label1.Text & " Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wird jetzt in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt."
                                        frmProgress.Text = frmProgress.Label1.Text
                                        frmProgress.Height = 25
                                        frmProgress.Width = 1000
                                        frmProgress.Left = 0
                                        frmProgress.Top = 0
                                        frmProgress.TopMost = True

                                        ' The whole target folder is packed with the settings
                                        ' password. The empty archive path name is passed through
                                        ' unchanged to ZipPack_module.
                                        ZipPack_module(ZipPackDirectoryPath, ZipPackPasswort, ZipPackArchivPathName, ZipPackDestinationFile)
                                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "")
                                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Archivierung:")
                                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt.")
                                        frmProgress.Close()
                                    Else
                                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://files.example/downloads/Ionic.Zip.zip")
                                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                    End If
                                End If
                            End If

                        End If


                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisationsauftrag erfolgreich beendet: Quell-Laufwerk: (" & strSplit(1) & ") Ziel-Laufwerk: (" & strSplit(2) & ")")
                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

                        ' The password flag is cleared after each enabled line so the checks for
                        ' the next line start from an empty value. Disabled lines and lines with a
                        ' missing source do not reach this reset.
                        PasswortZipFalsch = ""

                    Else
                        li.ImageIndex = 1
                        li.Checked = False
                    End If
                Else
                    ' Icon 3 marks a missing source. The log gets a start block followed by an
                    ' abort block, and no copy, extraction or packing runs for this line.
                    li.ImageIndex = 3
                    li.Checked = False

                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & strSplit(1) & ") Ziel-Laufwerk: (" & strSplit(2) & ")")
                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")

                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "Achtung! Synchronisationsauftrag wurde beendet weil Quellverzeichnis nicht existiert: Quell-Laufwerk: (" & strSplit(1) & ") Ziel-Laufwerk: (" & strSplit(2) & ")")
                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "###############################################################################################################################################################################################################")

                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                    datei_schreiben(Application.StartupPath & "\" & "log_" & FileNameLogfile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

                End If

                ' The entry is added for every line with at least four fields. The list view
                ' therefore shows disabled, missing and processed entries alike, in file order.
                frmBackup.ListView1.Items.Add(li)

            Loop
            ' The reader is closed after a normal end of the loop. The Finally closes it again and
            ' also covers an exception thrown inside the loop.
            MyStreamReader.Close()

        Finally
            If MyStreamReader IsNot Nothing Then MyStreamReader.Close()
        End Try
        ' The second progress bar is forced to its maximum so the window shows completion no
        ' matter how far the copy routines moved it.
        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Maximum
        ' The counters are assigned to Text by implicit conversion of numbers to strings. These
        ' four labels show copy and cleanup totals, while overwrites and filtered items are
        ' reported only in the log and history.
        frmStatus.LabelAnzVerzKopiert.Text = zählerVerzeichnis
        frmStatus.LabelAnzFileKopiert.Text = zählerDateien
        frmStatus.LabelAnzVerzBereinigung.Text = zählerVerzeichnisBereinigung
        frmStatus.LabelAnzFileBereinigung.Text = zählerDateienBereinigung

        Dim EndezeitFE As String = Format(Date.Now(), "HH:mm:ss")
        Dim EndedatumFE As String = Format(Date.Now(), "dd.MM.yyyy")
        Dim Zeitdifferenz As Long
        Dim Synchronisationsdauer As String
        ' Both ends are rebuilt as "dd.MM.yyyy HH:mm:ss" strings and parsed back to dates with that
        ' same pattern, so the resolution is whole seconds. Including the date keeps a run
        ' across midnight positive: 23:59:50 to 00:00:10 gives 20 seconds.
        Zeitdifferenz = DateDiff("s", DateTime.ParseExact(aktuellesStartdatum & " " & aktuelleZeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), DateTime.ParseExact(EndedatumFE & " " & EndezeitFE, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
        ' The duration is first expressed in seconds, for example 125 gives "125 Sekunden".
        Synchronisationsdauer = CStr(Zeitdifferenz) & " Sekunden"
        ' Only more than 600 seconds switches to minutes, so exactly 600 seconds still reads "600
        ' Sekunden". Above that the same two timestamps are measured again in the "n" (minute)
        ' interval.
        If Zeitdifferenz > 600 Then
            Zeitdifferenz = DateDiff("n", DateTime.ParseExact(aktuellesStartdatum & " " & aktuelleZeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), DateTime.ParseExact(EndedatumFE & " " & EndezeitFE, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
            Synchronisationsdauer = CStr(Zeitdifferenz) & " Minuten"
        End If

        Dim FileNameLogfileBericht As String
        FileNameLogfileBericht = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        ' The report goes into the same log file that was recreated at the start, built from the
        ' same name rule as before.
        LogtxtDateiBericht = Application.StartupPath & "\" & "log_" & FileNameLogfileBericht & ".txt"


        ' The report is appended after all per-line entries, using the same default encoding as
        ' the header.
        Dim fs2 As System.IO.FileStream = New System.IO.FileStream(LogtxtDateiBericht, System.IO.FileMode.Append)
        Dim file2 As StreamWriter = New StreamWriter(fs2, System.Text.Encoding.Default)
        ' This overload of WriteLine treats the text as a composite format string, and the 0 is an
        ' unused argument. Any literal brace added to these texts would have to be doubled or the
        ' call throws.
        file2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        file2.WriteLine("Synchronisationsbericht:", 0)
        file2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        ' Report lines use "label; value" with a semicolon separator. The date and time here are
        ' the end of the run, not its start.
        file2.WriteLine("Datum; " & EndedatumFE, 0)
        file2.WriteLine("Uhrzeit; " & EndezeitFE, 0)
        file2.WriteLine("Synchronisationszeit; " & Synchronisationsdauer, 0)
        file2.WriteLine("Anzahl Verzeichnisse kopiert; " & zählerVerzeichnis, 0)
        file2.WriteLine("Anzahl Dateien kopiert; " & zählerDateien, 0)
        file2.WriteLine("Anzahl Verzeichnisse bereinigt; " & zählerVerzeichnisBereinigung, 0)
        file2.WriteLine("Anzahl Dateien bereinigt; " & zählerDateienBereinigung, 0)
        file2.WriteLine("Anzahl Dateien überschrieben; " & zählerDateienÜberschrieben, 0)
        file2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        file2.WriteLine("Dateien die durch den Filter von der Synchronisation ausgeschlossen wurden:", 0)
        file2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        ' The four filter counters are written only to this report and to the history line. They
        ' are not shown on the status form or in the e-mail.
        file2.WriteLine("Dateien entsprechen dem Filter und wurden nicht kopiert; " & zählerDateienFilter, 0)
        file2.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht kopiert oder gelöscht; " & zählerVerzeichnisFilter, 0)
        file2.WriteLine("Dateien entsprechen dem Filter und wurden nicht bereinigt; " & zählerDateienBereinigungFilter, 0)
        file2.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht bereinigt; " & zählerVerzeichnisBereinigungFilter, 0)
        file2.WriteLine("Synchronisationsbericht ende", 0)
        file2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        file2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        file2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        file2.Close()

        ' The status window title repeats five of the totals, so the result can be read even when
        ' the form is minimised.
        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."

        sync_verlauf_Write()

        ' One line per run is appended to sync_verlauf.txt in the program folder. It holds the set
        ' name, the run type, the start stamp, the duration and the copy, cleanup and filter
        ' counters, each pair in "a / b" form inside parentheses.
        datei_schreiben(Application.StartupPath & "\" & "sync_verlauf.txt", "Backupsetname (" & Parameter1 & "); Synchronisationstyp (CMD Parameter Standardbackupset silent); Synchronisation gestartet datum / Uhrzeit (" & aktuelleZeit & " / " & aktuellesStartdatum & "); Synchronisationsdauer (" & Synchronisationsdauer & "); Verzeichnis kopiert / Gelöscht-Bereinigt (" & zählerVerzeichnis & " / " & zählerVerzeichnisBereinigung & "); Datei Kopiert / Gelöscht-Bereinigt (" & zählerDateien & " / " & zählerDateienBereinigung & "); Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerVerzeichnisFilter & " / " & zählerVerzeichnisBereinigungFilter & "); Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerDateienFilter & " / " & zählerDateienBereinigungFilter & ")")

        'File Exist Loginfo am Button 3 Aktivieren

        Dim FileNameLogLogfileBericht As String
        FileNameLogLogfileBericht = System.IO.Path.GetFileNameWithoutExtension(Parameter1)

        ' The log was created at the start of this method, so in a normal run this enables the log
        ' button and both log menu items. The else branch applies only if the file is gone by now.
        If File.Exists(Application.StartupPath & "\" & "log_" & FileNameLogLogfileBericht & ".txt") = True Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If

        ' Die Anzahl Dateien, Verzeichnisse mit Ziel Laufwerk
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "true" Then
            ' With cleanup, the four list boxes are narrowed to 287 pixels and the cleanup and
            ' target count labels are shown beside them. The first progress bar is lowered to 20
            ' pixels to make room.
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

        ' Nur die Anzahl Dateien, Verzeichnisse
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


        'Nur die Anzahl Dateien, Verzeichnisse
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "true" Then
            ' Without cleanup, the list boxes are widened to 599 pixels, the first progress bar is
            ' raised to 44 pixels, and all cleanup and target labels are hidden.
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

        ' Die Anzahl Dateien, Verzeichnisse mit Ziel Laufwerk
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

        'eMAIL Versand Erfolgreich
        AppSetRead()
        ConfigBackupRead()
        ' Mail is sent only when config_backupset1 is the text "True", compared without case under
        ' Option Compare Text. An empty config_backupset5 through config_backupset24 skips that
        ' slot, so up to 20 separate mails with identical content can be sent.
        If config_backupset1 = "True" Then
            If config_backupset5 = "" Then
            Else
                ' The body joins the duration and the four copy and cleanup totals with "¦", then
                ' appends the free text from config_backupset3. For example:
                ' "Synchronisationszeit: 12 Sekunden ¦ Anzahl Verzeichnisse kopiert: 3 ¦ …". The
                ' other arguments are passed in the same order for every recipient.
                Email_Sync(line_17, line_18, config_backupset5, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset6 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset6, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset7 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset7, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset8 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset8, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset9 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset9, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset10 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset10, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset11 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset11, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset12 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset12, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset13 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset13, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset14 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset14, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset15 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset15, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset16 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset16, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset17 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset17, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset18 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset18, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset19 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset19, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset20 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset20, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset21 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset21, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset22 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset22, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset23 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset23, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset24 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset24, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & Synchronisationsdauer & " ¦ " & "Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ " & "Anzahl Dateien kopiert: " & zählerDateien & " ¦ " & "Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ " & "Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " " & "Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
        End If
        ' The main window is set back to normal size after the run, even if it was minimised when
        ' the sync started.
        frmBackup.WindowState = FormWindowState.Normal

    End Sub

End Module
