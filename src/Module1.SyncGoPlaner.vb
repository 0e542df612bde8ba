' Runs one scheduled synchronisation job, read from a semicolon-separated job file named by
' line_1_planer. For each active row whose source folder exists, it may unpack an existing zip in
' the target, copies in the direction of the row's arrow token, may clean up the target, and may
' pack the target again. Each step goes to a log named after the job file; the log is emptied at
' the start and ends with a summary report. Module-level counters and two mode flags are reset
' first and read at the end for the status window, the history file and the mails. Option Compare
' Text makes string = comparisons case-insensitive.
Option Compare Text

Partial Module Module1

    ''' <summary>
    ''' Takes no arguments. It works from module-level values such as line_1_planer and the settings
    ''' the reader calls load, and drives the default instances of frmStatus, frmProgress, frmBackup
    ''' and frmAufgabenplanung. It returns nothing; its results are the files it writes, the list
    ''' view rows and the status window.
    ''' </summary>
    Public Sub SyncGoPlaner()

        ' The label is set to "1" before any work starts and is not touched again in this routine.
        frmAufgabenplanung.LabelAutosync.Text = "1"

        ' Both settings readers run before line_1_planer and the other shared values are first
        ' used below.
        AppSetRead()
        PlanerSetRead()

        'Zähler reseten
        zählerVerzeichnis = 0
        ' The nine counters start at zero, so every figure shown at the end covers only this run.
        ' That includes the log report, the status labels, the history line and the mails. None of
        ' them is reset between rows, so each total spans all rows of the job file together.
        zählerVerzeichnisFilter = 0
        zählerDateien = 0
        zählerDateienFilter = 0
        zählerDateienÜberschrieben = 0

        zählerVerzeichnisBereinigung = 0
        zählerVerzeichnisBereinigungFilter = 0
        zählerDateienBereinigung = 0
        zählerDateienBereinigungFilter = 0

        ' Both flags are strings, not Booleans. They start as "false" and are set to "true" only
        ' inside the loop: by a "----> x" row for cleanup and by a "<---->" row for two-way
        ' copying. Nothing in this routine sets them back, so one such row anywhere in the job
        ' file decides the status window layout chosen at the end.
        bereinigung_aktiv = "false"
        sync_zwei_richtung = "false"

        'Statusfeld löschen 
        frmStatus.ListBox1.Items.Clear()
        frmStatus.ListBox2.Items.Clear()
        frmStatus.ListBox3.Items.Clear()
        frmStatus.ListBox4.Items.Clear()

        ' The second group of lists is cleared too, so no entry from an earlier run survives in
        ' any of the eight lists.
        frmStatus.ListBox5.Items.Clear()
        frmStatus.ListBox6.Items.Clear()
        frmStatus.ListBox7.Items.Clear()
        frmStatus.ListBox8.Items.Clear()

        'Progressbar Null
        frmStatus.ProgressBar1.Value = 0
        ' Both bars start empty. ProgressBar2 is pushed to its maximum after the loop, while this
        ' routine sets the Value of ProgressBar1 only here.
        frmStatus.ProgressBar2.Value = 0

        'Statusfenster aktiv machen
        frmStatus.Show()


        Dim zeit As String
        ' Start date and time are kept as separate strings. They head the log, are parsed back
        ' after the loop to measure the duration, and appear in the history line.
        zeit = Format(DateTime.Now, "HH:mm:ss")
        Dim datum As String
        datum = Format(DateTime.Now, "dd.MM.yyyy")

        Dim line2 As String
        Dim line7 As String


        ' The log name is the job file name without its extension. For example, a line_1_planer of
        ' "Projekt.txt" gives "Projekt" and the log "log_Projekt.txt" in the program folder. The
        ' same expression is rebuilt for every log call below and twice more after the loop, so
        ' all of them write to one file.
        Dim NoFilextendLogFile As String = System.IO.Path.GetFileNameWithoutExtension(line_1_planer)

        'Log Datei erstellen 
        Dim file As System.IO.StreamWriter
        ' CreateText empties an existing log or creates a new one, and the writer is closed at
        ' once. Each run therefore starts with a fresh log and keeps nothing from the previous run
        ' of the same job.
        file = System.IO.File.CreateText(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt")
        file.Close()
        line2 = Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt"

        ' The file is reopened in Append mode on the same path. It is written with the system
        ' default code page, the same encoding used when the job file is read below.
        Dim stream As New System.IO.FileStream(line2, System.IO.FileMode.Append)
        Dim writer As New System.IO.StreamWriter(stream, System.Text.Encoding.Default)

        ' The header names the job file and marks the run as started by the task planner, followed
        ' by the start date and time.
        writer.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writer.WriteLine("Logdatei von Backupset: " & line_1_planer & " (Synchronisation über Aufgabenplaner gestartet.)")
        writer.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writer.WriteLine("Datum: " & datum)
        writer.WriteLine("Uhrzeit: " & zeit)
        writer.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        writer.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        writer.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        ' Closing here releases the log before the loop, where every log line is added through
        ' datei_schreiben with the same path.
        writer.Close()

        Dim file1 As System.IO.StreamReader
        Try
            ' The job file is expected in the program folder under the name held in line_1_planer.
            ' If it is missing, the exception leaves through the Finally below, and the report,
            ' mails and timer switch are skipped.
            file1 = New System.IO.StreamReader(Windows.Forms.Application.StartupPath & "\" & line_1_planer, System.Text.Encoding.Default)
            ' The reader was just opened, so this seek to the start leaves the position where it
            ' already is.
            file1.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)

            Dim line As String
            Dim array() As String
            Dim item As ListViewItem

            Dim ZipFileDir_Backupset As String
            Dim NoFilextendZipFolder As String

            ' Peek returns -1 at end of file, so the loop runs once per remaining line, blank
            ' lines included; those are dropped by the field-count check below.
            Do While file1.Peek() > -1
                line = file1.ReadLine()
                ' Fields are: 0 the arrow token, 1 the source folder, 2 the target folder, 3 the
                ' active flag. For example, "---->;C:\Daten;E:\Sicherung\Daten;True" gives
                ' array(0) = "---->", array(1) = "C:\Daten", array(2) = "E:\Sicherung\Daten" and
                ' array(3) = "True". A folder path that contains a semicolon would shift every
                ' later field.
                array = Split(line, ";")
                ' A blank line or one with fewer than four fields is skipped.
                If UBound(array) < 3 Then Continue Do

                ' The list entry reads source, arrow, target; for the example row that is
                ' "C:\Daten ----> E:\Sicherung\Daten". The item is built before any check, so
                ' every row with at least four fields gets one, and the outcome below sets its
                ' icon.
                item = New ListViewItem(array(1) & " " & array(0) & " " & array(2))

                ' The shared target value is set before the source check, so it also changes for
                ' rows that are inactive or whose source folder is missing. After the loop it
                ' holds the target of the last row read.
                Backupverzeichnis_Ziel_modul = array(2)
                'Existent Backupverzeichnis?

                If System.IO.Directory.Exists(array(1)) = True Then

                    ' control if SyncStatus= true
                    If array(3) = "True" Then
                        ' This point is reached only when the source folder exists and field 3
                        ' equals "True", compared case-insensitively. The arrow token kept in
                        ' SyncPfeil selects one of the three copy branches below and is written
                        ' into the row's closing log lines.
                        SyncPfeil = array(0)

                        'logfile
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")
                        ' Each active row gets a framed start entry naming source and target
                        ' before any archive or copy work.
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & array(1) & ") Ziel-Laufwerk: (" & array(2) & ")")
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")


                        'Read Archiveinstellungen
                        ArchivDateiRead(line_1_planer)

                        ' ArchivDateiRead is called just before, and archiv_backupset2 supplies
                        ' the password after that call. The zip name is the last segment of the
                        ' target path without its extension. Target "E:\Sicherung\Daten" gives
                        ' "Daten" and the zip "E:\Sicherung\Daten\Daten.zip". Target
                        ' "E:\Backup.alt" gives "Backup", because the part after the dot is
                        ' treated as an extension.
                        ZipFileDir_Backupset = System.IO.Path.GetFileNameWithoutExtension(array(2))
                        ZipPackDirectoryPath = array(2)
                        ZipPackPasswort = archiv_backupset2
                        ZipPackDestinationFile = array(2) & "\" & ZipFileDir_Backupset & ".zip"

                        ' This gets the job file name without extension, the same value as
                        ' NoFilextendLogFile; it is assigned again after the extraction.
                        NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(line_1_planer)

                        ' Extraction happens only when a zip already sits at the path the pack
                        ' step below writes to. On a first run there is none, and the row goes
                        ' straight to the copy decision.
                        If System.IO.File.Exists(ZipPackDestinationFile) = True Then

                            ' Both zip routines are called only after Ionic.Zip.dll is found by
                            ' name in the program folder, here and again before packing.
                            If System.IO.File.Exists(Windows.Forms.Application.StartupPath & "\Ionic.Zip.dll") = True Then
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Archivierung:")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Die Archivdatei (" & ZipPackDestinationFile & ") wird in das Ziellaufwerk extrahiert: (" & array(2) & ")")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "")

                                'Immer extractieren (auf Ziellaufwerk entpacken)
                                frmProgress.Show()
                                ' The caption is appended to the label's current text and copied
                                ' into the window title, so both show the same message.
                                frmProgress.Label1.Text = frmProgress.Label1.Text & " Die Archivdatei (" & ZipPackDestinationFile & ") wird jetzt in das Ziellaufwerk extrahiert: (" & array(2) & ")"
                                frmProgress.Text = frmProgress.Label1.Text

                                ' The progress window is pinned as a 1000 by 25 pixel strip at the
                                ' top-left corner of the screen and kept above other windows while
                                ' the extraction runs.
                                frmProgress.Height = 25
                                frmProgress.Width = 1000
                                frmProgress.Left = 0
                                frmProgress.Top = 0

                                frmProgress.TopMost = True

                                ' The routine receives the zip path, the target folder and the
                                ' password. PasswortZipFalsch is read right after the call to tell
                                ' success from a wrong password.
                                Call ZipExtract_module(ZipPackDestinationFile, ZipPackDirectoryPath, ZipPackPasswort)

                                NoFilextendZipLogFile = System.IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Archivierung:")

                                ' An empty PasswortZipFalsch is logged as success and any other
                                ' value as a wrong password. The abort check further down reacts
                                ' only to the value "1".
                                If PasswortZipFalsch = "" Then
                                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde erfolgreich extrahiert.")
                                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "")
                                Else
                                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde nicht extrahiert weil das Passwort nicht korrekt war.")
                                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "")
                                End If

                                ' The progress window is closed once the extraction result has
                                ' been logged.
                                frmProgress.Close()

                            Else

                                ' Without the library nothing is extracted and only a framed
                                ' notice is logged. PasswortZipFalsch is not changed here, and the
                                ' row goes on to copying.
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://downloads.example/Ionic.Zip.zip")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")

                            End If

                        End If

                        ' Copying for the row is skipped only when PasswortZipFalsch is "1" and
                        ' archiv_backupset3 is "True". With a wrong password but any other
                        ' archiv_backupset3 value, the copy branches still run. PasswortZipFalsch
                        ' is cleared at the end of each active row, so a wrong password does not
                        ' carry into the next active row.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisation wurde anhand der Archiveinstellung abgebrochen, weil das Archiv-Passwort nicht korrekt ist.: Quell-Laufwerk: (" & array(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & array(2) & ")")
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        Else
                            ' if SyncVariable = ----> x
                            If SyncPfeil = "----> x" Then
                                ' "----> x" copies source to target and then runs a cleanup pass.
                                ' It also sets bereinigung_aktiv, which selects the status layout
                                ' with cleanup figures at the end.
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisation beginnt:  (" & array(1) & " ----> x " & array(2) & ")")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                bereinigung_aktiv = "true"

                                'kopieren und packen start
                                getAllFoldersPlaner(array(1))
                                ' The folder listing of the source (just above) and then its file
                                ' listing come before the copy call; every branch keeps this
                                ' order. The copy then runs from array(1) to array(2).
                                GetFileListPlaner(array(1), True)
                                OrdnerkopiePlaner(array(1), array(2), False)

                                'bereinigugsfunktion und packen start

                                getAllFoldersBereinigungPlaner(array(2))
                                ' The cleanup pass starts from the target and names the source
                                ' second, the reverse of the copy pass. Because it runs after
                                ' copying, files just copied into the target are part of what it
                                ' lists.
                                GetFileListBereinigungPlaner(array(2), True)
                                OrdnerkopieBereinigungPlaner(array(2), array(1), False)
                            End If

                            ' if SyncVariable = ---->
                            If SyncPfeil = "---->" Then
                                ' "---->" is the plain one-way case: the same three calls as the
                                ' first half of "----> x", with no cleanup pass and no flag
                                ' change.
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisation beginnt:  (" & array(1) & " ----> " & array(2) & ")")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                getAllFoldersPlaner(array(1))
                                GetFileListPlaner(array(1), True)
                                OrdnerkopiePlaner(array(1), array(2), False)
                            End If

                            ' if SyncVariable = <---->
                            If SyncPfeil = "<---->" Then
                                ' "<---->" sets sync_zwei_richtung and copies in both directions,
                                ' without a cleanup pass.
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisation beginnt:  (" & array(1) & " <----> " & array(2) & ")")
                                datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                sync_zwei_richtung = "true"

                                'vor-ort Kopie
                                getAllFoldersPlaner(array(1))
                                GetFileListPlaner(array(1), True)
                                ' First pass: the source is listed and copied into the target.
                                OrdnerkopiePlaner(array(1), array(2), False)

                                'rück-ort kopie
                                getAllFoldersPlaner(array(2))
                                GetFileListPlaner(array(2), True)
                                ' Second pass: the target is listed again and copied back into the
                                ' source. It runs after the first pass, so the target listing
                                ' already includes what was just copied into it.
                                OrdnerkopiePlaner(array(2), array(1), False)
                            End If

                            ' These success lines are written for any arrow value once the abort
                            ' check has passed. That includes a token matching none of the three
                            ' branches, which copied nothing.
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisation erfolgreich beendet: Quell-Laufwerk: (" & array(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & array(2) & ")")
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")


                        End If


                        ' Icon 4 and a tick mark the row as processed, including the case where
                        ' copying was skipped because of a wrong archive password.
                        item.ImageIndex = 4
                        item.Checked = True


                        ' This is the same condition as the abort check above. When copying was
                        ' skipped, packing is skipped too and only a notice is logged, so the zip
                        ' that could not be opened is not packed over.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "")
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Archivierung:")
                            datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde nicht in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt. Da anhand Archiveinstellung der Synchronisationsauftrag abgebrochen wurde weil das Archiv-Passwort nicht korrekt war!")
                        Else
                            'Zip Packen
                            If System.IO.File.Exists(Windows.Forms.Application.StartupPath & "\Archiv_" & line_1_planer) = True Then
                                ' Packing is considered only when an archive settings file named
                                ' "Archiv_" plus the job file name exists in the program folder,
                                ' for example "Archiv_Projekt.txt". The settings are read again
                                ' here, and archiv_backupset1 and archiv_backupset2 are used after
                                ' this read.
                                ArchivDateiRead(line_1_planer)

                                ' Komplette Archivierung wenn Archivvariablen True
                                NoFilextendZipFolder = System.IO.Path.GetFileNameWithoutExtension(array(2))

                                ' The zip name is derived exactly as before extraction, so packing
                                ' writes to the same path the next run's extraction step checks.
                                ' Target "E:\Sicherung\Daten" again gives
                                ' "E:\Sicherung\Daten\Daten.zip". Packing goes ahead only when
                                ' archiv_backupset1 is true.
                                If archiv_backupset1 = True Then

                                    If System.IO.File.Exists(Windows.Forms.Application.StartupPath & "\Ionic.Zip.dll") = True Then

                                        ZipPackDirectoryPath = array(2)
                                        ZipPackPasswort = archiv_backupset2
                                        ZipPackArchivPathName = ""
                                        ' The folder passed for packing is the target as it stands
                                        ' after copying and any cleanup, so the archive is built
                                        ' from the synchronised state.
                                        ZipPackDestinationFile = array(2) & "\" & NoFilextendZipFolder & ".zip"
                                        frmProgress.Show()
                                        frmProgress.Label1.Text = frmProgress.Label1.Text & " Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wird jetzt in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt."
                                        frmProgress.Text = frmProgress.Label1.Text

                                        frmProgress.Height = 25
                                        frmProgress.Width = 1000
                                        frmProgress.Left = 0
                                        frmProgress.Top = 0

                                        frmProgress.TopMost = True


                                        ' Packen 
                                        Call ZipPack_module(ZipPackDirectoryPath, ZipPackPasswort, ZipPackArchivPathName, ZipPackDestinationFile)

                                        ' The packed message is logged once the pack call returns;
                                        ' this routine reads no status from that call.
                                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "")
                                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Archivierung:")
                                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt.")

                                        frmProgress.Close()

                                    Else

                                        ' Without the library only a notice is logged, and the row
                                        ' is still closed as finished below.
                                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://downloads.example/Ionic.Zip.zip")
                                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")

                                    End If

                                End If


                            End If

                        End If

                        ' The row's closing entry is written on every path through the active
                        ' branch, including after an aborted copy.
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisationsauftrag erfolgreich beendet: Quell-Laufwerk: (" & array(1) & ") Ziel-Laufwerk: (" & array(2) & ")")
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")

                        'Eintrag Datei in Logdatei verfassen
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        ' The wrong-password marker is cleared here, so the next active row starts
                        ' without it unless its own extraction sets it again.
                        PasswortZipFalsch = ""

                    Else
                        ' Icon 1, unticked: the source exists but the active flag is not "True".
                        ' Such rows write nothing to the log.
                        item.ImageIndex = 1
                        item.Checked = False
                    End If

                Else
                    ' Icon 3, unticked: the source folder is missing. The row is logged as
                    ' stopped, with no archive or copy work, and the loop moves on to the next
                    ' row.
                    item.ImageIndex = 3
                    item.Checked = False

                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & array(1) & ") Ziel-Laufwerk: (" & array(2) & ")")
                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "Achtung! Synchronisationsauftrag wurde beendet weil Quellverzeichnis nicht existiert: Quell-Laufwerk: (" & array(1) & ") Ziel-Laufwerk: (" & array(2) & ")")
                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "###############################################################################################################################################################################################################")

                    'Eintrag Datei in Logdatei verfassen
                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                    datei_schreiben(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

                End If

                ' Every row with at least four fields is added to the frmBackup list, whatever its
                ' outcome. This routine does not clear the list first, so new rows follow any
                ' entries already there.
                frmBackup.ListView1.Items.Add(item) 'ins listview einsetzen

            Loop

            file1.Close()

        Finally
            ' The Try has a Finally but no Catch. An exception raised in the loop still gets the
            ' reader closed here, then leaves the routine, so the report, history entry, mails and
            ' timer switch below are skipped.
            If file1 IsNot Nothing Then file1.Close()
        End Try

        ' After the loop the overall bar is shown as full, and the four copy and cleanup totals go
        ' to the status labels.
        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Maximum
        frmStatus.LabelAnzVerzKopiert.Text = CStr(zählerVerzeichnis)
        frmStatus.LabelAnzFileKopiert.Text = CStr(zählerDateien)
        frmStatus.LabelAnzVerzBereinigung.Text = CStr(zählerVerzeichnisBereinigung)
        frmStatus.LabelAnzFileBereinigung.Text = CStr(zählerDateienBereinigung)

        'Aktuelle Fertigstellungszeit-------------------------------------------------------------------------
        Dim aktuellezeit1 As String
        Dim aktuelledatum1 As String
        Dim dateDiffSyncLow As Long
        Dim dateDiffSyncEnd As String

        ' The end time is taken after all rows, so the duration covers log setup, extraction,
        ' copying, cleanup and packing for the whole job file.
        aktuellezeit1 = Format(DateTime.Now, "HH:mm:ss")
        aktuelledatum1 = Format(DateTime.Now, "dd.MM.yyyy")

        ' The start and end strings are parsed back into dates with the "dd.MM.yyyy HH:mm:ss"
        ' pattern they were formatted with. Precision is one second.
        dateDiffSyncLow = DateDiff("s", Date.ParseExact(datum & " " & zeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(aktuelledatum1 & " " & aktuellezeit1, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
        ' Durations up to 600 seconds are reported in seconds. Because the dates are part of the
        ' parsed values, a start at 23:59:30 on one day and an end at 00:00:10 on the next give
        ' "40 Sekunden".
        dateDiffSyncEnd = dateDiffSyncLow & " Sekunden"

        ' Above 600 seconds the text switches to minutes. DateDiff with "n" returns whole elapsed
        ' minutes and drops the rest, so 620 seconds gives "10 Minuten". Exactly 600 seconds stays
        ' "600 Sekunden".
        If dateDiffSyncLow > 600 Then
            dateDiffSyncLow = DateDiff("n", Date.ParseExact(datum & " " & zeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(aktuelledatum1 & " " & aktuellezeit1, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
            dateDiffSyncEnd = dateDiffSyncLow & " Minuten"
        End If

        'End Aktuelle Fertigstellungszeit-------------------------------------------------------------------------

        Dim NoFilextendLogFile5 As String
        ' The report goes into the same log as the row entries, with its name built the same way
        ' from line_1_planer.
        NoFilextendLogFile5 = System.IO.Path.GetFileNameWithoutExtension(line_1_planer)

        'Logdatei öffnen und reinscheiben
        line7 = Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile5 & ".txt"

        ' Append mode puts the report after everything the loop wrote.
        Dim stream5 As New System.IO.FileStream(line7, System.IO.FileMode.Append)
        Dim writer5 As New System.IO.StreamWriter(stream5, System.Text.Encoding.Default)

        ' Passing 0 as a second argument selects the composite-format overload of WriteLine. No
        ' line contains a {0} placeholder, so the 0 never appears in the text, but a brace in any
        ' of these strings would be read as format syntax.
        writer5.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        writer5.WriteLine("Synchronisationsbericht:", 0)
        writer5.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        ' The date and time in the report are those of the end of the run, not the start written
        ' in the header.
        writer5.WriteLine("Datum; " & aktuelledatum1, 0)
        writer5.WriteLine("Uhrzeit; " & aktuellezeit1, 0)
        writer5.WriteLine("Synchronisationszeit; " & dateDiffSyncEnd, 0)
        writer5.WriteLine("Anzahl Verzeichnisse kopiert; " & zählerVerzeichnis, 0)
        writer5.WriteLine("Anzahl Dateien kopiert; " & zählerDateien, 0)
        writer5.WriteLine("Anzahl Verzeichnisse bereinigt; " & zählerVerzeichnisBereinigung, 0)
        writer5.WriteLine("Anzahl Dateien bereinigt; " & zählerDateienBereinigung, 0)
        writer5.WriteLine("Anzahl Dateien überschrieben; " & zählerDateienÜberschrieben, 0)
        writer5.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        writer5.WriteLine("Dateien die durch den Filter von der Synchronisation ausgeschlossen wurden:", 0)
        writer5.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
        ' The four filter counts show what the filters kept out of copying and cleanup. Besides
        ' here, they appear only in the history line, not in the status labels or mails.
        writer5.WriteLine("Dateien entsprechen dem Filter und wurden nicht kopiert; " & zählerDateienFilter, 0)
        writer5.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht kopiert oder gelöscht; " & zählerVerzeichnisFilter, 0)
        writer5.WriteLine("Dateien entsprechen dem Filter und wurden nicht bereinigt; " & zählerDateienBereinigungFilter, 0)
        writer5.WriteLine("Dateien und Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht bereinigt; " & zählerVerzeichnisBereinigungFilter, 0)
        writer5.WriteLine("Synchronisationsbericht ende", 0)
        writer5.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)

        writer5.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        writer5.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
        ' The log is closed before the history file is written and before the existence of the log
        ' is tested below.
        writer5.Close()


        ' Statusfeld aktiv lassen -----------------------------------------------------------
        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
        ' End Statusfeld aktiv lassen -----------------------------------------------------------
        '
        'Schreiben in Verlaufsdatei
        Call sync_verlauf_Write()
        ' sync_verlauf_Write is called first, then one line is appended to sync_verlauf.txt in the
        ' program folder. It holds the job name, the run type, start time and date, duration and
        ' all eight copy, cleanup and filter counts, each group in parentheses and separated by
        ' semicolons.
        datei_schreiben(Windows.Forms.Application.StartupPath & "\sync_verlauf.txt", "Backupsetname (" & line_1_planer & "); Synchronisationstyp (Aufgabenplanung); Synchronisation gestartet datum / Uhrzeit (" & zeit & " / " & datum & "); Synchronisationsdauer (" & dateDiffSyncEnd & "); Verzeichnis kopiert / Gelöscht-Bereinigt (" & zählerVerzeichnis & " / " & zählerVerzeichnisBereinigung & "); Datei Kopiert / Gelöscht-Bereinigt (" & zählerDateien & " / " & zählerDateienBereinigung & "); Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerVerzeichnisFilter & " / " & zählerVerzeichnisBereinigungFilter & "); Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerDateienFilter & " / " & zählerDateienBereinigungFilter & ")")


        'Sicherstellen dass logdatei vorhanden
        Dim NoFilextendLogFile6 As String
        NoFilextendLogFile6 = System.IO.Path.GetFileNameWithoutExtension(line_1_planer)
        ' The log button and both log menu items in frmBackup are enabled only if the log file
        ' exists at this point; it was created at the start of the run.
        If System.IO.File.Exists(Windows.Forms.Application.StartupPath & "\log_" & NoFilextendLogFile6 & ".txt") = True Then
            frmBackup.Button3.Enabled = True
            frmBackup.LogDToolStripMenuItem.Enabled = True
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            frmBackup.Button3.Enabled = False
            frmBackup.LogDToolStripMenuItem.Enabled = False
            frmBackup.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
        End If

        'Condition 1 -----------------------------------------------
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "true" Then
            ' Conditions 1 and 2 set the same layout, so the result depends only on
            ' bereinigung_aktiv. After any "----> x" row, the four lists are 287 wide, the
            ' progress bar is 20 high, and the cleanup labels and counts are visible. Since the
            ' flags here hold only "true" or "false", exactly one of the four conditions applies.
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
        'End Condition 1 ll------------------------------------------

        'Condition 2 -----------------------------------------------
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
        'End Condition 2 ll-----------------------------------------

        'Condition 3 -----------------------------------------------
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "true" Then
            ' Conditions 3 and 4 are likewise identical. With no cleanup row, the lists widen to
            ' 599, the bar grows to 44, and the cleanup labels and counts are hidden.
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
        'End Condition 3 ll-----------------------------------------

        'Condition 4 -----------------------------------------------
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
        'End Condition 4 ll-----------------------------------------

        AppSetRead()
        ' The application settings and the job's backup configuration are read just before the
        ' mail step. The mail step uses config_backupset1 to config_backupset24, line_11 to
        ' line_15, line_17 and line_18 as they stand after these calls.
        ConfigBackupReadPlaner()

        ' Email-servicemodul starten falls erstes feld email angeben
        If config_backupset1 = "True" Then

            'Email_Sync
            If config_backupset5 = "" Then
            Else
                ' Mails go out only when config_backupset1 is "True", compared case-insensitively.
                ' Each of the twenty fields config_backupset5 to config_backupset24 that is not
                ' empty leads to one Email_SyncPlaner call with that field as the third argument.
                ' All calls share one text: the duration, the four copy and cleanup counts, then
                ' config_backupset3.
                Email_SyncPlaner(line_17, line_18, config_backupset5, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' An empty field only skips its own call through the empty Then branch, so a gap
            ' between filled fields does not stop later fields from being used.
            If config_backupset6 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset6, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset7 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset7, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset8 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset8, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset9 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset9, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset10 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset10, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset11 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset11, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset12 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset12, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset13 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset13, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset14 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset14, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset15 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset15, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset16 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset16, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset17 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset17, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset18 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset18, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset19 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset19, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset20 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset20, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset21 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset21, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset22 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset22, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset23 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset23, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            If config_backupset24 = "" Then
            Else
                Email_SyncPlaner(line_17, line_18, config_backupset24, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & dateDiffSyncEnd & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

        End If


        ' The main backup window is set back to normal window state once the run is finished.
        frmBackup.WindowState = FormWindowState.Normal

        ' Aufgabenplaner Timer starten.
        frmAufgabenplanung.Timer1.Enabled = False
        ' As the last step Timer1 is switched off and Timer2 on; this is reached only when no
        ' exception left the loop above.
        frmAufgabenplanung.Timer2.Enabled = True

    End Sub


End Module
