' Mirrors a source folder into a target folder, then calls itself for each subfolder, so one call
' walks the whole tree depth first. config_backupset29 decides per call whether directory entries
' and name or extension patterns apply. Missing files are copied unless a filter or the
' pagefile.sys rule holds them back. Existing ones are replaced according to config_backupset25,
' 26 or 27 and the two write times. Each decision goes to a frmStatus list box, a form-level
' counter and one line of a log named after Label6.Text. ConfigBackupRead and FilterDateiRead run
' first in every call.
Option Compare Text

Imports System.IO
Imports Ionic.Zip
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quelle and Ziel are folder paths, and each target path inside is built as Ziel &amp; "\"
    ''' &amp; name, so no separator is added or removed at either end. Ueberschreiben goes unchanged
    ''' to each recursive call and each File.Copy. When it is True, every file takes the first
    ''' branch of its loop and is copied over an existing target unless held back, so the write-time
    ''' options only matter when it is False. Nothing is returned: results exist only as list
    ''' entries, counter values, the progress bar and log lines.
    ''' </summary>
    Public Sub Ordnerkopie(ByVal Quelle As String, ByVal Ziel As String, ByVal Ueberschreiben As Boolean)

        ' ListBox1 and ListBox2 are only read here, and this method adds items only to ListBox3
        ' and ListBox4, so these two counts do not change through the copying itself. Every
        ' recursive call repeats these assignments, which leaves the labels and Maximum as they
        ' were as long as the two lists are unchanged.
        Dim anz_ListBox1 As Integer = frmStatus.ListBox1.Items.Count
        Dim anz_ListBox2 As Integer = frmStatus.ListBox2.Items.Count
        ' Text receives an Integer through implicit conversion, e.g. a count of 12 becomes "12".
        frmStatus.LabelAnzVerz.Text = anz_ListBox1
        frmStatus.LabelAnzFile.Text = anz_ListBox2
        ' Maximum comes from the ListBox2 count, while Value is only ever incremented, one step
        ' per file, and never reset here, so it keeps rising across all recursive calls of a run.
        ' Setting Value above Maximum raises ArgumentOutOfRangeException; inside the file loops
        ' that sends the current call to L0 like any other error there.
        frmStatus.ProgressBar1.Maximum = frmStatus.ListBox2.Items.Count

        ' The DirectoryInfo constructor does not check the disk. A missing or unreadable Quelle
        ' first fails at GetFiles in the file loop, which runs after On Error GoTo L0, so it is
        ' reported at L0 instead of being thrown to the caller. An empty folder yields no files
        ' and no subfolders, so the call then only creates or checks its target folder.
        Dim di_Quelle As New System.IO.DirectoryInfo(Quelle)
        ' These two calls run on every level of the recursion and come before the first test of
        ' any config_backupset or filter_backupset field in this call. Because they sit above the
        ' On Error line, an exception from either is not handled here: it reaches the parent
        ' Ordnerkopie's handler when this is a recursive call, and otherwise leaves the method.
        ConfigBackupRead()
        Call FilterDateiRead()

        'Log-Datei festlegen
        Dim LogDateipfad_full As String
        ' logdateiname_tmp is refilled from Label6.Text right before each log write, so the log
        ' follows whatever Label6 shows at that moment. Appending "" turns a Nothing Text into an
        ' empty string, and GetFileNameWithoutExtension keeps only the base name. For example,
        ' "Sets\Taeglich.cfg" gives "Taeglich", and the log file becomes log_Taeglich.txt in
        ' Application.StartupPath.
        Dim logdateiname_tmp As String
        ' Set per file in the filtered loop from the full path; the unfiltered loop never uses it,
        ' and the previous file's value is overwritten before any test reads it.
        Dim datei_extension As String

        ' A plain string test: under Option Compare Text, "true" or "TRUE" pass as well. Any other
        ' value, Nothing included, selects the unfiltered branch at the end, which reads no
        ' filter_backupset field. The directory entries filter_backupset94 to filter_backupset113
        ' are compared with =, not Like, so * and ? in an entry are plain characters rather than
        ' wildcards. Both branches list files and recurse into subfolders the same way; only the
        ' filtering differs.
        If config_backupset29 = "True" Then
            'Dateien und Verzeichnisfilter berücksichtigen

            '----------------Verzeichnis-----------------------------------------------------
            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                ' A directory filter match only decides whether a missing target folder gets
                ' created. If the target already exists, nothing is logged here. The files of a
                ' matching folder are still enumerated and logged one by one as skipped. Its
                ' subfolders are still recursed at the end, each tested with its own path as
                ' Quelle. Each entry is compared with Quelle, the full source path, as a whole,
                ' ignoring case.
                If Not System.IO.Directory.Exists(Ziel) Then
                    'entspricht dem Verzeichnisfilter
                    frmStatus.ListBox3.Items.Add("Verzeichnis nicht kopiert: Entspricht dem Verzeichnis-Filter: " & Quelle & " " & SyncPfeil & " " & Ziel)
                    ' The zähler counters are not declared in this method; it only increments them
                    ' and never resets them, so within it they only grow, summing over every
                    ' recursive call. zählerVerzeichnisFilter and zählerDateienFilter record
                    ' skips, and neither of them appears in the title text built in the file
                    ' loops.
                    zählerVerzeichnisFilter = zählerVerzeichnisFilter + 1

                    'Log-Datei festlegen
                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                    ' Here the target folder stays uncreated, yet the loop below still lists this
                    ' folder's files. No File.Copy can run into the missing folder, because every
                    ' copy branch in the filtered loop requires that no directory entry equals
                    ' Quelle. The log path is rebuilt before each write instead of once per call,
                    ' so the lines of a run land in one file only while Label6.Text keeps its base
                    ' name.
                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                    ' Log lines are semicolon-separated: action, result, an optional reason, then
                    ' source, SyncPfeil and target. Every datei_schreiben call in this method
                    ' follows that layout, and the error line at L0 carries Err.Description as its
                    ' reason.
                    datei_schreiben(LogDateipfad_full, "Verzeichnis kopieren; Verzeichnis nicht kopiert; Entspricht dem Verzeichnis-Filter; " & Quelle & " " & SyncPfeil & " " & Ziel)

                End If
            Else

                'noch nicht vorhanden
                If Not System.IO.Directory.Exists(Ziel) Then
                    ' Directory.CreateDirectory also creates missing parent folders. So a folder
                    ' left uncreated by the directory filter above still appears in the target
                    ' when one of its subfolders matches no entry, because that subfolder's own
                    ' call creates the full path, parent included. Like everything above the On
                    ' Error line, a failure here is not handled by this call's L0.
                    System.IO.Directory.CreateDirectory(Ziel)
                    ' Folder lines go to ListBox3 and file lines to ListBox4, each written as
                    ' source, SyncPfeil, target.
                    frmStatus.ListBox3.Items.Add(Quelle & " " & SyncPfeil & " " & Ziel)
                    ' zählerVerzeichnis counts only folders created here; an existing target
                    ' folder is neither counted nor logged.
                    zählerVerzeichnis = zählerVerzeichnis + 1
                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                    datei_schreiben(LogDateipfad_full, "Verzeichnis kopieren; Verzeichnis kopiert; " & Quelle & " " & SyncPfeil & " " & Ziel)

                End If
            End If

            ' From here on, any runtime error in this call jumps to L0. Errors raised above this
            ' line, from the status form, the two reads, CreateDirectory or the log writes, are
            ' not caught by this handler. In a recursive call they pass to the parent Ordnerkopie,
            ' whose handler is active during the Call, and end the parent at its L0 together with
            ' its remaining subfolders.
            On Error GoTo L0

            'Dateien werden kopiert
            Dim datei As FileInfo
            ' GetFiles returns an array taken once, holding only the files directly inside Quelle,
            ' hidden and system files included, in no guaranteed order; files added during the
            ' loop are not seen. Each file takes exactly one outer path. Fall 0 applies when the
            ' target file is missing or Ueberschreiben is True. Otherwise Fall 1 applies, with the
            ' target present and Ueberschreiben False.
            For Each datei In di_Quelle.GetFiles()
                ' The extension includes the dot and comes from the last dot only. Example:
                ' "Bericht.final.DOCX" gives ".DOCX", which still matches ".docx" under Option
                ' Compare Text. Name filters are matched against datei.Name instead.
                ' (datei.Name, weil FileInfo.ToString() unter Mono den ganzen Pfad liefert.)
                datei_extension = System.IO.Path.GetExtension(datei.FullName.ToString())
                ' Path.GetExtension also returns an empty string for a name ending in a dot, so
                ' both "README" and "notiz." get "." here, and an extension pattern "." then
                ' selects files without a real extension.
                If datei_extension = "" Then datei_extension = "."

                'Ordnerkopie Fall 0
                If Not System.IO.File.Exists(Ziel & "\" & datei.Name.ToString()) Or Ueberschreiben Then

                    ' config_backupset30 is tested only here; either flag holding "True" turns on
                    ' the patterns for files new to the target. Names are matched against
                    ' filter_backupset2 to 16 (even) and 73 to 92, extensions against
                    ' filter_backupset18 to 52 (even) and 53 to 72. Each uses Like, so one hit
                    ' suffices and *, ? and # act as wildcards. For example, a name pattern "~$*"
                    ' catches "~$Brief.docx", and an extension pattern ".t?p" catches ".tmp". With
                    ' neither flag set, only the directory entries are tested, in the ElseIf
                    ' further down.
                    If config_backupset30 = "True" Or config_backupset31 = "True" Then
                        '----------------Dateien----------------------
                        If datei.Name Like filter_backupset2 Or datei.Name Like filter_backupset4 Or _
                            datei.Name Like filter_backupset6 Or datei.Name Like filter_backupset8 Or _
                            datei.Name Like filter_backupset10 Or datei.Name Like filter_backupset12 Or _
                            datei.Name Like filter_backupset14 Or datei.Name Like filter_backupset16 Or _
                            datei_extension Like filter_backupset18 Or datei_extension Like filter_backupset20 Or _
                            datei_extension Like filter_backupset22 Or datei_extension Like filter_backupset24 Or _
                            datei_extension Like filter_backupset26 Or datei_extension Like filter_backupset28 Or _
                            datei_extension Like filter_backupset30 Or datei_extension Like filter_backupset32 Or _
                            datei_extension Like filter_backupset34 Or datei_extension Like filter_backupset36 Or _
                            datei_extension Like filter_backupset38 Or datei_extension Like filter_backupset40 Or _
                            datei_extension Like filter_backupset42 Or datei_extension Like filter_backupset44 Or _
                            datei_extension Like filter_backupset46 Or datei_extension Like filter_backupset48 Or _
                            datei_extension Like filter_backupset50 Or datei_extension Like filter_backupset52 Or _
                            datei_extension Like filter_backupset53 Or datei_extension Like filter_backupset54 Or _
                            datei_extension Like filter_backupset55 Or datei_extension Like filter_backupset56 Or _
                            datei_extension Like filter_backupset57 Or datei_extension Like filter_backupset58 Or _
                            datei_extension Like filter_backupset59 Or datei_extension Like filter_backupset60 Or _
                            datei_extension Like filter_backupset61 Or datei_extension Like filter_backupset62 Or _
                            datei_extension Like filter_backupset63 Or datei_extension Like filter_backupset64 Or _
                            datei_extension Like filter_backupset65 Or datei_extension Like filter_backupset66 Or _
                            datei_extension Like filter_backupset67 Or datei_extension Like filter_backupset68 Or _
                            datei_extension Like filter_backupset69 Or datei_extension Like filter_backupset70 Or _
                            datei_extension Like filter_backupset71 Or datei_extension Like filter_backupset72 Or _
                            datei.Name Like filter_backupset73 Or datei.Name Like filter_backupset74 Or _
                            datei.Name Like filter_backupset75 Or datei.Name Like filter_backupset76 Or _
                            datei.Name Like filter_backupset77 Or datei.Name Like filter_backupset78 Or _
                            datei.Name Like filter_backupset79 Or datei.Name Like filter_backupset80 Or _
                            datei.Name Like filter_backupset81 Or datei.Name Like filter_backupset82 Or _
                            datei.Name Like filter_backupset83 Or datei.Name Like filter_backupset84 Or _
                            datei.Name Like filter_backupset85 Or datei.Name Like filter_backupset86 Or _
                            datei.Name Like filter_backupset87 Or datei.Name Like filter_backupset88 Or _
                            datei.Name Like filter_backupset89 Or datei.Name Like filter_backupset90 Or _
                            datei.Name Like filter_backupset91 Or datei.Name Like filter_backupset92 Then
                            '----------------Verzeichnis
                            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                                'entspricht dem Dateifilter / Verzeichnisfilter

                                frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                ' Skipped files step the progress bar as copied ones do, so both
                                ' count toward the Maximum taken from ListBox2.
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                ' Every skip, whether by pattern, directory entry or the
                                ' pagefile.sys rule, adds to zählerDateienFilter. Copies add to
                                ' zählerDateien, and replacements in Fall 1 add to
                                ' zählerDateienÜberschrieben.
                                zählerDateienFilter = zählerDateienFilter + 1
                                ' The title is rebuilt from five counters after each Fall 0
                                ' outcome of this loop, and zählerDateienFilter is not part of it.
                                ' For example, 2 folders and 15 files copied, 3 files overwritten
                                ' and nothing cleaned give "Statusfenster -> 2 Verz. kopiert. 15
                                ' Dat. kopiert. 0 Verz. bereinigt. 0 Dat. bereinigt. 3 Dat.
                                ' übers.".
                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."

                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                ' The combined reason is written only here, where a pattern and a
                                ' directory entry both match; the list entry above carries the
                                ' same pairing.
                                datei_schreiben(LogDateipfad_full, "Datei kopieren; Datei nicht kopiert; Datei entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                                '----------------nur Dateifilter
                            Else
                                'entspricht dem Dateifilter

                                frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                ' A pattern matches but no directory entry equals Quelle, so the
                                ' target folder exists and the file is still skipped.
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateienFilter = zählerDateienFilter + 1
                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."

                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei kopieren; Datei nicht kopiert; Datei entspricht dem Datei-Dateierweiterung-Filter; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                            End If
                            '----------------nur Verzeichnisfilter
                        ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                            filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                            filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                            filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                            filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                            filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                            filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                            'entspricht dem Verzeichnisfilter

                            frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            ' No pattern matches, but a directory entry equals Quelle, so the file
                            ' is skipped for its folder alone.
                            frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                            zählerDateienFilter = zählerDateienFilter + 1
                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."

                            'Log-Datei festlegen
                            logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                            LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                            datei_schreiben(LogDateipfad_full, "Datei kopieren; Datei nicht kopiert; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                            '----------------kein Dateifilter und kein Verzeichnisfilter
                        Else
                            'entspricht keinem Dateifilter. Einzige Ausnahme: pagefile.sys wird nicht kopiert, weil es eine Auslagerungsdatei vom System ist 

                            'Log-Datei festlegen
                            logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")

                            ' A Like pattern without wildcards is an exact match. Option Compare
                            ' Text makes it case-insensitive, so "PAGEFILE.SYS" is skipped as
                            ' well. The test uses datei.Name, the same value the name
                            ' filters are matched against.
                            If datei.Name Like "pagefile.sys" Then
                                ' With the patterns on and nothing matching, pagefile.sys is still
                                ' held back: it is listed and counted as filtered, and nothing is
                                ' written to the target.
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienFilter = zählerDateienFilter + 1
                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                ' The action field of this log line is "Datei - pagefile.sys"
                                ' instead of "Datei kopieren", so these skips are found in the log
                                ' under that action.
                                datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                            Else
                                ' Here the target is absent, or Ueberschreiben is True and
                                ' File.Copy replaces it. Any exception from File.Copy, such as a
                                ' locked source, a read-only target or a full disk, goes to L0
                                ' before the lines below run, so a failed copy is never listed,
                                ' counted or logged as copied.
                                File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                                zählerDateien = zählerDateien + 1
                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei kopieren; Datei kopiert; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                            End If
                        End If


                    ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                        filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                        filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                        filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                        filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                        filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                        filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                        'Log-Datei festlegen
                        logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")

                        ' With the patterns off, a matching directory entry holds back every new
                        ' file of this folder. pagefile.sys is tested first only to give it its
                        ' own message, since both branches skip the file.
                        If datei.Name Like "pagefile.sys" Then
                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            ' This pagefile.sys message adds the directory reason, because the
                            ' directory entry matched as well.
                            frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                            zählerDateienFilter = zählerDateienFilter + 1
                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                            datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                        Else


                            frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                            zählerDateienFilter = zählerDateienFilter + 1
                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                            datei_schreiben(LogDateipfad_full, "Datei kopieren; Datei nicht kopiert; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)

                        End If
                    Else
                        'entspricht keinem Dateifilter. Einzige Ausnahme: pagefile.sys wird nicht kopiert, weil es eine Auslagerungsdatei vom System ist 

                        'Log-Datei festlegen
                        logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")

                        ' With the patterns off and no entry matching, pagefile.sys alone is held
                        ' back.
                        If datei.Name Like "pagefile.sys" Then
                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                            zählerDateienFilter = zählerDateienFilter + 1
                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                            datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                        Else
                            ' Because no directory entry matched, the folder block at the top of
                            ' this call has already created the target folder if it was missing,
                            ' so this copy has a place to land.
                            File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                            frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                            zählerDateien = zählerDateien + 1
                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                            datei_schreiben(LogDateipfad_full, "Datei kopieren; Datei kopiert; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                        End If
                    End If

                Else
                    'wenn Dateien existieren

                    frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                    'Ordnerkopie Fall 1
                    Dim file2_Lastwritetime As Date = System.IO.File.GetLastWriteTime(datei.FullName.ToString())
                    ' Fall 1 runs only with the target present and Ueberschreiben False.
                    ' file2_Lastwritetime is the source's write time and file_Lastwritetime the
                    ' target's, both local times. They are read once here, before any option
                    ' block, so later blocks still compare these values even after an earlier
                    ' block has replaced the file. For example, a source at 10:05 and a target at
                    ' 10:00 make the source newer.
                    Dim file_Lastwritetime As Date = System.IO.File.GetLastWriteTime(Ziel & "\" & datei.Name.ToString())

                    ' ConfigBackupRead runs again for each file whose target already exists, just
                    ' before config_backupset25, 26 and 27 are tested; FilterDateiRead is not
                    ' repeated. Being inside the loop, an exception from it goes to L0.
                    ConfigBackupRead()

                    ' The three option blocks are separate Ifs, not an ElseIf chain. When more
                    ' than one of config_backupset25, 26 and 27 holds "True", each runs on the
                    ' same file in turn, and one file can be replaced and counted more than once.
                    ' When none holds "True", the target is left as it is and the file is recorded
                    ' only by the progress step above.
                    If config_backupset25 = "True" Then
                        ' In Fall 1, the name and extension patterns are consulted only when
                        ' config_backupset31 is not "True". With it set, this first branch decides
                        ' by the directory entries alone, and config_backupset30 plays no part in
                        ' Fall 1.
                        If config_backupset31 = "True" Then

                            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                                ' Option 25 acts only on a strictly newer source, e.g. 10:05
                                ' against 10:00. An equal or older source gets no list entry,
                                ' counter or log line here, even though a directory entry matches.
                                If file2_Lastwritetime > file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    ' pagefile.sys is tested only after the time test has passed,
                                    ' so it is recorded only when its source is newer than the
                                    ' target.
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        ' A matching directory entry keeps the existing target,
                                        ' and the skip is counted as filtered.
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If


                                End If
                            Else
                                ' No directory entry matches, so a newer source replaces the
                                ' target unless it is pagefile.sys.
                                If file2_Lastwritetime > file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        ' Opening and at once closing the source checks that it
                                        ' can be read before anything touches the target.
                                        ' File.OpenRead asks for read access with FileShare.Read.
                                        ' A source another process holds open for writing
                                        ' therefore raises here and jumps to L0 while the old
                                        ' target is still in place.
                                        File.OpenRead(datei.FullName.ToString()).Close()
                                        ' RemoveWriteProtection runs on the target path right
                                        ' before File.Delete, which raises
                                        ' UnauthorizedAccessException on a file marked read-only
                                        ' and would send the call to L0.
                                        RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                        ' Between this Delete and the Copy below, the target file
                                        ' does not exist. If the copy then fails, the call ends at
                                        ' L0 and the target folder holds no version of this file.
                                        File.Delete(Ziel & "\" & datei.Name.ToString())
                                        ' Ueberschreiben is always False in Fall 1, so File.Copy
                                        ' would raise IOException on an existing target; the
                                        ' Delete above is what lets it succeed.
                                        File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                        frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        ' Fall 1 branches do not rebuild frmStatus.Text, so a new
                                        ' replacement count appears in the title only when a later
                                        ' Fall 0 outcome refreshes it.
                                        zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        ' The reason text names option 25 in words, which is how
                                        ' log lines from the three options can be told apart.
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If


                                End If
                            End If
                            '----------------nur Dateifilter
                        ElseIf datei.Name Like filter_backupset2 Or datei.Name Like filter_backupset4 Or _
                            datei.Name Like filter_backupset6 Or datei.Name Like filter_backupset8 Or _
                            datei.Name Like filter_backupset10 Or datei.Name Like filter_backupset12 Or _
                            datei.Name Like filter_backupset14 Or datei.Name Like filter_backupset16 Or _
                            datei_extension Like filter_backupset18 Or datei_extension Like filter_backupset20 Or _
                            datei_extension Like filter_backupset22 Or datei_extension Like filter_backupset24 Or _
                            datei_extension Like filter_backupset26 Or datei_extension Like filter_backupset28 Or _
                            datei_extension Like filter_backupset30 Or datei_extension Like filter_backupset32 Or _
                            datei_extension Like filter_backupset34 Or datei_extension Like filter_backupset36 Or _
                            datei_extension Like filter_backupset38 Or datei_extension Like filter_backupset40 Or _
                            datei_extension Like filter_backupset42 Or datei_extension Like filter_backupset44 Or _
                            datei_extension Like filter_backupset46 Or datei_extension Like filter_backupset48 Or _
                            datei_extension Like filter_backupset50 Or datei_extension Like filter_backupset52 Or _
                            datei_extension Like filter_backupset53 Or datei_extension Like filter_backupset54 Or _
                            datei_extension Like filter_backupset55 Or datei_extension Like filter_backupset56 Or _
                            datei_extension Like filter_backupset57 Or datei_extension Like filter_backupset58 Or _
                            datei_extension Like filter_backupset59 Or datei_extension Like filter_backupset60 Or _
                            datei_extension Like filter_backupset61 Or datei_extension Like filter_backupset62 Or _
                            datei_extension Like filter_backupset63 Or datei_extension Like filter_backupset64 Or _
                            datei_extension Like filter_backupset65 Or datei_extension Like filter_backupset66 Or _
                            datei_extension Like filter_backupset67 Or datei_extension Like filter_backupset68 Or _
                            datei_extension Like filter_backupset69 Or datei_extension Like filter_backupset70 Or _
                            datei_extension Like filter_backupset71 Or datei_extension Like filter_backupset72 Or _
                            datei.Name Like filter_backupset73 Or datei.Name Like filter_backupset74 Or _
                            datei.Name Like filter_backupset75 Or datei.Name Like filter_backupset76 Or _
                            datei.Name Like filter_backupset77 Or datei.Name Like filter_backupset78 Or _
                            datei.Name Like filter_backupset79 Or datei.Name Like filter_backupset80 Or _
                            datei.Name Like filter_backupset81 Or datei.Name Like filter_backupset82 Or _
                            datei.Name Like filter_backupset83 Or datei.Name Like filter_backupset84 Or _
                            datei.Name Like filter_backupset85 Or datei.Name Like filter_backupset86 Or _
                            datei.Name Like filter_backupset87 Or datei.Name Like filter_backupset88 Or _
                            datei.Name Like filter_backupset89 Or datei.Name Like filter_backupset90 Or _
                            datei.Name Like filter_backupset91 Or datei.Name Like filter_backupset92 Then

                            ' Reached when config_backupset31 is not "True" and at least one
                            ' pattern matches. Both branches keep the target, and the directory
                            ' test only picks the wording of the message and log line.
                            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                                ' As throughout option 25, the skip is recorded only when the
                                ' source is newer; an older or equal source passes unrecorded.
                                If file2_Lastwritetime > file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben: Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben; Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If

                                End If
                            Else
                                ' A pattern matches without a directory entry, so the newer source
                                ' is still not copied.
                                If file2_Lastwritetime > file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer): Entspricht dem Datei-Dateierweiterung-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer); Entspricht dem Datei-Dateierweiterung-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If

                                End If
                            End If

                            '----------------nur Verzeichnisfilter
                        ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                            filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                            filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                            filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                            filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                            filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                            filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                            ' No pattern matches but a directory entry does, so the target is
                            ' kept, and the skip is recorded only when the source is newer.
                            If file2_Lastwritetime > file_Lastwritetime Then
                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                If datei.Name Like "pagefile.sys" Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                Else
                                    frmStatus.ListBox4.Items.Add("Datei nicht überschrieben: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                End If

                            End If
                            '----------------kein Dateifilter und kein Verzeichnisfilter
                        Else
                            ' No pattern and no directory entry match, so a newer source replaces
                            ' the target through the same read check, RemoveWriteProtection,
                            ' Delete and Copy sequence.
                            If file2_Lastwritetime > file_Lastwritetime Then
                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                If datei.Name Like "pagefile.sys" Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                Else
                                    File.OpenRead(datei.FullName.ToString()).Close()
                                    RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                    File.Delete(Ziel & "\" & datei.Name.ToString())
                                    File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                    frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                End If

                            End If
                        End If
                    End If

                    ' Option 26 replaces on any difference in write time, in either direction. For
                    ' example, a source of 09:00 against a target of 10:00 is not newer, so option
                    ' 25 leaves it. But 09:00 differs from 10:00, so this block copies the older
                    ' source over the target. Times equal to the tick leave the file alone.
                    If config_backupset26 = "True" Then
                        ' The branch layout follows option 25. With config_backupset31 "True",
                        ' only directory entries decide; otherwise patterns come first and
                        ' directory entries second, and no matching filter leads to replacement.
                        If config_backupset31 = "True" Then

                            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                                ' A matching directory entry keeps the target, and the skip is
                                ' recorded only when the two times differ.
                                If file2_Lastwritetime <> file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter) : Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter) ; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If

                                End If
                            Else
                                ' No directory entry matches, so any time difference triggers the
                                ' replacement, pagefile.sys excepted.
                                If file2_Lastwritetime <> file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        ' The read check, RemoveWriteProtection, Delete and Copy
                                        ' run in the same order as under option 25, so an
                                        ' unreadable source still leaves the old target in place.
                                        File.OpenRead(datei.FullName.ToString()).Close()
                                        RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                        File.Delete(Ziel & "\" & datei.Name.ToString())
                                        File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                        frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        ' Option 26 lines carry "neuer od. älter" in their reason,
                                        ' and option 27 lines carry "immer übersch.".
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If

                                End If
                            End If
                            '----------------nur Dateifilter
                        ElseIf datei.Name Like filter_backupset2 Or datei.Name Like filter_backupset4 Or _
                            datei.Name Like filter_backupset6 Or datei.Name Like filter_backupset8 Or _
                            datei.Name Like filter_backupset10 Or datei.Name Like filter_backupset12 Or _
                            datei.Name Like filter_backupset14 Or datei.Name Like filter_backupset16 Or _
                            datei_extension Like filter_backupset18 Or datei_extension Like filter_backupset20 Or _
                            datei_extension Like filter_backupset22 Or datei_extension Like filter_backupset24 Or _
                            datei_extension Like filter_backupset26 Or datei_extension Like filter_backupset28 Or _
                            datei_extension Like filter_backupset30 Or datei_extension Like filter_backupset32 Or _
                            datei_extension Like filter_backupset34 Or datei_extension Like filter_backupset36 Or _
                            datei_extension Like filter_backupset38 Or datei_extension Like filter_backupset40 Or _
                            datei_extension Like filter_backupset42 Or datei_extension Like filter_backupset44 Or _
                            datei_extension Like filter_backupset46 Or datei_extension Like filter_backupset48 Or _
                            datei_extension Like filter_backupset50 Or datei_extension Like filter_backupset52 Or _
                            datei_extension Like filter_backupset53 Or datei_extension Like filter_backupset54 Or _
                            datei_extension Like filter_backupset55 Or datei_extension Like filter_backupset56 Or _
                            datei_extension Like filter_backupset57 Or datei_extension Like filter_backupset58 Or _
                            datei_extension Like filter_backupset59 Or datei_extension Like filter_backupset60 Or _
                            datei_extension Like filter_backupset61 Or datei_extension Like filter_backupset62 Or _
                            datei_extension Like filter_backupset63 Or datei_extension Like filter_backupset64 Or _
                            datei_extension Like filter_backupset65 Or datei_extension Like filter_backupset66 Or _
                            datei_extension Like filter_backupset67 Or datei_extension Like filter_backupset68 Or _
                            datei_extension Like filter_backupset69 Or datei_extension Like filter_backupset70 Or _
                            datei_extension Like filter_backupset71 Or datei_extension Like filter_backupset72 Or _
                            datei.Name Like filter_backupset73 Or datei.Name Like filter_backupset74 Or _
                            datei.Name Like filter_backupset75 Or datei.Name Like filter_backupset76 Or _
                            datei.Name Like filter_backupset77 Or datei.Name Like filter_backupset78 Or _
                            datei.Name Like filter_backupset79 Or datei.Name Like filter_backupset80 Or _
                            datei.Name Like filter_backupset81 Or datei.Name Like filter_backupset82 Or _
                            datei.Name Like filter_backupset83 Or datei.Name Like filter_backupset84 Or _
                            datei.Name Like filter_backupset85 Or datei.Name Like filter_backupset86 Or _
                            datei.Name Like filter_backupset87 Or datei.Name Like filter_backupset88 Or _
                            datei.Name Like filter_backupset89 Or datei.Name Like filter_backupset90 Or _
                            datei.Name Like filter_backupset91 Or datei.Name Like filter_backupset92 Then

                            ' A pattern and a directory entry both match, so the target is kept,
                            ' and the skip is recorded only when the times differ.
                            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then


                                If file2_Lastwritetime <> file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If

                                End If
                            Else
                                ' A pattern matches without a directory entry, so the target is
                                ' kept here as well; only the log reason differs from the branch
                                ' above.
                                If file2_Lastwritetime <> file_Lastwritetime Then
                                    'Log-Datei festlegen
                                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                    If datei.Name Like "pagefile.sys" Then
                                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    Else
                                        frmStatus.ListBox4.Items.Add("Datei nicht überschrieben: Entspricht dem Datei-Dateierweiterung-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                        zählerDateienFilter = zählerDateienFilter + 1
                                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                        datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben; Entspricht dem Datei-Dateierweiterung-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    End If

                                End If
                            End If

                            '----------------nur Verzeichnisfilter
                        ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                            filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                            filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                            filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                            filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                            filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                            filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                            ' No pattern matches but a directory entry does, so the target is
                            ' kept, and the skip is recorded when the times differ.
                            If file2_Lastwritetime <> file_Lastwritetime Then
                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                If datei.Name Like "pagefile.sys" Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                Else
                                    frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter) : Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter) ; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                End If

                            End If
                        Else
                            ' No filter matches, so every time difference leads to a replacement,
                            ' pagefile.sys excepted.
                            If file2_Lastwritetime <> file_Lastwritetime Then
                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                If datei.Name Like "pagefile.sys" Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                Else
                                    File.OpenRead(datei.FullName.ToString()).Close()
                                    RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                    File.Delete(Ziel & "\" & datei.Name.ToString())
                                    File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                    frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                End If

                            End If
                        End If
                    End If

                    ' Option 27 compares no write times. Every existing target is replaced unless
                    ' a filter or the pagefile.sys rule holds it back, so even a file with equal
                    ' times and content is deleted and copied again on each run.
                    If config_backupset27 = "True" Then
                        ' With no time test in front, the skip branches of option 27 list, count
                        ' and log the held-back file every time they run.
                        If config_backupset31 = "True" Then

                            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")

                                ' With a directory entry matching, pagefile.sys only gets its own
                                ' message; both branches keep the target.
                                If datei.Name Like "pagefile.sys" Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                Else
                                    frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                End If
                            Else
                                'Log-Datei festlegen
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")

                                ' config_backupset31 is "True" and no entry matches, so any file
                                ' but pagefile.sys is replaced.
                                If datei.Name Like "pagefile.sys" Then
                                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienFilter = zählerDateienFilter + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                Else
                                    ' The same read check, RemoveWriteProtection, Delete and Copy
                                    ' sequence runs here for each existing file of the folder
                                    ' except pagefile.sys.
                                    File.OpenRead(datei.FullName.ToString()).Close()
                                    RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                    File.Delete(Ziel & "\" & datei.Name.ToString())
                                    File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                    frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                    zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                    LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                    datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                End If
                            End If
                            '----------------nur Dateifilter
                        ElseIf datei.Name Like filter_backupset2 Or datei.Name Like filter_backupset4 Or _
                            datei.Name Like filter_backupset6 Or datei.Name Like filter_backupset8 Or _
                            datei.Name Like filter_backupset10 Or datei.Name Like filter_backupset12 Or _
                            datei.Name Like filter_backupset14 Or datei.Name Like filter_backupset16 Or _
                            datei_extension Like filter_backupset18 Or datei_extension Like filter_backupset20 Or _
                            datei_extension Like filter_backupset22 Or datei_extension Like filter_backupset24 Or _
                            datei_extension Like filter_backupset26 Or datei_extension Like filter_backupset28 Or _
                            datei_extension Like filter_backupset30 Or datei_extension Like filter_backupset32 Or _
                            datei_extension Like filter_backupset34 Or datei_extension Like filter_backupset36 Or _
                            datei_extension Like filter_backupset38 Or datei_extension Like filter_backupset40 Or _
                            datei_extension Like filter_backupset42 Or datei_extension Like filter_backupset44 Or _
                            datei_extension Like filter_backupset46 Or datei_extension Like filter_backupset48 Or _
                            datei_extension Like filter_backupset50 Or datei_extension Like filter_backupset52 Or _
                            datei_extension Like filter_backupset53 Or datei_extension Like filter_backupset54 Or _
                            datei_extension Like filter_backupset55 Or datei_extension Like filter_backupset56 Or _
                            datei_extension Like filter_backupset57 Or datei_extension Like filter_backupset58 Or _
                            datei_extension Like filter_backupset59 Or datei_extension Like filter_backupset60 Or _
                            datei_extension Like filter_backupset61 Or datei_extension Like filter_backupset62 Or _
                            datei_extension Like filter_backupset63 Or datei_extension Like filter_backupset64 Or _
                            datei_extension Like filter_backupset65 Or datei_extension Like filter_backupset66 Or _
                            datei_extension Like filter_backupset67 Or datei_extension Like filter_backupset68 Or _
                            datei_extension Like filter_backupset69 Or datei_extension Like filter_backupset70 Or _
                            datei_extension Like filter_backupset71 Or datei_extension Like filter_backupset72 Or _
                            datei.Name Like filter_backupset73 Or datei.Name Like filter_backupset74 Or _
                            datei.Name Like filter_backupset75 Or datei.Name Like filter_backupset76 Or _
                            datei.Name Like filter_backupset77 Or datei.Name Like filter_backupset78 Or _
                            datei.Name Like filter_backupset79 Or datei.Name Like filter_backupset80 Or _
                            datei.Name Like filter_backupset81 Or datei.Name Like filter_backupset82 Or _
                            datei.Name Like filter_backupset83 Or datei.Name Like filter_backupset84 Or _
                            datei.Name Like filter_backupset85 Or datei.Name Like filter_backupset86 Or _
                            datei.Name Like filter_backupset87 Or datei.Name Like filter_backupset88 Or _
                            datei.Name Like filter_backupset89 Or datei.Name Like filter_backupset90 Or _
                            datei.Name Like filter_backupset91 Or datei.Name Like filter_backupset92 Then

                            ' A pattern matches under option 27, so the target is kept in both
                            ' branches. Unlike the other option 27 branches there is no separate
                            ' pagefile.sys test, so a pattern-matched pagefile.sys gets the
                            ' pattern message.
                            If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                                filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                                filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                                filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                                filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                                filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                                filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                                'entspricht dem Dateifilter / Verzeichnisfilter (Alle)

                                frmStatus.ListBox4.Items.Add("Datei nicht überschrieben: Entspricht dem Filter (Option immer übersch.) Option-Filter / Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                ' The file is counted as filtered, although option 27 never looks
                                ' at the times.
                                zählerDateienFilter = zählerDateienFilter + 1
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben(Option immer übersch.) Option-Filter; Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            Else
                                'entspricht dem Dateifilter (Nur neue Dateien überschreiben)

                                frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Nur neue Dateien überschreiben): Entspricht dem Datei-Dateierweiterung-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienFilter = zählerDateienFilter + 1
                                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben (Nur neue Dateien überschreiben) ;Entspricht dem Datei-Dateierweiterung-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())

                            End If
                            '----------------nur Verzeichnisfilter
                        ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or _
                            filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or _
                            filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or _
                            filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or _
                            filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or _
                            filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or _
                            filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then

                            'Log-Datei festlegen
                            logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")

                            ' No pattern matches but a directory entry does, so the target is
                            ' kept; pagefile.sys only changes the message.
                            If datei.Name Like "pagefile.sys" Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienFilter = zählerDateienFilter + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            Else
                                frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienFilter = zählerDateienFilter + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            End If
                        Else
                            '--------------kein Dateifilter und kein Verzeichnisfilter
                            'entspricht keinem Dateifilter. Einzige Ausnahme: pagefile.sys wird nicht kopiert, weil es eine Auslagerungsdatei vom System ist 
                            logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")

                            ' No filter matches, so pagefile.sys is kept, and every other existing
                            ' target is replaced without looking at the times.
                            If datei.Name Like "pagefile.sys" Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienFilter = zählerDateienFilter + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            Else
                                File.OpenRead(datei.FullName.ToString()).Close()
                                RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                File.Delete(Ziel & "\" & datei.Name.ToString())
                                File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())

                            End If
                        End If
                    End If

                End If

            Next datei

            '----------------------Unterverzeichnisse------------------------------------------------------
            Dim di_Ordner As System.IO.DirectoryInfo
            ' Subfolders come after all files of this folder, depth first. For example, Quelle
            ' "D:\Daten" and Ziel "E:\Kopie\Daten" with a subfolder "Fotos" lead to a call with
            ' "D:\Daten\Fotos" and "E:\Kopie\Daten\Fotos". Directory entries must equal such a
            ' path apart from case. FullName carries no trailing backslash, so an entry
            ' "D:\Daten\Fotos\" matches no call. An error from GetDirectories itself goes to this
            ' call's L0.
            For Each di_Ordner In di_Quelle.GetDirectories()
                ' Ueberschreiben passes through unchanged, so the whole tree uses one overwrite
                ' mode. Each level calls ConfigBackupRead and FilterDateiRead again and tests
                ' config_backupset29 for itself.
                Call Ordnerkopie(di_Ordner.FullName.ToString(), Ziel & "\" & di_Ordner.Name.ToString(), Ueberschreiben)
            Next


        Else
            'Dateien und Verzeichnisfilter NICHT berücksichtigen

            If Not System.IO.Directory.Exists(Ziel) Then
                ' Without filters, a missing target folder is always created, counted and logged,
                ' even when it receives no file.
                System.IO.Directory.CreateDirectory(Ziel)
                frmStatus.ListBox3.Items.Add(Quelle & " " & SyncPfeil & " " & Ziel)
                zählerVerzeichnis = zählerVerzeichnis + 1
                logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                datei_schreiben(LogDateipfad_full, "Verzeichnis kopieren; Verzeichnis kopiert; " & Quelle & " " & SyncPfeil & " " & Ziel)
            End If

            ' As in the filtered branch, folder creation happens before the handler is set, so a
            ' failure there leaves this call as an exception.
            On Error GoTo L0

            'Dateien werden kopiert
            Dim datei As FileInfo

            ' This loop has the same Fall 0 / Fall 1 split as the filtered loop. datei_extension
            ' is not set here, and pagefile.sys is the only name held back.
            For Each datei In di_Quelle.GetFiles()

                'Ordnerkopie Fall 0
                If Not System.IO.File.Exists(Ziel & "\" & datei.Name.ToString()) Or Ueberschreiben Then
                    'noch nicht vorhanden

                    logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                    If datei.Name Like "pagefile.sys" Then
                        frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                        frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                        zählerDateienFilter = zählerDateienFilter + 1
                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                        datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)
                    Else
                        ' In this loop, frmStatus.Text is refreshed only after a copy, so
                        ' pagefile.sys skips and Fall 1 replacements show up in the title at the
                        ' next copy.
                        File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                        frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                        frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                        zählerDateien = zählerDateien + 1
                        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                        LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                        ' With filters off, nothing but the pagefile.sys rule can stop a new file
                        ' from being copied in this Fall 0.
                        datei_schreiben(LogDateipfad_full, "Datei kopieren; Datei kopiert; " & datei.FullName & " " & SyncPfeil & " " & Ziel & "\" & datei.Name)

                    End If

                Else
                    'wenn Dateien existieren

                    frmStatus.ProgressBar1.Value = frmStatus.ProgressBar1.Value + 1
                    'nur kopieren, wenn neuer
                    Dim file2_Lastwritetime As Date = System.IO.File.GetLastWriteTime(datei.FullName.ToString())
                    ' Both times are read once per existing target, before the options, exactly as
                    ' in the filtered loop; a difference of one tick already counts for option 26.
                    Dim file_Lastwritetime As Date = System.IO.File.GetLastWriteTime(Ziel & "\" & datei.Name.ToString())


                    ConfigBackupRead()

                    ' Without filters, option 25 replaces only a strictly newer source, and equal
                    ' or older sources are passed over without an entry.
                    If config_backupset25 = "True" Then
                        If file2_Lastwritetime > file_Lastwritetime Then
                            'Log-Datei festlegen
                            logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                            If datei.Name Like "pagefile.sys" Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienFilter = zählerDateienFilter + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            Else
                                ' The read check comes before RemoveWriteProtection and Delete
                                ' here as well. In the reverse order, a source that cannot be
                                ' opened would leave the target already altered or deleted.
                                File.OpenRead(datei.FullName.ToString()).Close()
                                RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                File.Delete(Ziel & "\" & datei.Name.ToString())
                                File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            End If

                        End If
                    End If

                    ' Option 26 reuses the times read before option 25 ran. With both options
                    ' "True" and a newer source, the file replaced just above still counts as
                    ' different here. It is then deleted and copied a second time, adding to
                    ' zählerDateienÜberschrieben again.
                    If config_backupset26 = "True" Then
                        If file2_Lastwritetime <> file_Lastwritetime Then
                            'Log-Datei festlegen
                            logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                            If datei.Name Like "pagefile.sys" Then
                                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienFilter = zählerDateienFilter + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            Else
                                ' The read check before Delete again keeps the old target when the
                                ' source cannot be opened.
                                File.OpenRead(datei.FullName.ToString()).Close()
                                RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                                File.Delete(Ziel & "\" & datei.Name.ToString())
                                File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                                frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                                zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                                LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                                datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            End If

                        End If
                    End If
                    ' Option 27 replaces every existing target except pagefile.sys, whatever the
                    ' times. Combined with option 25 or 26, a changed file is replaced once for
                    ' each option that fires.
                    If config_backupset27 = "True" Then

                        logdateiname_tmp = System.IO.Path.GetFileNameWithoutExtension(Label6.Text & "")
                        If datei.Name Like "pagefile.sys" Then
                            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            zählerDateienFilter = zählerDateienFilter + 1
                            LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                            datei_schreiben(LogDateipfad_full, "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                        Else
                            ' The order is the same as everywhere: read check,
                            ' RemoveWriteProtection, Delete, then File.Copy with Ueberschreiben
                            ' False onto the now free path.
                            File.OpenRead(datei.FullName.ToString()).Close()
                            RemoveWriteProtection(Ziel & "\" & datei.Name.ToString())
                            File.Delete(Ziel & "\" & datei.Name.ToString())
                            File.Copy(datei.FullName.ToString(), Ziel & "\" & datei.Name.ToString(), Ueberschreiben)
                            frmStatus.ListBox4.Items.Add(datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                            zählerDateienÜberschrieben = zählerDateienÜberschrieben + 1
                            LogDateipfad_full = Application.StartupPath & "\log_" & logdateiname_tmp & ".txt"
                            datei_schreiben(LogDateipfad_full, "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & datei.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & datei.Name.ToString())
                        End If

                    End If
                End If
            Next datei

            '---------------Unterverzeichnis------------------------------------------------------
            Dim di_Ordner As System.IO.DirectoryInfo
            ' Each subfolder call repeats its own ConfigBackupRead before testing
            ' config_backupset29, so the choice between filtered and unfiltered copying is made
            ' anew at every level.
            For Each di_Ordner In di_Quelle.GetDirectories()
                Call Ordnerkopie(di_Ordner.FullName.ToString(), Ziel & "\" & di_Ordner.Name.ToString(), Ueberschreiben)
            Next
        End If


' Both On Error GoTo L0 statements jump here, and a normal run falls through to here too. Once an
' error jumps here the Sub ends: the remaining files and subfolders of this folder are skipped,
' the error is added to ListBox4 and the log file, and no Resume is used. Each recursive call has
' its own handler, so an error inside a subfolder ends only that subfolder's call, and the parent's
' loop goes on with its next subfolder.
L0:
        ' The report runs only when Err.Number is not 0. Its Description goes into both the list
        ' entry and the log line, paired with this call's folders.
        If Err.Number <> 0 Then
            ' The entry names the folder pair, not the file being processed, since the loop
            ' variable is not part of the message.
            frmStatus.ListBox4.Items.Add("Fehler: " & Err.Description & ": " & Quelle & " " & SyncPfeil & " " & Ziel)
            ' This writes to the same log file as the other lines: StartupPath, "\log_", the base
            ' name of Label6.Text and ".txt".
            datei_schreiben(Application.StartupPath & "\log_" & Path.GetFileNameWithoutExtension(Label6.Text) & ".txt", "Verzeichnis kopieren; Fehler; " & Err.Description & "; " & Quelle & " " & SyncPfeil & " " & Ziel)
        End If


    End Sub


End Class
