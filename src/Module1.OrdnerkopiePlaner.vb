' Copies a source folder tree into a target folder, one folder per call, and records every
' decision in the frmStatus list boxes, in shared counters and in a log file named after
' line_1_planer. Each call reloads the config and filter globals, creates the target folder when
' it is missing, walks the files directly in the source folder, and then calls itself for every
' subfolder with the matching target path. When config_backupset29 is "True", name, extension and
' folder filters decide what is skipped. Otherwise only the pagefile.sys exclusion and the
' overwrite options apply. Option Compare Text makes every string =, <> and Like test below ignore
' case.
Option Compare Text

Imports System.Runtime.InteropServices
Imports System.IO
Imports Ionic.Zip
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Net.Sockets
Imports System.Windows.Forms.Application
Imports System.Reflection

Partial Module Module1
    ''' <summary>
    ''' Quelle is the source folder and Ziel its target counterpart. Child paths are built as Ziel
    ''' &amp; "\" &amp; name, so Ziel "E:\Sicherung" and the file "a.txt" give "E:\Sicherung\a.txt".
    ''' Ueberschreiben chooses the file path taken below. When it is True, every file goes to
    ''' File.Copy with overwrite enabled and the date options are never consulted. When it is False,
    ''' a file whose target already exists is handed to the options in config_backupset25, 26 and
    ''' 27. The recursive calls pass Ueberschreiben on unchanged, so the whole tree follows one
    ''' choice.
    ''' </summary>
    Public Sub OrdnerkopiePlaner(ByVal Quelle As String, ByVal Ziel As String, ByVal Ueberschreiben As Boolean)
        ' PlanerSetRead runs at the start of every call, recursive ones included, before anything
        ' on the form is read. If it raises an error, that happens before this call's own On Error
        ' line. In a nested call the error is then caught by the caller's active handler instead
        ' of this one.
        PlanerSetRead()
        'Zählen der Anzahl kopierter und nicht kopierter Dateien und Ordner:
        Dim ListBox1Items As Integer
        ' The counts are read afresh on every call. ListBox1's count goes to LabelAnzVerz and
        ' ListBox2's to LabelAnzFile, so 12 and 340 items show as "12" and "340". The Integer
        ' becomes label text through VB's implicit conversion. This method itself only adds to
        ' ListBox3 and ListBox4, so its own work never changes these two numbers during the
        ' recursion.
        ListBox1Items = frmStatus.ListBox1.Items.Count
        Dim ListBox2Items As Integer
        ListBox2Items = frmStatus.ListBox2.Items.Count
        frmStatus.LabelAnzVerz.Text = ListBox1Items
        frmStatus.LabelAnzFile.Text = ListBox2Items

        ' Maximum is the ListBox2 count, and every file handled below adds exactly one to Value,
        ' whether it is copied, filtered or only compared by date. Each recursive call sets
        ' Maximum to the same number again, which leaves Value where it was, so the bar keeps
        ' counting across the whole tree. If more files are handled than ListBox2 holds, setting
        ' Value above Maximum throws ArgumentOutOfRangeException. Once On Error is active, that
        ' exception ends this call through ende.
        frmStatus.ProgressBar1.Maximum = frmStatus.ListBox2.Items.Count

        ' DirectoryInfo only stores the path here. The folder is first touched by GetFiles further
        ' down, which throws DirectoryNotFoundException if Quelle does not exist. By then On Error
        ' GoTo ende is active on both branches, so a missing source folder becomes one error entry
        ' instead of an exception for the caller.
        Dim OriginDirectory As DirectoryInfo = New DirectoryInfo(Quelle)
        ' The config globals are reloaded on every call, so each folder of the tree is handled
        ' with the values present at that moment. Below, config_backupset25 to 27 select the
        ' overwrite rule and 29 turns filtering on. Values 30 and 31 choose which filter tests
        ' apply. This method only ever compares them with the text "True".
        ConfigBackupReadPlaner()
        ' Runs before any filter_backupset slot is tested below, and again for each subfolder
        ' through the recursion. Of those slots, this method reads 2 to 92 as name and extension
        ' patterns and 94 to 113 as folder entries.
        FilterDateiReadPlaner()
        ' Because of Option Compare Text this test also accepts "true" or "TRUE". Any other value
        ' takes the plain branch near the end. That branch applies no name, extension or folder
        ' filter, and only pagefile.sys and the overwrite options still shape the result.
        If config_backupset29 = "True" Then

            ' In this test each folder-filter entry is compared with Quelle, the full source path.
            ' Under Option Compare Text a hit needs an entry equal to the whole path apart from
            ' case. An entry "d:\daten\temp" matches Quelle "D:\Daten\Temp" but not
            ' "D:\Daten\Temp\Alt". Characters such as # or [ in a folder name have no special
            ' meaning. VB Or does not short-circuit, so
            ' all twenty entries are tested every time. The same twenty-entry test appears
            ' thirteen times in this method, and a change to the folder-filter slots has to be
            ' made in every copy.
            If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                ' Ordner kopieren:
                If Directory.Exists(Ziel) = False Then
                    ' A folder-filter hit means the target folder is not created, and only a
                    ' missing target produces this entry. When Ziel already exists, nothing is
                    ' listed or logged for the folder itself. The file loop below still runs for
                    ' this folder, but every copy and overwrite branch repeats the folder test, so
                    ' no file directly in Quelle is copied or overwritten. The subfolder loop also
                    ' still runs, and each subfolder is tested by its own full path.
                    frmStatus.ListBox3.Items.Add("Verzeichnis nicht kopiert: Entspricht dem Verzeichnis-Filter: " & Quelle & " " & SyncPfeil & " " & Ziel)
                    ' zählerVerzeichnisFilter is a shared counter that this method never resets,
                    ' so it totals the folders held back by the folder filter over the whole
                    ' recursive run.
                    zählerVerzeichnisFilter = zählerVerzeichnisFilter + 1
                    Dim logdateinamesotrage As String
                    ' GetFileNameWithoutExtension drops both the folder and the extension of
                    ' line_1_planer. A value "C:\plans\weekly.cfg" gives "weekly", and the line
                    ' then goes to log_weekly.txt in the application's startup folder. Every
                    ' branch below rebuilds the same path this way before it calls
                    ' datei_schreiben.
                    logdateinamesotrage = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                    Dim log As String = Application.StartupPath & "\log_" & (logdateinamesotrage) & ".txt"
                    ' The log line separates its fields with "; " and ends with source, SyncPfeil
                    ' and target. That last part is the same text the ListBox3 entry shows, so
                    ' list and log can be matched line by line.
                    datei_schreiben(log, "Verzeichnis kopieren; Verzeichnis nicht kopiert; Entspricht dem Verzeichnis-Filter; " & Quelle & " " & SyncPfeil & " " & Ziel)
                End If
            Else

                'Zählen der Anzahl kopierter und nicht kopierter Dateien und Ordner:
                ' Ordner kopieren:
                If Directory.Exists(Ziel) = False Then
                    ' CreateDirectory also creates any missing parents of Ziel. It runs before
                    ' this call's On Error line. If it fails inside a nested call, the exception
                    ' passes back to the caller, whose handler then ends the caller's own work on
                    ' its remaining files and subfolders. In the outermost call the exception
                    ' reaches whoever called OrdnerkopiePlaner.
                    IO.Directory.CreateDirectory(Ziel)
                    ' ListBox3 receives the folder entries and ListBox4 the file entries and
                    ' errors. A plain source SyncPfeil target entry without a prefix stands for a
                    ' folder that was created.
                    frmStatus.ListBox3.Items.Add(Quelle & " " & SyncPfeil & " " & Ziel)
                    ' zählerVerzeichnis counts created target folders only. A folder whose target
                    ' already exists is neither listed nor counted.
                    zählerVerzeichnis = zählerVerzeichnis + 1
                    Dim logdateinamesotrage As String
                    logdateinamesotrage = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                    Dim log As String = Application.StartupPath & "\log_" & (logdateinamesotrage) & ".txt"
                    datei_schreiben(log, "Verzeichnis kopiert; " & Quelle & " " & SyncPfeil & " " & Ziel)
                End If
            End If
            ' Dateien kopieren:
            ' Läuft durch alle Dateien und kopiert jede von diesen.
            On Error GoTo ende ' hierdurch wird eine Meldung unterdrückt, wenn Dateien z.B. gesperrt sind....

            Dim FileItem As FileInfo
            Dim dateierweiterung As String
            ' GetFiles returns only the files directly inside Quelle, hidden and system files
            ' included. Files in subfolders are reached through the recursion at the end. Each
            ' iteration adds exactly one step to the progress bar, whichever branch it takes.
            For Each FileItem In OriginDirectory.GetFiles()
                ' GetExtension keeps the leading dot and the letter case of the name.
                ' "Bericht.Docx" gives ".Docx", and "archiv.tar.gz" gives only ".gz". An extension
                ' entry therefore has to include the dot or start with a wildcard, as in ".gz" or
                ' "*gz", to match.
                dateierweiterung = IO.Path.GetExtension(FileItem.FullName.ToString)
                ' A name without any extension yields an empty string, which becomes "." before
                ' the filters run. An extension entry "." therefore selects exactly the files that
                ' have no extension, such as "README" or "Makefile", because any real extension
                ' has characters after its dot.
                If dateierweiterung = "" Then
                    dateierweiterung = "."
                End If

                Dim filtermakefilecopy As Integer
                ' filtermakefilecopy is 1 only when the target file exists and Ueberschreiben is
                ' False, and the file then goes to the date-based overwrite options further down.
                ' It is 0 when the target is missing, or whenever Ueberschreiben is True even if
                ' the target exists. In that case the filter branches decide about a plain
                ' File.Copy. VB's And does not short-circuit, so File.Exists is called in both
                ' cases.
                If File.Exists(Ziel & "\" & FileItem.Name.ToString) = True And Ueberschreiben = False Then ' wenn die Datei schon exisitert und überschreiben auf False steht
                    filtermakefilecopy = 1
                Else
                    filtermakefilecopy = 0
                End If
                If filtermakefilecopy = 0 Then

                    ' On this copy path the name and extension filter runs when either
                    ' config_backupset30 or 31 is "True", and the two are not told apart. When
                    ' neither is "True", control goes to the Else further down, where only the
                    ' folder test and the pagefile.sys check remain.
                    If config_backupset30 = "True" Or config_backupset31 = "True" Then
                        ' Here the file name or extension is the text and the filter entries are
                        ' the patterns, so entries may use Like wildcards such as "*.tmp" or "~*".
                        ' Matching ignores case under Option Compare Text, so an extension ".TMP"
                        ' matches an entry ".tmp". Slots 2 to 16 and 73 to 92 are tested against
                        ' FileItem.Name, and slots 18 to 72 against the extension. This list
                        ' appears four times in the method and the copies must be kept identical.
                        ' A hit means the file is never copied on this path; the folder test below
                        ' only chooses which message is written.
                        If (FileItem.Name Like filter_backupset2) Or (FileItem.Name Like filter_backupset4) Or (FileItem.Name Like filter_backupset6) Or (FileItem.Name Like filter_backupset8) Or (FileItem.Name Like filter_backupset10) Or (FileItem.Name Like filter_backupset12) Or (FileItem.Name Like filter_backupset14) Or (FileItem.Name Like filter_backupset16) Or (dateierweiterung Like filter_backupset18) Or (dateierweiterung Like filter_backupset20) _
                        Or (dateierweiterung Like filter_backupset22) Or (dateierweiterung Like filter_backupset24) Or (dateierweiterung Like filter_backupset26) Or (dateierweiterung Like filter_backupset28) Or (dateierweiterung Like filter_backupset30) Or (dateierweiterung Like filter_backupset32) Or (dateierweiterung Like filter_backupset34) Or (dateierweiterung Like filter_backupset36) Or (dateierweiterung Like filter_backupset38) Or (dateierweiterung Like filter_backupset40) _
                        Or (dateierweiterung Like filter_backupset42) Or (dateierweiterung Like filter_backupset44) Or (dateierweiterung Like filter_backupset46) Or (dateierweiterung Like filter_backupset48) Or (dateierweiterung Like filter_backupset50) Or (dateierweiterung Like filter_backupset52) Or (dateierweiterung Like filter_backupset53) Or (dateierweiterung Like filter_backupset54) Or (dateierweiterung Like filter_backupset55) Or (dateierweiterung Like filter_backupset56) _
                        Or (dateierweiterung Like filter_backupset57) Or (dateierweiterung Like filter_backupset58) Or (dateierweiterung Like filter_backupset59) Or (dateierweiterung Like filter_backupset60) Or (dateierweiterung Like filter_backupset61) Or (dateierweiterung Like filter_backupset62) Or (dateierweiterung Like filter_backupset63) Or (dateierweiterung Like filter_backupset64) Or (dateierweiterung Like filter_backupset65) Or (dateierweiterung Like filter_backupset66) _
                        Or (dateierweiterung Like filter_backupset67) Or (dateierweiterung Like filter_backupset68) Or (dateierweiterung Like filter_backupset69) Or (dateierweiterung Like filter_backupset70) Or (dateierweiterung Like filter_backupset71) Or (dateierweiterung Like filter_backupset72) Or (FileItem.Name Like filter_backupset73) Or (FileItem.Name Like filter_backupset74) Or (FileItem.Name Like filter_backupset75) Or (FileItem.Name Like filter_backupset76) _
                        Or (FileItem.Name Like filter_backupset77) Or (FileItem.Name Like filter_backupset78) Or (FileItem.Name Like filter_backupset79) Or (FileItem.Name Like filter_backupset80) Or (FileItem.Name Like filter_backupset81) Or (FileItem.Name Like filter_backupset82) Or (FileItem.Name Like filter_backupset83) Or (FileItem.Name Like filter_backupset84) Or (FileItem.Name Like filter_backupset85) Or (FileItem.Name Like filter_backupset86) _
                        Or (FileItem.Name Like filter_backupset87) Or (FileItem.Name Like filter_backupset88) Or (FileItem.Name Like filter_backupset89) Or (FileItem.Name Like filter_backupset90) Or (FileItem.Name Like filter_backupset91) Or (FileItem.Name Like filter_backupset92) Then

                            ' A name or extension hit already keeps the file from being copied.
                            ' This folder test only chooses between two message and log texts, one
                            ' naming both filters and one naming only the file filter. Both
                            ' outcomes add one progress step and one to zählerDateienFilter.
                            If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                ' Skipped files advance the bar just like copied ones, so the bar
                                ' counts handled files, not copied files.
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                ' zählerDateienFilter collects files held back by a filter or by
                                ' the pagefile.sys exclusion. It is not part of the title text
                                ' built on the next line.
                                zählerDateienFilter = zählerDateienFilter + 1
                                ' The title is rebuilt from five shared counters, as in
                                ' "Statusfenster -> 3 Verz. kopiert. 41 Dat. kopiert. 0 Verz.
                                ' bereinigt. 0 Dat. bereinigt. 2 Dat. übers.". This method reads
                                ' zählerVerzeichnisBereinigung and zählerDateienBereinigung but
                                ' never changes them. The date-based overwrite branches do not
                                ' rebuild the title, so an overwrite shows in it only at the next
                                ' rebuild on a copy branch.
                                frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                                Dim logdateinamensotrage As String
                                logdateinamensotrage = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                ' The log text repeats the ListBox4 entry with "; " between its
                                ' fields. FullName and Name are used here without ToString, which
                                ' yields the same strings.
                                datei_schreiben(log, "Datei kopieren; Datei nicht kopiert; Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            Else
                                ' This branch is taken when a name or extension slot matched but
                                ' the folder is not on the folder list. The file is still not
                                ' copied, and only the wording of the message differs from the
                                ' branch above.
                                frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateienFilter = zählerDateienFilter + 1
                                frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                                Dim logdateinamensotrage As String
                                logdateinamensotrage = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei kopieren; Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            End If
                        ElseIf ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                            frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                            'Status-Fenster Count-Anzeige
                            frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                            zählerDateienFilter = zählerDateienFilter + 1
                            frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                            Dim logdateinamensotrage As String
                            logdateinamensotrage = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                            datei_schreiben(log, "Datei kopieren; Datei nicht kopiert; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                        Else ' Zählen der Anzahl kopierter und nicht kopierter Dateien und Ordner:
                            ' Dateien kopieren:
                            Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                            ' Without wildcards, Like compares the whole name, and under Option
                            ' Compare Text it ignores case. "PAGEFILE.SYS" is therefore caught as
                            ' well, while "pagefile.sys.bak" is not. This branch lists and counts
                            ' the file as filtered but, unlike the copy branch beside it, does not
                            ' rebuild the title.
                            If FileItem.Name Like "pagefile.sys" = True Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateienFilter = zählerDateienFilter + 1
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            Else
                                ' Here either the target does not exist yet, or Ueberschreiben is
                                ' True and File.Copy replaces the target. With overwrite enabled,
                                ' a read-only target makes File.Copy throw
                                ' UnauthorizedAccessException, which ends this call through ende.
                                ' Write protection is cleared only in the date-based overwrite
                                ' branches.
                                File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                ' zählerDateien rises only after File.Copy has returned. A failed
                                ' copy jumps to ende before this line, so it is never counted as
                                ' copied.
                                zählerDateien = zählerDateien + 1
                                frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei kopieren; Datei kopiert; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            End If
                        End If
                    Else
                        ' Neither config_backupset30 nor 31 is "True", so no name or extension
                        ' slot is tested. Only the folder filter and the pagefile.sys check can
                        ' keep a file from being copied.
                        If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                            ' Dateien kopieren:

                            Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                            ' Inside a folder on the folder list, pagefile.sys gets a message that
                            ' names both reasons. Either way the file is not copied and is counted
                            ' once as filtered.
                            If FileItem.Name Like "pagefile.sys" = True Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateienFilter = zählerDateienFilter + 1
                                frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            Else
                                frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateienFilter = zählerDateienFilter + 1
                                frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei kopieren; Datei nicht kopiert; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            End If
                        Else ' Zählen der Anzahl kopierter und nicht kopierter Dateien und Ordner:
                            ' Dateien kopieren:
                            Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                            ' From here the code matches the unfiltered copy branch of the
                            ' name-filter path. The one difference is that this pagefile.sys
                            ' branch also rebuilds the title text.
                            If FileItem.Name Like "pagefile.sys" = True Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateienFilter = zählerDateienFilter + 1
                                frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            Else
                                ' Same copy as the one on the name-filter path: the target is new,
                                ' or Ueberschreiben is True and the existing target is replaced
                                ' without the date options.
                                File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateien = zählerDateien + 1
                                frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei kopieren; Datei kopiert; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                            End If
                        End If
                    End If
                Else ' Wenn die Datei existiert und überschreiben auf False steht
                    ' Handles a target that already exists while Ueberschreiben is False. The
                    ' single progress step is taken here, before any date is read. The file
                    ' therefore counts once, whether none, one or several of the three overwrite
                    ' options then act on it.
                    frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                    Dim datum_orig_datei, datum_kopie_datei As Date
                    ' Both times come from File.GetLastWriteTime in local time and are read once,
                    ' before any option acts. If an earlier option block replaces the target, the
                    ' later blocks still compare these stored values, not the new target time.
                    datum_orig_datei = File.GetLastWriteTime(FileItem.FullName.ToString)
                    datum_kopie_datei = File.GetLastWriteTime(Ziel & "\" & FileItem.Name.ToString)
                    ' The config is read again for every existing target file, so the values 25,
                    ' 26, 27 and 31 tested below are the ones present now, not only those loaded
                    ' at the start of the call. The filter slots are not reloaded here.
                    ConfigBackupReadPlaner()
                    ' Options 25, 26 and 27 are three separate If blocks, not an If/ElseIf chain.
                    ' When more than one is "True", each runs in turn. For a newer source with 25
                    ' and 27 both set, the target is deleted and copied twice, and
                    ' zählerDateienÜberschrieben rises by two.
                    If config_backupset25 = "True" Then ' übers. wenn Quelldatei neuer als Zieldatei
                        ' On this existing-file path config_backupset31 alone decides which
                        ' filters apply. When it is "True", only the folder filter is tested.
                        ' Otherwise the name and extension slots are tested first, then the folder
                        ' filter. config_backupset30 is not read on this path.
                        If config_backupset31 = "True" Then
                            ' A folder-filter hit keeps the target even when the source is newer.
                            ' With an equal or older source date nothing happens at all: no list
                            ' entry, no log line and no counter change.
                            If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                If datum_orig_datei > datum_kopie_datei Then
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    ' pagefile.sys counts as filtered here without a progress step
                                    ' of its own, since the step for this file was already taken
                                    ' at the top of the existing-file branch.
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                End If
                            Else
                                ' Only a strictly newer source is copied. A source written at
                                ' 10:05 against a target at 10:00 replaces it. At 10:00 or 09:55
                                ' the file is left as it is, with no list entry and no log line.
                                If datum_orig_datei > datum_kopie_datei Then
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        ' Ueberschreiben is always False on this path, as the test
                                        ' before the branch guarantees. File.Copy would therefore
                                        ' throw IOException while the target still existed, and
                                        ' the File.Delete before it is what makes room.
                                        ' RemoveWriteProtection on the same path has to come
                                        ' before the delete, because File.Delete throws
                                        ' UnauthorizedAccessException on a read-only file.
                                        ' File.OpenRead makes a source that cannot be read fail
                                        ' before the old target is deleted.
                                        File.OpenRead(FileItem.FullName.ToString).Close()
                                        RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                        File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                        File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                        ' The overwrite is listed with the same plain entry as a
                                        ' fresh copy. Only the log text and
                                        ' zählerDateienÜberschrieben tell the two apart.
                                        frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                End If
                            End If
                        Else
                            ' With config_backupset31 not "True", the same name and extension
                            ' patterns as on the copy path are tested here. A hit now holds back
                            ' an overwrite instead of a copy.
                            If ((FileItem.Name Like filter_backupset2) Or (FileItem.Name Like filter_backupset4) Or (FileItem.Name Like filter_backupset6) Or (FileItem.Name Like filter_backupset8) Or (FileItem.Name Like filter_backupset10) Or (FileItem.Name Like filter_backupset12) Or (FileItem.Name Like filter_backupset14) Or (FileItem.Name Like filter_backupset16) Or (dateierweiterung Like filter_backupset18) Or (dateierweiterung Like filter_backupset20) _
                            Or (dateierweiterung Like filter_backupset22) Or (dateierweiterung Like filter_backupset24) Or (dateierweiterung Like filter_backupset26) Or (dateierweiterung Like filter_backupset28) Or (dateierweiterung Like filter_backupset30) Or (dateierweiterung Like filter_backupset32) Or (dateierweiterung Like filter_backupset34) Or (dateierweiterung Like filter_backupset36) Or (dateierweiterung Like filter_backupset38) Or (dateierweiterung Like filter_backupset40) _
                            Or (dateierweiterung Like filter_backupset42) Or (dateierweiterung Like filter_backupset44) Or (dateierweiterung Like filter_backupset46) Or (dateierweiterung Like filter_backupset48) Or (dateierweiterung Like filter_backupset50) Or (dateierweiterung Like filter_backupset52) Or (dateierweiterung Like filter_backupset53) Or (dateierweiterung Like filter_backupset54) Or (dateierweiterung Like filter_backupset55) Or (dateierweiterung Like filter_backupset56) _
                            Or (dateierweiterung Like filter_backupset57) Or (dateierweiterung Like filter_backupset58) Or (dateierweiterung Like filter_backupset59) Or (dateierweiterung Like filter_backupset60) Or (dateierweiterung Like filter_backupset61) Or (dateierweiterung Like filter_backupset62) Or (dateierweiterung Like filter_backupset63) Or (dateierweiterung Like filter_backupset64) Or (dateierweiterung Like filter_backupset65) Or (dateierweiterung Like filter_backupset66) _
                            Or (dateierweiterung Like filter_backupset67) Or (dateierweiterung Like filter_backupset68) Or (dateierweiterung Like filter_backupset69) Or (dateierweiterung Like filter_backupset70) Or (dateierweiterung Like filter_backupset71) Or (dateierweiterung Like filter_backupset72) Or (FileItem.Name Like filter_backupset73) Or (FileItem.Name Like filter_backupset74) Or (FileItem.Name Like filter_backupset75) Or (FileItem.Name Like filter_backupset76) _
                            Or (FileItem.Name Like filter_backupset77) Or (FileItem.Name Like filter_backupset78) Or (FileItem.Name Like filter_backupset79) Or (FileItem.Name Like filter_backupset80) Or (FileItem.Name Like filter_backupset81) Or (FileItem.Name Like filter_backupset82) Or (FileItem.Name Like filter_backupset83) Or (FileItem.Name Like filter_backupset84) Or (FileItem.Name Like filter_backupset85) Or (FileItem.Name Like filter_backupset86) _
                            Or (FileItem.Name Like filter_backupset87) Or (FileItem.Name Like filter_backupset88) Or (FileItem.Name Like filter_backupset89) Or (FileItem.Name Like filter_backupset90) Or (FileItem.Name Like filter_backupset91) Or (FileItem.Name Like filter_backupset92)) = True Then

                                ' A name or extension hit is combined with the folder test only to
                                ' pick the message. The target is kept in both cases.
                                If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                    ' The date is checked before anything is listed. A filtered
                                    ' file whose source is not newer produces no entry and is not
                                    ' counted as filtered.
                                    If datum_orig_datei > datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            frmStatus.ListBox4.Items.Add("Datei überschreiben: Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer); Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                Else
                                    ' A name or extension hit without a folder hit also keeps the
                                    ' target, and it too is reported only when the source is
                                    ' newer.
                                    If datum_orig_datei > datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            ' Nothing on disk changes in this branch. The list
                                            ' entry, the log line and zählerDateienFilter are its
                                            ' only effects.
                                            frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer): Entspricht dem Datei-Dateierweiterung-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer); Entspricht dem Datei-Dateierweiterung-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                End If
                            Else
                                ' No name or extension slot matched, so only a folder-filter hit
                                ' can still keep the target here.
                                If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                    If datum_orig_datei > datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            frmStatus.ListBox4.Items.Add("Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                Else
                                    ' Strictly newer source only, as in the config_backupset31
                                    ' branch. With equal or older dates this file leaves no trace
                                    ' in the lists or the log.
                                    If datum_orig_datei > datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            ' Same four calls in the same order as in the
                                            ' config_backupset31 overwrite branch. The
                                            ' Ueberschreiben passed to File.Copy is False here as
                                            ' well.
                                            File.OpenRead(FileItem.FullName.ToString).Close()
                                            RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                            File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                            File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                            frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' Tested whether or not option 25 already acted on this file. Because the
                    ' dates were read before that block, a file that 25 just replaced still
                    ' compares as different here. It is deleted and copied a second time when 26
                    ' is "True" as well.
                    If config_backupset26 = "True" Then ' übers. immer wenn sich das Änderungsdatum des Files geändert hat, older & newer...
                        If config_backupset31 = "True" Then
                            If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                ' Any difference counts, newer or older. A source from 09:55
                                ' against a target from 10:00 replaces the target, which option 25
                                ' would leave alone. Equal times skip the file without an entry.
                                ' File.Copy on Windows keeps the source's last write time, so
                                ' after an overwrite both times match and the next run leaves the
                                ' file alone.
                                If datum_orig_datei <> datum_kopie_datei Then
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                End If
                            Else
                                ' No folder hit, so any date difference leads to the overwrite
                                ' below.
                                If datum_orig_datei <> datum_kopie_datei Then
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        ' Same read, unprotect, delete and copy order as under
                                        ' option 25.
                                        File.OpenRead(FileItem.FullName.ToString).Close()
                                        RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                        File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                        File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                        frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                End If
                            End If
                        Else
                            ' Third copy of the name and extension test. It guards the option-26
                            ' overwrite when config_backupset31 is not "True".
                            If ((FileItem.Name Like filter_backupset2) Or (FileItem.Name Like filter_backupset4) Or (FileItem.Name Like filter_backupset6) Or (FileItem.Name Like filter_backupset8) Or (FileItem.Name Like filter_backupset10) Or (FileItem.Name Like filter_backupset12) Or (FileItem.Name Like filter_backupset14) Or (FileItem.Name Like filter_backupset16) Or (dateierweiterung Like filter_backupset18) Or (dateierweiterung Like filter_backupset20) _
                            Or (dateierweiterung Like filter_backupset22) Or (dateierweiterung Like filter_backupset24) Or (dateierweiterung Like filter_backupset26) Or (dateierweiterung Like filter_backupset28) Or (dateierweiterung Like filter_backupset30) Or (dateierweiterung Like filter_backupset32) Or (dateierweiterung Like filter_backupset34) Or (dateierweiterung Like filter_backupset36) Or (dateierweiterung Like filter_backupset38) Or (dateierweiterung Like filter_backupset40) _
                            Or (dateierweiterung Like filter_backupset42) Or (dateierweiterung Like filter_backupset44) Or (dateierweiterung Like filter_backupset46) Or (dateierweiterung Like filter_backupset48) Or (dateierweiterung Like filter_backupset50) Or (dateierweiterung Like filter_backupset52) Or (dateierweiterung Like filter_backupset53) Or (dateierweiterung Like filter_backupset54) Or (dateierweiterung Like filter_backupset55) Or (dateierweiterung Like filter_backupset56) _
                            Or (dateierweiterung Like filter_backupset57) Or (dateierweiterung Like filter_backupset58) Or (dateierweiterung Like filter_backupset59) Or (dateierweiterung Like filter_backupset60) Or (dateierweiterung Like filter_backupset61) Or (dateierweiterung Like filter_backupset62) Or (dateierweiterung Like filter_backupset63) Or (dateierweiterung Like filter_backupset64) Or (dateierweiterung Like filter_backupset65) Or (dateierweiterung Like filter_backupset66) _
                            Or (dateierweiterung Like filter_backupset67) Or (dateierweiterung Like filter_backupset68) Or (dateierweiterung Like filter_backupset69) Or (dateierweiterung Like filter_backupset70) Or (dateierweiterung Like filter_backupset71) Or (dateierweiterung Like filter_backupset72) Or (FileItem.Name Like filter_backupset73) Or (FileItem.Name Like filter_backupset74) Or (FileItem.Name Like filter_backupset75) Or (FileItem.Name Like filter_backupset76) _
                            Or (FileItem.Name Like filter_backupset77) Or (FileItem.Name Like filter_backupset78) Or (FileItem.Name Like filter_backupset79) Or (FileItem.Name Like filter_backupset80) Or (FileItem.Name Like filter_backupset81) Or (FileItem.Name Like filter_backupset82) Or (FileItem.Name Like filter_backupset83) Or (FileItem.Name Like filter_backupset84) Or (FileItem.Name Like filter_backupset85) Or (FileItem.Name Like filter_backupset86) _
                            Or (FileItem.Name Like filter_backupset87) Or (FileItem.Name Like filter_backupset88) Or (FileItem.Name Like filter_backupset89) Or (FileItem.Name Like filter_backupset90) Or (FileItem.Name Like filter_backupset91) Or (FileItem.Name Like filter_backupset92)) = True Then

                                ' When a name or extension slot and the folder list both match,
                                ' the target is kept and the message names both filters.
                                If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                    If datum_orig_datei <> datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter) / Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter) / Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                Else
                                    ' A name or extension hit without a folder hit, reached only
                                    ' when the two dates differ.
                                    If datum_orig_datei <> datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            ' This branch touches no file. It adds the entry, the
                                            ' log line and one to zählerDateienFilter, and the
                                            ' target keeps its old content and date.
                                            frmStatus.ListBox4.Items.Add("Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter): Entspricht dem Datei-Dateierweiterung-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); Entspricht dem Datei-Dateierweiterung-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                End If
                            Else
                                ' No name or extension hit. A folder-filter hit on its own still
                                ' keeps the target.
                                If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                    If datum_orig_datei <> datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                Else
                                    ' No filter matched and the dates differ, so the target is
                                    ' replaced.
                                    If datum_orig_datei <> datum_kopie_datei Then
                                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                        If FileItem.Name Like "pagefile.sys" = True Then
                                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienFilter = zählerDateienFilter + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        Else
                                            ' Same four calls in the same order as in the
                                            ' option-25 overwrite. Every copy of this sequence in
                                            ' the method must keep that order.
                                            File.OpenRead(FileItem.FullName.ToString).Close()
                                            RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                            File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                            File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                            frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                            'Status-Fenster Count-Anzeige
                                            zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                            datei_schreiben(log, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' Option 27 ignores the dates. Every existing target not held back by a filter
                    ' or by the pagefile.sys check is replaced on every run, even when source and
                    ' target are identical. It runs after 25 and 26, so with those also set, the
                    ' file may already have been replaced once in this pass.
                    If config_backupset27 = "True" Then ' übers. immer
                        If config_backupset31 = "True" Then
                            ' A folder-filter hit still keeps the target under this option. Unlike
                            ' options 25 and 26, the filtered file is listed and counted on every
                            ' run, because no date test comes first.
                            If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                If FileItem.Name Like "pagefile.sys" = True Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                    'Status-Fenster Count-Anzeige
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                    datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                Else
                                    frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                    'Status-Fenster Count-Anzeige
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                    datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter;  " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                End If
                            Else
                                ' No folder hit while config_backupset31 is "True". Name and
                                ' extension slots are not tested, so every file except
                                ' pagefile.sys is replaced.
                                Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                If FileItem.Name Like "pagefile.sys" = True Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                    'Status-Fenster Count-Anzeige
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                    datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                Else
                                    ' Same delete-and-copy sequence as under the other options.
                                    ' The copy is counted in zählerDateienÜberschrieben, not in
                                    ' zählerDateien.
                                    File.OpenRead(FileItem.FullName.ToString).Close()
                                    RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                    File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                    File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                    frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                    'Status-Fenster Count-Anzeige
                                    zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                    Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                    datei_schreiben(log, "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                End If
                            End If
                        Else
                            ' Fourth copy of the name and extension test, used for option 27 when
                            ' config_backupset31 is not "True".
                            If ((FileItem.Name Like filter_backupset2) Or (FileItem.Name Like filter_backupset4) Or (FileItem.Name Like filter_backupset6) Or (FileItem.Name Like filter_backupset8) Or (FileItem.Name Like filter_backupset10) Or (FileItem.Name Like filter_backupset12) Or (FileItem.Name Like filter_backupset14) Or (FileItem.Name Like filter_backupset16) Or (dateierweiterung Like filter_backupset18) Or (dateierweiterung Like filter_backupset20) _
                            Or (dateierweiterung Like filter_backupset22) Or (dateierweiterung Like filter_backupset24) Or (dateierweiterung Like filter_backupset26) Or (dateierweiterung Like filter_backupset28) Or (dateierweiterung Like filter_backupset30) Or (dateierweiterung Like filter_backupset32) Or (dateierweiterung Like filter_backupset34) Or (dateierweiterung Like filter_backupset36) Or (dateierweiterung Like filter_backupset38) Or (dateierweiterung Like filter_backupset40) _
                            Or (dateierweiterung Like filter_backupset42) Or (dateierweiterung Like filter_backupset44) Or (dateierweiterung Like filter_backupset46) Or (dateierweiterung Like filter_backupset48) Or (dateierweiterung Like filter_backupset50) Or (dateierweiterung Like filter_backupset52) Or (dateierweiterung Like filter_backupset53) Or (dateierweiterung Like filter_backupset54) Or (dateierweiterung Like filter_backupset55) Or (dateierweiterung Like filter_backupset56) _
                            Or (dateierweiterung Like filter_backupset57) Or (dateierweiterung Like filter_backupset58) Or (dateierweiterung Like filter_backupset59) Or (dateierweiterung Like filter_backupset60) Or (dateierweiterung Like filter_backupset61) Or (dateierweiterung Like filter_backupset62) Or (dateierweiterung Like filter_backupset63) Or (dateierweiterung Like filter_backupset64) Or (dateierweiterung Like filter_backupset65) Or (dateierweiterung Like filter_backupset66) _
                            Or (dateierweiterung Like filter_backupset67) Or (dateierweiterung Like filter_backupset68) Or (dateierweiterung Like filter_backupset69) Or (dateierweiterung Like filter_backupset70) Or (dateierweiterung Like filter_backupset71) Or (dateierweiterung Like filter_backupset72) Or (FileItem.Name Like filter_backupset73) Or (FileItem.Name Like filter_backupset74) Or (FileItem.Name Like filter_backupset75) Or (FileItem.Name Like filter_backupset76) _
                            Or (FileItem.Name Like filter_backupset77) Or (FileItem.Name Like filter_backupset78) Or (FileItem.Name Like filter_backupset79) Or (FileItem.Name Like filter_backupset80) Or (FileItem.Name Like filter_backupset81) Or (FileItem.Name Like filter_backupset82) Or (FileItem.Name Like filter_backupset83) Or (FileItem.Name Like filter_backupset84) Or (FileItem.Name Like filter_backupset85) Or (FileItem.Name Like filter_backupset86) _
                            Or (FileItem.Name Like filter_backupset87) Or (FileItem.Name Like filter_backupset88) Or (FileItem.Name Like filter_backupset89) Or (FileItem.Name Like filter_backupset90) Or (FileItem.Name Like filter_backupset91) Or (FileItem.Name Like filter_backupset92)) = True Then

                                If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                Else
                                    ' A name or extension hit without a folder hit.
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        ' As in the matching option-26 branch, only the list, the
                                        ' log and zählerDateienFilter change. No file is deleted
                                        ' or copied here.
                                        frmStatus.ListBox4.Items.Add("Datei überschrieben (Option immer übersch.): Entspricht dem Datei-Dateierweiterung-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei überschrieben (Option immer übersch.); Entspricht dem Datei-Dateierweiterung-Filter; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                End If
                            Else
                                ' No name or extension hit. A folder-filter hit on its own keeps
                                ' the target.
                                If ((filter_backupset94 = Quelle) Or (filter_backupset95 = Quelle) Or (filter_backupset96 = Quelle) Or (filter_backupset97 = Quelle) Or (filter_backupset98 = Quelle) Or (filter_backupset99 = Quelle) Or (filter_backupset100 = Quelle) Or (filter_backupset101 = Quelle) Or (filter_backupset102 = Quelle) Or (filter_backupset103 = Quelle) Or (filter_backupset104 = Quelle) Or (filter_backupset105 = Quelle) Or (filter_backupset106 = Quelle) Or (filter_backupset107 = Quelle) Or (filter_backupset108 = Quelle) Or (filter_backupset109 = Quelle) Or (filter_backupset110 = Quelle) Or (filter_backupset111 = Quelle) Or (filter_backupset112 = Quelle) Or (filter_backupset113 = Quelle)) = True Then              'Nur Filter anwenden wenn einer von denen aus dem Verzeichnis Filter auch wirklich in der Verzeichnisbezeichnung auftritt. 
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter;  " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                Else
                                    ' Neither filter matched, so the target is replaced
                                    ' unconditionally, apart from pagefile.sys.
                                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                                    If FileItem.Name Like "pagefile.sys" = True Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    Else
                                        File.OpenRead(FileItem.FullName.ToString).Close()
                                        RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                        File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                        File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                        frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                        'Status-Fenster Count-Anzeige
                                        zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                        datei_schreiben(log, "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next 'hier Ende aller Dateien
            ' Auch in Unterverzeichnissen kopieren:
            For Each DirectoryToCopy In OriginDirectory.GetDirectories()
                ' Each subfolder gets a full recursive call with the matching target path. Quelle
                ' "D:\Daten", Ziel "E:\Sicherung\Daten" and the subfolder "Fotos" give
                ' "D:\Daten\Fotos" and "E:\Sicherung\Daten\Fotos". Subfolders are processed only
                ' after all files of this folder, and only if no error has sent this call to ende.
                ' An error inside a subfolder after its own On Error line is handled there, and
                ' this loop then continues with the next subfolder.
                OrdnerkopiePlaner(DirectoryToCopy.FullName.ToString, Ziel & "\" & DirectoryToCopy.Name.ToString, Ueberschreiben)
            Next
        Else
            ' Ordner kopieren:
            If Directory.Exists(Ziel) = False Then
                ' Unfiltered path: the target folder is created when missing. Neither the folder
                ' list nor any name or extension slot is consulted for this folder or its files.
                IO.Directory.CreateDirectory(Ziel)
                frmStatus.ListBox3.Items.Add(Quelle & " " & SyncPfeil & " " & Ziel)
                zählerVerzeichnis = zählerVerzeichnis + 1
                Dim logdateinamensotrage As String
                logdateinamensotrage = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                datei_schreiben(log, "Verzeichnis kopieren; Verzeichnis kopiert; " & Quelle & " " & SyncPfeil & " " & Ziel)
            End If
            ' Dateien kopieren:
            ' Läuft durch alle Dateien und kopiert jede von diesen.
            On Error GoTo ende ' hierdurch wird eine Meldung unterdrückt, wenn Dateien z.B. gesperrt sind....

            Dim FileItem As FileInfo
            ' No extension is computed here because no extension slot is tested on this path.
            ' pagefile.sys is the only file held back from a fresh copy.
            For Each FileItem In OriginDirectory.GetFiles()

                Dim filtermakefilecopy As Integer
                ' Same decision as on the filtered path. 1 sends an existing target with
                ' Ueberschreiben False to the date options, and 0 copies directly.
                If File.Exists(Ziel & "\" & FileItem.Name.ToString) = True And Ueberschreiben = False Then ' wenn die Datei schon exisitert und überschreiben auf False steht
                    filtermakefilecopy = 1
                Else
                    filtermakefilecopy = 0
                End If
                If filtermakefilecopy = 0 Then

                    Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                    ' This pagefile.sys branch does not rebuild the title text, while the copy
                    ' branch beside it does.
                    If FileItem.Name Like "pagefile.sys" = True Then
                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                        'Status-Fenster Count-Anzeige
                        frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                        zählerDateienFilter = zählerDateienFilter + 1
                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                        datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                    Else
                        ' With Ueberschreiben True an existing target is replaced here. The date
                        ' options are skipped, and write protection is not cleared first.
                        File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                        frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                        'Status-Fenster Count-Anzeige
                        frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                        zählerDateien = zählerDateien + 1
                        frmStatus.Text = "Statusfenster -> " & (zählerVerzeichnis) & " Verz. kopiert. " & (zählerDateien) & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & (zählerDateienÜberschrieben) & " Dat. übers."
                        Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                        datei_schreiben(log, "Datei kopieren; Datei kopiert; " & FileItem.FullName & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name)
                    End If
                Else ' Wenn die Datei existiert und überschreiben auf False steht
                    ' One progress step per existing target, as on the filtered path, taken before
                    ' any option runs.
                    frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                    Dim datum_orig_datei, datum_kopie_datei As Date
                    datum_orig_datei = File.GetLastWriteTime(FileItem.FullName.ToString)
                    datum_kopie_datei = File.GetLastWriteTime(Ziel & "\" & FileItem.Name.ToString)
                    ' The config is reread for each existing file, as on the filtered path. Only
                    ' options 25, 26 and 27 matter here.
                    ConfigBackupReadPlaner()
                    If config_backupset25 = "True" Then ' übers. wenn Quelldatei neuer als Zieldatei
                        ' With no filters, option 25 replaces the target whenever the source is
                        ' strictly newer, such as 14:02 against 14:00. Equal or older dates leave
                        ' no entry, no log line and no count.
                        If datum_orig_datei > datum_kopie_datei Then
                            Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                            If FileItem.Name Like "pagefile.sys" = True Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                zählerDateienFilter = zählerDateienFilter + 1
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                            Else
                                File.OpenRead(FileItem.FullName.ToString).Close()
                                RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                            End If
                        End If
                    End If
                    ' Independent of option 25, as on the filtered path. With both set, a newer
                    ' source is replaced by 25 and again here, because the stored dates still
                    ' differ.
                    If config_backupset26 = "True" Then ' übers. immer wenn sich das Änderungsdatum des Files geändert hat, older & newer...
                        If datum_orig_datei <> datum_kopie_datei Then
                            Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                            If FileItem.Name Like "pagefile.sys" = True Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                zählerDateienFilter = zählerDateienFilter + 1
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                            Else
                                File.OpenRead(FileItem.FullName.ToString).Close()
                                RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                                File.Delete(Ziel & "\" & FileItem.Name.ToString)
                                File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                                'Status-Fenster Count-Anzeige
                                zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                                datei_schreiben(log, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                            End If
                        End If
                    End If
                    ' Replaces any existing target apart from pagefile.sys. After 25 or 26 the
                    ' same file can be replaced again in this block, and each replacement adds one
                    ' to zählerDateienÜberschrieben.
                    If config_backupset27 = "True" Then ' übers. immer
                        Dim logdateinamensotrage As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
                        If FileItem.Name Like "pagefile.sys" = True Then
                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                            'Status-Fenster Count-Anzeige
                            zählerDateienFilter = zählerDateienFilter + 1
                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                            datei_schreiben(log, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                        Else
                            ' Same read, unprotect, delete and copy order as the filtered
                            ' overwrite branches.
                            File.OpenRead(FileItem.FullName.ToString).Close()
                            RemoveWriteProtection(Ziel & "\" & FileItem.Name.ToString)
                            File.Delete(Ziel & "\" & FileItem.Name.ToString)
                            File.Copy(FileItem.FullName.ToString, Ziel & "\" & FileItem.Name.ToString, Ueberschreiben)
                            frmStatus.ListBox4.Items.Add(FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString) ' Nur als Kontrollinstanz. Als Statusinfo zulässig.
                            'Status-Fenster Count-Anzeige
                            zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                            Dim log As String = Application.StartupPath & "\log_" & (logdateinamensotrage) & ".txt"
                            datei_schreiben(log, "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & FileItem.FullName.ToString & " " & SyncPfeil & " " & Ziel & "\" & FileItem.Name.ToString)
                        End If
                    End If
                End If

            Next 'hier Ende aller Dateien
            ' Auch in Unterverzeichnissen kopieren:
            For Each DirectoryToCopy In OriginDirectory.GetDirectories()
                ' Subfolders recurse into the same method, so each subfolder reloads the config
                ' and tests config_backupset29 again. If that value differs when a subfolder is
                ' reached, that subtree takes the other branch.
                OrdnerkopiePlaner(DirectoryToCopy.FullName.ToString, Ziel & "\" & DirectoryToCopy.Name.ToString, Ueberschreiben)
            Next
        End If
        ' Exit Sub keeps the normal path away from the handler label. ende adds the error to
        ' ListBox4 and the log file and ends the call. The counters and the progress bar keep
        ' whatever they had reached before the error.
        Exit Sub
' Reached from any runtime error after the On Error line in this call, such as a failed copy, a
' locked file, a missing source folder or a progress value above Maximum. There is no Resume, so
' after the two entries are written control falls through to End Sub. The files and subfolders
' this call had not reached yet are skipped.
ende:
        ' Err.Description holds the text of the error that caused the jump. The entry names this
        ' call's folder pair, not the file being handled, so it shows which folder stopped but not
        ' at which file.
        frmStatus.ListBox4.Items.Add("Fehler: " & Err.Description & ": " & Quelle & " " & SyncPfeil & " " & Ziel)
        ' The log path is built inline exactly as in the branches above. If datei_schreiben raises
        ' an error here, the handler is already active, so that error passes on to the caller.
        datei_schreiben(Application.StartupPath & "\log_" & IO.Path.GetFileNameWithoutExtension(line_1_planer) & ".txt", "Verzeichnis kopieren; Fehler; " & Err.Description & "; " & Quelle & " " & SyncPfeil & " " & Ziel)
    End Sub


End Module
