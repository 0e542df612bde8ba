' Runs one synchronisation pass described by a semicolon-separated job file whose name is held in
' Parameter1 and which sits in the program folder, writing a log named log_<name>.txt next to it.
' For each job line whose source folder exists and whose enable field is set, it may first unpack
' a password-protected zip in the target folder. It then runs a one-way copy, a copy followed by
' cleanup, or a copy in both directions, and may afterwards repack the target into that same zip.
' Module-level counters and flags are reset at the start and read only after the job loop, so
' their final values are whatever the routines called in between added to them. Those values feed
' a summary block in the log, a line in sync_verlauf.txt, the status window layout and up to
' twenty notification e-mails. Option Compare Text makes every string comparison here
' case-insensitive, so "True", "true" and "TRUE" are treated alike in all flag and arrow checks.
Option Compare Text

Partial Module Module1
    ''' <summary>
    ''' Steps run in a fixed order: settings, counter reset, status window, fresh log, job loop,
    ''' timing and report, history line, window layout, settings reload and e-mails. An exception
    ''' thrown inside the job loop leaves the routine after the reader is closed, so the report,
    ''' history line, layout and e-mails are then skipped.
    ''' </summary>
    Sub SyncGoParameter()

        AppSetRead() 'hier wird die Prog_Parameter.cfg Datei gelesen Routine bei Programmstart wird ausgeführt

        ' Every counter starts at zero on each call, so the log report, the status labels, the
        ' history line and the e-mails describe only this run, not a total of earlier runs.
        zählerVerzeichnis = 0
        zählerVerzeichnisFilter = 0
        zählerDateien = 0
        zählerDateienFilter = 0
        zählerDateienÜberschrieben = 0
        zählerVerzeichnisBereinigung = 0
        zählerVerzeichnisBereinigungFilter = 0
        zählerDateienBereinigung = 0
        zählerDateienBereinigungFilter = 0
        ' These flags are strings, not Booleans. Only the "----> x" branch sets the first one and
        ' only the "<---->" branch sets the second, both to "true". Nothing resets them inside the
        ' loop, so once any job line sets one it stays set for the rest of the run and decides the
        ' status window layout at the end.
        bereinigung_aktiv = "false"
        sync_zwei_richtung = "false"

        ' The eight lists and both progress bars are emptied before the window is shown, so it
        ' never mixes entries from an earlier run with this one.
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
        ' Show returns at once, so the status window is already visible while the job loop below
        ' runs on the same thread.
        frmStatus.Show()

        Dim myRead As System.IO.StreamReader
        Dim writer As System.IO.StreamWriter
        Dim writer2 As System.IO.StreamWriter
        Dim zeile As String
        Dim zeile_array() As String
        Dim Jetztzeit As String
        Dim jetztdatum As String
        Dim jetztdatei As String
        Dim jetzdatum2 As String
        Dim jetztzeit2 As String
        Dim Jetztdateiname As String
        Dim zählung As String
        Dim NoFileExtendLogFile4 As String
        Dim NoFileExtendLogFile5 As String
        Dim jetztlogDateiname As String
        Dim datDiff4 As Long
        Dim total_seconds As String

        ' The start time is kept as two formatted strings, not as a Date. At the end they are
        ' joined and parsed back with the pattern "dd.MM.yyyy HH:mm:ss", so these two formats must
        ' stay in step with that pattern.
        Jetztzeit = (Format(Date.Now, "HH:mm:ss"))
        jetztdatum = (Format(Date.Now, "dd.MM.yyyy"))

        ' The log name comes from the job file name without its extension. For example, a
        ' Parameter1 of "Daten.cfg" gives the log path StartupPath\log_Daten.txt, which every
        ' later write in this routine uses.
        Jetztdateiname = System.IO.Path.GetFileNameWithoutExtension(Parameter1)

        ' CreateText creates the file or truncates an existing one, and the writer is closed at
        ' once. Each run therefore starts with an empty log, and every later write appends to it.
        Dim fs As System.IO.StreamWriter = System.IO.File.CreateText(Application.StartupPath & "\" & "log_" & Jetztdateiname & ".txt")
        fs.Close()

        jetztdatei = (Application.StartupPath & "\" & "log_" & Jetztdateiname & ".txt")
        ' FileMode.Append positions the stream at the end of the file, which is still empty here,
        ' and creates the file if it is somehow missing. The text is written in the system's
        ' default encoding, as are all other log writes in this routine.
        Dim fs1 As New System.IO.FileStream(jetztdatei, System.IO.FileMode.Append) ' zur Datei am ende anhängen
        writer = New System.IO.StreamWriter(fs1, System.Text.Encoding.Default)
        writer.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        ' This header records which backup set the log belongs to and that the run was started
        ' through the command-line parameter.
        writer.WriteLine("Logdatei von Backupset: " & Parameter1 & " (Synchronisation über CommandLine - Parameter - gestartet.)")
        writer.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writer.WriteLine("Datum: " & jetztdatum)
        writer.WriteLine("Uhrzeit: " & Jetztzeit)
        writer.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writer.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        writer.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        ' Closing the writer here releases the file before the job loop, where every log line goes
        ' through datei_schreiben on the same path.
        writer.Close()


        'hier soll die sync ausgeführt werden

        Dim oStreamReader As System.IO.StreamReader

        ' The Try has no Catch, so any exception from reading or from the called sync and zip
        ' routines still propagates to the caller after the Finally block has run.
        Try
            ' The job file is looked up in the program folder, not in the current directory. It is
            ' read with the same default encoding that the log uses.
            oStreamReader = New System.IO.StreamReader(Application.StartupPath & "\" & Parameter1, System.Text.Encoding.Default)
            oStreamReader.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            ' Peek returns -1 only at the end of the stream, so every line of the job file is
            ' visited, including blank ones, which the field-count check below then skips.
            While oStreamReader.Peek() > -1
                zeile = oStreamReader.ReadLine()
                ' Every line needs at least four fields. A blank or shorter line is skipped
                ' and gets no list entry.
                zeile_array = Split(zeile, ";", , CompareMethod.Text)
                If zeile_array.Length < 4 Then Continue While
                ' Field 0 holds the direction arrow, field 1 the source folder, field 2 the target
                ' folder and field 3 the enable flag. Any fields after index 3 are ignored. For
                ' example, "---->;C:\Daten;D:\Sicherung;True" gives the list text "C:\Daten ---->
                ' D:\Sicherung".
                Dim ListViewItem As New ListViewItem(zeile_array(1) & " " & zeile_array(0) & " " & zeile_array(2))
                ' The module-level target path is set for every line with four or more fields,
                ' before the source check. It therefore also changes for disabled lines and for
                ' lines with a missing source.
                Backupverzeichnis_Ziel_modul = zeile_array(2)

                ' Only the source folder is checked for existence here. The target folder is
                ' handed to the copy and zip routines without being checked first.
                If System.IO.Directory.Exists(zeile_array(1)) Then
                    ' Because comparisons are case-insensitive, "true" or "TRUE" also enable a
                    ' line. Any other value, including an empty field, leaves the line unprocessed
                    ' and silent in the log, and it is shown with icon 1.
                    If zeile_array(3) = "True" Then

                        ' SyncPfeil is module-level. It chooses the sync branch further down and
                        ' is also embedded in the abort and success log lines.
                        SyncPfeil = zeile_array(0)
                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" + zeile_array(1) + ") Ziel-Laufwerk: (" + zeile_array(2) + ")")
                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")

                        ' The archive settings are loaded here, before archiv_backupset2 supplies
                        ' the password and archiv_backupset3 decides whether a wrong password
                        ' aborts the job.
                        ArchivDateiRead(Parameter1)
                        ' The archive is named after the last segment of the target path and is
                        ' placed inside the target folder itself. For example, a target of
                        ' "D:\Sicherung\Projekt" gives "D:\Sicherung\Projekt\Projekt.zip".
                        zählung = System.IO.Path.GetFileNameWithoutExtension(zeile_array(2))
                        ZipPackDirectoryPath = zeile_array(2)
                        ZipPackPasswort = archiv_backupset2
                        ZipPackDestinationFile = zeile_array(2) + "\" + zählung + ".zip"
                        NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                        ' Extraction happens only when that archive already exists and
                        ' Ionic.Zip.dll sits in the program folder. If there is no archive,
                        ' nothing is logged and PasswortZipFalsch keeps whatever value it held
                        ' before.
                        If System.IO.File.Exists(ZipPackDestinationFile) Then
                            ' The library is checked by file existence before the zip routine is
                            ' called. Without it, only a notice is logged and the sync below still
                            ' runs.
                            If System.IO.File.Exists(Application.StartupPath & "\" & "Ionic.Zip.dll") Then
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Archivierung:")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Die Archivdatei (" + ZipPackDestinationFile + ") wird in das Ziellaufwerk extrahiert: (" + zeile_array(2) + ")")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "")
                                ' The progress form is shown as a 1000 by 25 pixel strip, pinned
                                ' top-left and topmost. The message is appended to whatever Label1
                                ' already holds, and the form's title mirrors it.
                                frmProgress.Show()
                                frmProgress.Label1.Text = (frmProgress.Label1.Text & " Die Archivdatei (" + ZipPackDestinationFile + ") wird jetzt in das Ziellaufwerk extrahiert: (" + zeile_array(2) + ")")
                                frmProgress.Text = frmProgress.Label1.Text
                                frmProgress.Height = 25
                                frmProgress.Width = 1000
                                frmProgress.Left = 0
                                frmProgress.Top = 0
                                frmProgress.TopMost = True
                                ' The archive is extracted into the same target folder it lives
                                ' in, using the password from the archive settings.
                                ZipExtract_module(ZipPackDestinationFile, ZipPackDirectoryPath, ZipPackPasswort)
                                NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Archivierung:")
                                ' PasswortZipFalsch is read right after the extraction call. An
                                ' empty value is logged as success and any other value as a wrong
                                ' password.
                                If PasswortZipFalsch = "" Then
                                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Die Archiv-Datei  (" + ZipPackDestinationFile + ")  wurde erfolgreich extrahiert.")
                                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "")
                                Else
                                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Die Archiv-Datei  (" + ZipPackDestinationFile + ")  wurde nicht extrahiert weil das Passwort nicht korrekt war.")
                                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "")
                                End If
                                ' The progress strip is closed after the result is logged, whether
                                ' the extraction succeeded or the password was wrong.
                                frmProgress.Close()
                            Else
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://downloads.example/Ionic.Zip.zip")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                            End If
                        End If
                        ' The job is aborted only when PasswortZipFalsch is exactly "1" and the
                        ' archive setting archiv_backupset3 is "True". With any other non-empty
                        ' value the wrong password is logged above, but the copy still runs. On
                        ' abort no folder routine is called, yet the item below still gets icon 4
                        ' and the closing "erfolgreich beendet" lines are still written.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisation wurde anhand der Archiveinstellung abgebrochen, weil, das Archiv-Passwort nicht korrekt ist.: Quell-Laufwerk: (" + zeile_array(1) + ") " + SyncPfeil + " Ziel-Laufwerk: (" + zeile_array(2) + ")")
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        Else
                            ' The three arrow checks are separate Ifs, but their literals differ,
                            ' so at most one branch runs. A value matching none of them runs no
                            ' copy, yet the success lines after them are still written. "----> X"
                            ' also matches here because comparisons ignore case.
                            If SyncPfeil = "----> x" Then
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisation beginnt:  (" + zeile_array(1) + " ----> x " + zeile_array(2) + ")")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                ' Setting this flag makes the status window switch to its layout
                                ' with the cleanup columns after the loop.
                                bereinigung_aktiv = "true"
                                ' The source is scanned and copied to the target first. Only then
                                ' are the cleanup routines run on the target, with the arguments
                                ' swapped so the target comes first and the source second. The
                                ' cleanup pass therefore sees the target after the copy.
                                getAllFolders(zeile_array(1))
                                GetFileList(zeile_array(1), True)
                                Ordnerkopie(zeile_array(1), zeile_array(2), False)
                                getAllFoldersBereinigung(zeile_array(2))
                                GetFileListBereinigung(zeile_array(2), True)
                                OrdnerkopieBereinigung(zeile_array(2), zeile_array(1), False)
                            End If
                            ' This is the plain one-way direction: the source is scanned and
                            ' copied to the target. No cleanup runs and neither flag is changed,
                            ' so the narrow copy-only layout stays unless another line sets a
                            ' flag.
                            If SyncPfeil = "---->" Then
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisation beginnt:  (" + zeile_array(1) + " ----> " + zeile_array(2) + ")")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                getAllFolders(zeile_array(1))
                                GetFileList(zeile_array(1), True)
                                Ordnerkopie(zeile_array(1), zeile_array(2), False)
                            End If
                            ' The same scan-and-copy sequence runs twice with the roles swapped.
                            ' The second scan of the target happens after the first copy has
                            ' already filled it, so files just copied from the source are part of
                            ' the return pass.
                            If SyncPfeil = "<---->" Then
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisation beginnt:  (" + zeile_array(1) + " <----> " + zeile_array(2) + ")")
                                datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                sync_zwei_richtung = "true"
                                getAllFolders(zeile_array(1))
                                GetFileList(zeile_array(1), True)
                                Ordnerkopie(zeile_array(1), zeile_array(2), False)
                                getAllFolders(zeile_array(2))
                                GetFileList(zeile_array(2), True)
                                Ordnerkopie(zeile_array(2), zeile_array(1), False)
                            End If
                            ' These lines are written whenever the abort branch was not taken,
                            ' including when the arrow value matched none of the three branches.
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisation erfolgreich beendet: Quell-Laufwerk: (" + zeile_array(1) + ") " + SyncPfeil + " Ziel-Laufwerk: (" + zeile_array(2) + ")")
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        End If

                        ' Icon 4 and a check mark are given to every enabled line whose source
                        ' exists, whether the copy ran or the job was aborted. Disabled lines get
                        ' icon 1 and lines with a missing source get icon 3.
                        ListViewItem.ImageIndex = 4
                        ListViewItem.Checked = True


                        ' This is the same abort condition as above, now deciding about repacking.
                        ' On abort the target is not packed, so the archive that failed to open
                        ' stays untouched.
                        If (PasswortZipFalsch = "1" And archiv_backupset3 = "True") Then
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "")
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Archivierung:")
                            datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" + ZipPackDirectoryPath + ")  wurde nicht in die Archivdatei  (" + ZipPackDestinationFile + ")  verpackt. Da anhand Archiveinstellung der Synchronisationsauftrag abgebrochen wurde weil das Archiv-Passwort nicht korrekt war!")
                        Else
                            ' Repacking needs a file named "Archiv_" plus the job file name in the
                            ' program folder. For example, Parameter1 "Daten.cfg" requires
                            ' "Archiv_Daten.cfg". The settings are then read again, and
                            ' archiv_backupset1 must also be True.
                            If System.IO.File.Exists(Application.StartupPath & "\" & "Archiv_" & Parameter1) Then 'hier wird Archivmodul eingelesen und Archiv erzeugt
                                ArchivDateiRead(Parameter1) 'hier wird ArchivFile eingelesen
                                zählung = System.IO.Path.GetFileNameWithoutExtension(zeile_array(2))
                                If archiv_backupset1 = True Then
                                    ZipPackDirectoryPath = zeile_array(2)
                                    ZipPackPasswort = archiv_backupset2
                                    ' An empty archive path name is passed, and the destination is
                                    ' the same zip path inside the target folder that was checked
                                    ' for extraction at the start of the job.
                                    ZipPackArchivPathName = ""
                                    ZipPackDestinationFile = zeile_array(2) + "\" + zählung + ".zip"
                                    frmProgress.Show()
                                    frmProgress.Label1.Text = (frmProgress.Label1.Text & " Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" + ZipPackDirectoryPath + ")  wird jetzt in die Archivdatei  (" + ZipPackDestinationFile + ")  verpackt.")
                                    frmProgress.Text = frmProgress.Label1.Text
                                    frmProgress.Height = 25
                                    frmProgress.Width = 1000
                                    frmProgress.Left = 0
                                    frmProgress.Top = 0
                                    frmProgress.TopMost = True
                                    ' The whole target folder is packed with the archive password
                                    ' while the progress strip is shown. The log entries follow
                                    ' the call, and the strip is closed afterwards.
                                    ZipPack_module(ZipPackDirectoryPath, ZipPackPasswort, ZipPackArchivPathName, ZipPackDestinationFile)
                                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "")
                                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Archivierung:")
                                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" + ZipPackDirectoryPath + ")  wurde in die Archivdatei  (" + ZipPackDestinationFile + ")  verpackt.")
                                    frmProgress.Close()
                                End If
                            End If
                        End If

                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisationsauftrag erfolgreich beendet: Quell-Laufwerk: (" + zeile_array(1) + ") Ziel-Laufwerk: (" + zeile_array(2) + ")")
                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        ' The flag is reset after every enabled job, so a wrong password in one
                        ' job cannot abort the next. Disabled lines and lines with a missing
                        ' source neither read it nor reset it here.
                        PasswortZipFalsch = ""
                    Else
                        ' A disabled line with an existing source writes nothing to the log and is
                        ' only listed unchecked with icon 1.
                        ListViewItem.ImageIndex = 1
                        ListViewItem.Checked = False
                    End If
                Else
                    ' Wenn der Pfad nicht existiert...
                    ListViewItem.ImageIndex = 3
                    ' A missing source is reported before the enable flag is ever looked at. Even
                    ' a disabled line with a missing source gets icon 3 and the begin and abort
                    ' entries in the log, while no extraction, copy or packing runs.
                    ListViewItem.Checked = False
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" + zeile_array(1) + ") Ziel-Laufwerk: (" + zeile_array(2) + ")")
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "Achtung! Synchronisationsauftrag wurde beendet weil Quellverzeichnis nicht existiert: Quell-Laufwerk: (" + zeile_array(1) + ") Ziel-Laufwerk: (" + zeile_array(2) + ")")
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                    datei_schreiben(Application.StartupPath + "\" + "log_" + Jetztdateiname + ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                End If


                ' Every line with at least four fields adds one item, whatever its outcome. This
                ' routine never clears the list, so its items are appended after any already
                ' present.
                frmBackup.ListView1.Items.Add(ListViewItem)

            End While
            ' The Finally block closes the reader again. On the normal path that second call has
            ' no further effect, and on an exception path it is the only Close.
            oStreamReader.Close()
        Finally
            ' If the constructor threw, oStreamReader is still Nothing. The check keeps a
            ' NullReferenceException from replacing the original exception.
            If oStreamReader IsNot Nothing Then oStreamReader.Close()
        End Try
        ' The second bar is set full once the loop ends, whatever value the called routines left
        ' in it.
        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Maximum
        ' The four labels receive the counters through implicit conversion to text. They show
        ' totals across all job lines of this run.
        frmStatus.LabelAnzVerzKopiert.Text = zählerVerzeichnis
        frmStatus.LabelAnzFileKopiert.Text = zählerDateien
        frmStatus.LabelAnzVerzBereinigung.Text = zählerVerzeichnisBereinigung
        frmStatus.LabelAnzFileBereinigung.Text = zählerDateienBereinigung

        ' The end time is taken after the loop and after the status labels are set, but before the
        ' report is written. The reporting time is therefore not part of the measured duration.
        jetztzeit2 = (Format(Date.Now, "HH:mm:ss"))
        jetzdatum2 = (Format(Date.Now, "dd.MM.yyyy"))
        ' Both strings are parsed back with the same pattern they were formatted with, and the
        ' resolution is whole seconds. For example, a start of 10:00:00 and an end of 10:12:30
        ' gives 750 seconds.
        datDiff4 = DateDiff("s", Date.ParseExact(jetztdatum & " " & Jetztzeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(jetzdatum2 & " " & jetztzeit2, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
        ' Despite its name, total_seconds holds a ready-made text with its unit, either "Sekunden"
        ' or, after the switch below, "Minuten".
        total_seconds = datDiff4 & " " & "Sekunden"
        ' Runs longer than 600 seconds are reported in minutes. For example, 750 seconds gives
        ' DateDiff("n") = 12, and so "12 Minuten". Exactly 600 seconds stays "600 Sekunden".
        ' Because the dates are part of the parsed value, a run from 23:55:00 to 00:05:00 on the
        ' next day also yields 600 seconds rather than a negative number.
        If datDiff4 > 600 Then
            ' Both Format and ParseExact use the current culture, so the time separator written at
            ' start and end agrees with the one the pattern expects.
            datDiff4 = DateDiff("n", Date.ParseExact(jetztdatum & " " & Jetztzeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(jetzdatum2 & " " & jetztzeit2, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
            total_seconds = datDiff4 & " " & "Minuten"
        End If


        NoFileExtendLogFile4 = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        jetztlogDateiname = (Application.StartupPath & "\" & "log_" & NoFileExtendLogFile4 & ".txt")
        ' The report is appended below the job entries already in the log.
        Dim fs11 As New System.IO.FileStream(jetztlogDateiname, System.IO.FileMode.Append) ' zur Datei am ende anhängen

        writer2 = New System.IO.StreamWriter(fs11, System.Text.Encoding.Default)
        ' This WriteLine overload treats its text as a composite format string with one argument,
        ' 0. The texts contain no placeholder, so the 0 never appears. Any brace added to these
        ' texts or their values would be read as a format item.
        writer2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        writer2.WriteLine("Synchronisationsbericht:", 0)
        writer2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        ' The date and time here are the end of the run, not its start, which appears in the log
        ' header.
        writer2.WriteLine("Datum; " + jetzdatum2, 0)
        writer2.WriteLine("Uhrzeit; " + jetztzeit2, 0)
        writer2.WriteLine("Synchronisationszeit; " + total_seconds, 0)
        ' The report rows use "; " between label and value: first the copy and cleanup counts,
        ' then the overwrite count, then the items skipped by the folder and extension filters.
        writer2.WriteLine("Anzahl Verzeichnisse kopiert; " + CStr(zählerVerzeichnis), 0)
        writer2.WriteLine("Anzahl Dateien kopiert; " + CStr(zählerDateien), 0)
        writer2.WriteLine("Anzahl Verzeichnisse bereinigt; " + CStr(zählerVerzeichnisBereinigung), 0)
        writer2.WriteLine("Anzahl Dateien bereinigt; " + CStr(zählerDateienBereinigung), 0)
        writer2.WriteLine("Anzahl Dateien überschrieben; " + CStr(zählerDateienÜberschrieben), 0)
        writer2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        writer2.WriteLine("Dateien die durch den Filter von der Synchronisation ausgeschlossen wurden:", 0)
        writer2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        writer2.WriteLine("Dateien entsprechen dem Verzeichnis-Filter oder/und dem Datei-Dateierweiterung-Filter und wurden nicht kopiert; " + CStr(zählerDateienFilter), 0)
        writer2.WriteLine("Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht kopiert; " + CStr(zählerVerzeichnisFilter), 0)
        writer2.WriteLine("Dateien entsprechen dem Verzeichnis-Filter oder/und dem Datei-Dateierweiterung-Filter und wurden nicht gelöscht (bereinigt); " + CStr(zählerDateienBereinigungFilter), 0)
        writer2.WriteLine("Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht gelöscht (bereinigt); " + CStr(zählerVerzeichnisBereinigungFilter), 0)
        writer2.WriteLine("Synchronisationsbericht ende", 0)
        writer2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        writer2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        writer2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        ' Closing the writer flushes the report to disk and frees the log file before the enabled
        ' state of the log buttons is checked.
        writer2.Close()


        ' The window title repeats the five main counts so they stay visible once the lists have
        ' scrolled.
        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
        ' A summary line of this run is appended to sync_verlauf.txt right after this call. It
        ' records the backup set name, the start time and date, the duration text and the copied,
        ' cleaned and filtered counts as pairs.
        sync_verlauf_Write()
        '    Backupset (Name); Synchronisationstyp (CMD Parameter); Synchronisation gestartet datum / Uhrzeit; Synchronisationsdauer; Verzeichnis kopiert / Gelöscht-Bereinigt; Datei Kopiert / Gelöscht-Bereinigt; Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt; Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt
        datei_schreiben(Application.StartupPath + "\" + "sync_verlauf.txt", "Backupsetname (" & Parameter1 & "); Synchronisationstyp (CMD Parameter); Synchronisation gestartet datum / Uhrzeit (" & Jetztzeit & " / " & jetztdatum & "); Synchronisationsdauer (" & total_seconds & "); Verzeichnis kopiert / Gelöscht-Bereinigt (" & zählerVerzeichnis & " / " & zählerVerzeichnisBereinigung & "); Datei Kopiert / Gelöscht-Bereinigt (" & zählerDateien & " / " & zählerDateienBereinigung & "); Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerVerzeichnisFilter & " / " & zählerVerzeichnisBereinigungFilter & "); Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerDateienFilter & " / " & zählerDateienBereinigungFilter & ")")


        ' The log buttons and menu items are enabled only if the log file exists. It was created
        ' at the start of this routine, so normally they end up enabled.
        NoFileExtendLogFile5 = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        If System.IO.File.Exists(Application.StartupPath + "\" + "log_" + NoFileExtendLogFile5 + ".txt") Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
        End If
        ' The four blocks cover every combination of the two flags, which here can only be "true"
        ' or "false", so exactly one runs. The layout depends only on bereinigung_aktiv. With
        ' cleanup, the lists become 287 wide, the bar 20 high and the cleanup labels visible.
        ' Without it, the lists are 599 wide, the bar 44 high and those labels hidden. The second
        ' flag does not change any of these values.
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "true" Then
            frmStatus.GroupBox2.Text = "Status für Kopier und Bereinigungsvorgang von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert / Bereinigt)."
            frmStatus.Label10.Visible = True
            frmStatus.ProgressBar1.Height = (20)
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
        ' With cleanup and one-way copying, the layout is the same as the two-way cleanup case
        ' above.
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "false" Then
            frmStatus.GroupBox2.Text = "Status für Kopier und Bereinigungsvorgang von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert / Bereinigt)."
            frmStatus.Label10.Visible = True
            frmStatus.ProgressBar1.Height = (20)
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
        ' Without cleanup, the lists use the full width and the cleanup labels and counters are
        ' hidden, whether or not the run was two-way.
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "true" Then
            frmStatus.GroupBox2.Text = "Status für Kopier von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert)."
            frmStatus.Label10.Visible = False
            frmStatus.ProgressBar1.Height = (44)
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
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "false" Then
            frmStatus.GroupBox2.Text = "Status für Kopier von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert)."
            frmStatus.Label10.Visible = False
            frmStatus.ProgressBar1.Height = (44)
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

        ' The settings are read again, and the backup configuration is read, right before the
        ' e-mail block. That block takes line_11 to line_18 and config_backupset1 to
        ' config_backupset24 from whatever these calls left in place.
        AppSetRead()
        ConfigBackupRead()

        'Email senden wenn zeile 1 True ist, sync auftrag wurde erfolgreich ausgeführt
        If config_backupset1 = "True" Then
            ' Twenty slots, config_backupset5 to config_backupset24, are each checked in turn. An
            ' empty slot is skipped, and every filled one gets its own Email_Sync call with the
            ' same subject, text and connection values. Only the third argument differs between
            ' the calls.
            If config_backupset5 = "" Then
            Else
                ' The message body is built from the duration text and the four copy and cleanup
                ' counts, followed by the free text in config_backupset3. For example:
                ' "Synchronisation-Info: Synchronisationszeit: 12 Minuten ¦ Anzahl Verzeichnisse
                ' kopiert: 3 ¦ …".
                Email_Sync(line_17, line_18, config_backupset5, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset6 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset6, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset7 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset7, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset8 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset8, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset9 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset9, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset10 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset10, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset11 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset11, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset12 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset12, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset13 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset13, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset14 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset14, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset15 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset15, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset16 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset16, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset17 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset17, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset18 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset18, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset19 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset19, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset20 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset20, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset21 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset21, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset22 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset22, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset23 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset23, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
            If config_backupset24 = "" Then
            Else
                Email_Sync(line_17, line_18, config_backupset24, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & total_seconds & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If
        End If

        ' The main window is put back into its normal state as the last step. It is not reached
        ' when an exception leaves the job loop early.
        frmBackup.WindowState = FormWindowState.Normal
    End Sub
End Module
