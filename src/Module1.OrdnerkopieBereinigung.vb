Option Compare Text
Imports System
Imports System.IO
Imports System.Net.Mail
Imports Microsoft.VisualBasic
Imports System.Data.Odbc
Imports System.Security
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Math
Imports System.Windows.Forms
Partial Module Module1

#Region "Public Sub-Routine"
    ''' <summary>
    ''' Walks Quelle and removes files and folders that have no counterpart under Ziel, recursing
    ''' into each subfolder with the matching Ziel subpath. Filters apply only when
    ''' config_backupset29 and config_backupset33 are both "True". Under Option Compare Text these
    ''' string tests and every Like ignore case. config_backupset28 "False" deletes permanently; any
    ''' other value sends to the recycle bin.
    ''' </summary>
    Public Sub OrdnerkopieBereinigung(ByVal Quelle As String, ByVal Ziel As String, ByVal Ueberschreiben As Boolean)
        ' This routine only adds items to ListBox7 and ListBox8, never to ListBox5 or ListBox6.
        ' Their counts therefore stay the same across the whole recursion, and every level writes
        ' the same two numbers into the labels.
        Dim ordnerKopieQuellListe As Integer = frmStatus.ListBox5.Items.Count
        ' The ListBox6 count read here is the same number read again for ProgressBar2.Maximum
        ' below. Nothing in this routine changes ListBox6 between the two reads.
        Dim dateiKopieQuellListe As Integer = frmStatus.ListBox6.Items.Count
        ' These labels are rewritten from the ListBox5 and ListBox6 counts at every recursion
        ' level.
        frmStatus.LabelAnzVerzZiel.Text = CStr(ordnerKopieQuellListe)
        frmStatus.LabelAnzFileZiel.Text = CStr(dateiKopieQuellListe)
        ' Maximum is taken from the ListBox6 count and set again on every recursive call, while
        ' Value is never reset here. Every visited file, kept or removed, advances Value by one.
        frmStatus.ProgressBar2.Maximum = frmStatus.ListBox6.Items.Count
        ' The switch is compared with the string "True". Any other content, such as "False", "Yes"
        ' or "1", skips FilterDateiRead and falls to the last Else branch of this routine.
        If config_backupset29 = "True" Then
            ' Runs again at every folder level of the recursion, before any filter test of that
            ' level.
            Call FilterDateiRead()
            ' Both switches must pass before any filter_backupset entry is read. This holds for
            ' the file name and extension patterns as well as for the folder entries compared with
            ' Ziel.
            If config_backupset33 = "True" Then
                ' The DirectoryInfo is built from Quelle before any delete, so it still holds that
                ' path after deleteDirectory runs. GetFiles and GetDirectories read the folder
                ' when they are called, not when the object is constructed.
                Dim objOrdner As New System.IO.DirectoryInfo(Quelle)
                ' Without a Ziel counterpart Quelle is removed unless Ziel matches the folder
                ' filter. A kept folder still has its files checked below. There Ziel\name cannot
                ' exist, so each file becomes a candidate and the same folder filter keeps it.
                If Not System.IO.Directory.Exists(Ziel) Then
                    ' An entry hits when it equals Ziel ignoring case. Or, not OrElse, so all
                    ' twenty entries are evaluated.
                    If filter_backupset94 = Ziel Or filter_backupset95 = Ziel Or filter_backupset96 = Ziel Or filter_backupset97 = Ziel Or filter_backupset98 = Ziel Or filter_backupset99 = Ziel Or filter_backupset100 = Ziel Or filter_backupset101 = Ziel Or filter_backupset102 = Ziel Or filter_backupset103 = Ziel Or filter_backupset104 = Ziel Or filter_backupset105 = Ziel Or filter_backupset106 = Ziel Or filter_backupset107 = Ziel Or filter_backupset108 = Ziel Or filter_backupset109 = Ziel Or filter_backupset110 = Ziel Or filter_backupset111 = Ziel Or filter_backupset112 = Ziel Or filter_backupset113 = Ziel Then
                        ' Folder results go to ListBox7, while every file result goes to ListBox8.
                        ' A kept folder and the files kept inside it therefore appear in different
                        ' lists.
                        frmStatus.ListBox7.Items.Add("Bereinigung: Verzeichnis nicht gelöscht (Keine Bereinigung): Entspricht dem Verzeichnis-Filter: " & Quelle)
                        ' Counts kept folders only; a deleted folder counts in
                        ' zählerVerzeichnisBereinigung below.
                        zählerVerzeichnisBereinigungFilter = zählerVerzeichnisBereinigungFilter + 1
                        Dim log_text_quelle1 As String
                        ' Parameter1 is read anew for each log line instead of once per call.
                        ' Every log write in this routine builds the file name the same way, so
                        ' all entries of one run land in one file as long as Parameter1 is
                        ' unchanged.
                        log_text_quelle1 = Path.GetFileNameWithoutExtension(Parameter1)
                        ' The log goes to Application.StartupPath\log_<name of Parameter1 without
                        ' extension>.txt. For example, Parameter1 "Daily.cfg" writes to
                        ' log_Daily.txt.
                        Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle1 & ".txt", "Bereinigung; Verzeichnis nicht gelöscht (Keine Bereinigung); Entspricht dem Verzeichnis-Filter; " & Quelle)
                    Else
                        ' Example: Quelle "C:\Data\Old", with no "D:\Backup\Old" and no folder
                        ' entry equal to "D:\Backup\Old", reaches this call. The counter, list
                        ' entry and log line below follow only after deleteDirectory returns
                        ' without raising an error.
                        Call deleteDirectory(Quelle)
                        ' Counts one per folder passed to deleteDirectory, not one per folder
                        ' inside it. If a tree of five nested folders is removed at its top, only
                        ' the top adds one here, because its nested folders are never visited.
                        zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1
                        frmStatus.ListBox7.Items.Add("Bereinigung: Verzeichnis gelöscht: " & Quelle)
                        Dim log_text_quelle2 As String
                        log_text_quelle2 = Path.GetFileNameWithoutExtension(Parameter1)
                        Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle2 & ".txt", "Bereinigung; Verzeichnis gelöscht; " & Quelle)
                    End If
                End If
                ' From here on any runtime error in this call jumps to Fehler and ends the call,
                ' so one failing file skips every remaining file and subfolder at this level.
                ' Errors raised above this line, including any from deleteDirectory, are not
                ' caught by this handler.
                On Error GoTo Fehler

                ' If deleteDirectory has removed Quelle, GetFiles raises an error here and the
                ' handler ends the call. No file or subfolder loop then runs for a removed folder.
                For Each objDateiquelle As System.IO.FileInfo In objOrdner.GetFiles()
                    ' Declared inside the loop, but both paths of the next test assign it. No
                    ' value carries over from the previous file.
                    Dim bereinigung As Integer
                    ' With Ueberschreiben set, every file becomes a removal candidate, even one
                    ' that still exists in Ziel. Otherwise only files missing from Ziel are
                    ' candidates.
                    If Not System.IO.File.Exists(Ziel & "\" & objDateiquelle.Name.ToString) OrElse Ueberschreiben Then
                        ' 0 sends the file to the filter tests and to removal, and 1 leaves it
                        ' alone. Example: Quelle holds "a.txt" and "b.txt" and Ziel holds only
                        ' "a.txt". With Ueberschreiben False, b.txt gets 0 and a.txt gets 1; with
                        ' Ueberschreiben True, both get 0.
                        bereinigung = 0
                    Else
                        bereinigung = 1
                    End If
                    ' Only entries under Quelle are walked. A file or folder that exists only
                    ' under Ziel is never examined or changed by this routine.
                    If bereinigung = 0 Then

                        Dim ext2 As String
                        ' GetExtension returns only the last extension with its dot.
                        ' "archive.tar.gz" gives ".gz", so an extension entry ".gz" matches it and
                        ' ".tar.gz" does not. A name ending in a dot, such as "notes.", also gives
                        ' an empty result and becomes "." below.
                        ext2 = IO.Path.GetExtension(objDateiquelle.FullName.ToString)
                        ' Files without an extension get "." so that extension filters can target
                        ' them. "report.txt" gives ".txt", "README" gives ".".
                        If ext2 = "" Then
                            ' In a Like pattern "." is a literal character. An extension entry "."
                            ' therefore matches exactly the files without an extension, while an
                            ' entry "*" matches every ext2 including ".".
                            ext2 = "."
                        End If

                        ' Write protection is cleared only in the removal branches below, so
                        ' files that the filters keep stay untouched.

                        If config_backupset28 = "False" Then
                            ' File name patterns (entries 2 to 16 even, 73 to 92) are tested
                            ' against objDateiquelle.Name. Extension patterns (18 to 52 even,
                            ' 53 to 72) are tested against ext2. Any hit keeps the file.
                            If objDateiquelle.Name Like filter_backupset2 Or objDateiquelle.Name Like filter_backupset4 Or objDateiquelle.Name Like filter_backupset6 Or objDateiquelle.Name Like filter_backupset8 Or objDateiquelle.Name Like filter_backupset10 Or objDateiquelle.Name Like filter_backupset12 Or objDateiquelle.Name Like filter_backupset14 Or objDateiquelle.Name Like filter_backupset16 Or ext2 Like filter_backupset18 Or ext2 Like filter_backupset20 Or ext2 Like filter_backupset22 Or ext2 Like filter_backupset24 Or ext2 Like filter_backupset26 Or ext2 Like filter_backupset28 Or ext2 Like filter_backupset30 Or ext2 Like filter_backupset32 Or ext2 Like filter_backupset34 Or ext2 Like filter_backupset36 Or ext2 Like filter_backupset38 Or ext2 Like filter_backupset40 Or ext2 Like filter_backupset42 Or ext2 Like filter_backupset44 Or ext2 Like filter_backupset46 Or ext2 Like filter_backupset48 Or ext2 Like filter_backupset50 Or ext2 Like filter_backupset52 Or ext2 Like filter_backupset53 Or ext2 Like filter_backupset54 Or ext2 Like filter_backupset55 Or ext2 Like filter_backupset56 Or ext2 Like filter_backupset57 Or ext2 Like filter_backupset58 Or ext2 Like filter_backupset59 Or ext2 Like filter_backupset60 Or ext2 Like filter_backupset61 Or ext2 Like filter_backupset62 Or ext2 Like filter_backupset63 Or ext2 Like filter_backupset64 Or ext2 Like filter_backupset65 Or ext2 Like filter_backupset66 Or ext2 Like filter_backupset67 Or ext2 Like filter_backupset68 Or ext2 Like filter_backupset69 Or ext2 Like filter_backupset70 Or ext2 Like filter_backupset71 Or ext2 Like filter_backupset72 Or objDateiquelle.Name Like filter_backupset73 Or objDateiquelle.Name Like filter_backupset74 Or objDateiquelle.Name Like filter_backupset75 Or objDateiquelle.Name Like filter_backupset76 Or objDateiquelle.Name Like filter_backupset77 Or objDateiquelle.Name Like filter_backupset78 Or objDateiquelle.Name Like filter_backupset79 Or objDateiquelle.Name Like filter_backupset80 Or objDateiquelle.Name Like filter_backupset81 Or objDateiquelle.Name Like filter_backupset82 Or objDateiquelle.Name Like filter_backupset83 Or objDateiquelle.Name Like filter_backupset84 Or objDateiquelle.Name Like filter_backupset85 Or objDateiquelle.Name Like filter_backupset86 Or objDateiquelle.Name Like filter_backupset87 Or objDateiquelle.Name Like filter_backupset88 Or objDateiquelle.Name Like filter_backupset89 Or objDateiquelle.Name Like filter_backupset90 Or objDateiquelle.Name Like filter_backupset91 Or objDateiquelle.Name Like filter_backupset92 Then
                                ' The folder filter is tested against Ziel, the counterpart path,
                                ' not against Quelle. A hit on both filters only changes the log
                                ' wording; the file is kept either way.
                                If filter_backupset94 = Ziel Or filter_backupset95 = Ziel Or filter_backupset96 = Ziel Or filter_backupset97 = Ziel Or filter_backupset98 = Ziel Or filter_backupset99 = Ziel Or filter_backupset100 = Ziel Or filter_backupset101 = Ziel Or filter_backupset102 = Ziel Or filter_backupset103 = Ziel Or filter_backupset104 = Ziel Or filter_backupset105 = Ziel Or filter_backupset106 = Ziel Or filter_backupset107 = Ziel Or filter_backupset108 = Ziel Or filter_backupset109 = Ziel Or filter_backupset110 = Ziel Or filter_backupset111 = Ziel Or filter_backupset112 = Ziel Or filter_backupset113 = Ziel Then
                                    ' Reached when a name or extension pattern matched and Ziel
                                    ' equals a folder entry. Since both outcomes keep the file,
                                    ' changing the order of these two tests would alter only which
                                    ' log and list text appears.
                                    Dim log_text_quelle4 As String
                                    log_text_quelle4 = Path.GetFileNameWithoutExtension(Parameter1)
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle4 & ".txt", "Bereinigung; Datei nicht gelöscht (Keine Bereinigung); Datei entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht gelöscht (Keine Bereinigung): Datei entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & objDateiquelle.FullName.ToString)
                                    ' ProgressBar2 raises an error when Value would exceed
                                    ' Maximum. Maximum is the ListBox6 count, so visiting more
                                    ' files than that count ends the current call through the
                                    ' handler at this step.
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    ' Kept files count in zählerDateienBereinigungFilter, which
                                    ' the window title below does not show; the title only shows
                                    ' zählerDateienBereinigung.
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1
                                    ' Example: with the counters 3, 10, 1, 4 and 0 in title order,
                                    ' the title reads "Statusfenster -> 3 Verz. kopiert. 10 Dat.
                                    ' kopiert. 1 Verz. bereinigt. 4 Dat. bereinigt. 0 Dat.
                                    ' übers.".
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                Else
                                    ' Reached when a name or extension pattern matched but no
                                    ' folder entry equals Ziel. Example: a name entry "*.bak"
                                    ' matches "Report.BAK" through objDateiquelle.Name. An
                                    ' extension entry ".bak" matches the same file through ext2.
                                    Dim log_text_quelle3 As String
                                    log_text_quelle3 = Path.GetFileNameWithoutExtension(Parameter1)
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle3 & ".txt", "Bereinigung; Datei nicht gelöscht (Keine Bereinigung); Datei entspricht dem Datei-Dateierweiterung-Filter; " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht gelöscht (Keine Bereinigung): Datei entspricht dem Datei-Dateierweiterung-Filter: " & objDateiquelle.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                End If
                            Else
                                If filter_backupset94 = Ziel Or filter_backupset95 = Ziel Or filter_backupset96 = Ziel Or filter_backupset97 = Ziel Or filter_backupset98 = Ziel Or filter_backupset99 = Ziel Or filter_backupset100 = Ziel Or filter_backupset101 = Ziel Or filter_backupset102 = Ziel Or filter_backupset103 = Ziel Or filter_backupset104 = Ziel Or filter_backupset105 = Ziel Or filter_backupset106 = Ziel Or filter_backupset107 = Ziel Or filter_backupset108 = Ziel Or filter_backupset109 = Ziel Or filter_backupset110 = Ziel Or filter_backupset111 = Ziel Or filter_backupset112 = Ziel Or filter_backupset113 = Ziel Then
                                    ' Reached when no pattern matched but Ziel equals a folder
                                    ' entry. The test is whole-string equality without wildcards
                                    ' or separator trimming. An entry "D:\Backup\Docs" matches
                                    ' Ziel "d:\backup\docs" but not "D:\Backup\Docs\" or the child
                                    ' "D:\Backup\Docs\Sub", so subfolders get no protection from
                                    ' that entry.
                                    Dim log_text_quelle6 As String
                                    log_text_quelle6 = Path.GetFileNameWithoutExtension(Parameter1)
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle6 & ".txt", "Bereinigung; Datei nicht gelöscht (Keine Bereinigung); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht gelöscht (Keine Bereinigung): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & objDateiquelle.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                Else
                                    ' The delete runs before the log line, so a failing delete
                                    ' writes no "gelöscht" entry and ends this call through the
                                    ' handler.
                                    Call RemoveWriteProtection(objDateiquelle.FullName)
                                    ' File.Delete raises no error for a file that no longer
                                    ' exists. A file that vanished between GetFiles and this line
                                    ' is still logged and counted as deleted.
                                    System.IO.File.Delete(objDateiquelle.FullName.ToString)
                                    Dim log_text_quelle5 As String
                                    log_text_quelle5 = Path.GetFileNameWithoutExtension(Parameter1)
                                    ' Log fields are joined with "; ", for example "Bereinigung;
                                    ' Datei gelöscht (Bereinigung); C:\Data\x.tmp". The unfiltered
                                    ' branches write "Datei gelöscht;" without the bracketed word,
                                    ' so the log holds both forms.
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle5 & ".txt", "Bereinigung; Datei gelöscht (Bereinigung); " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei gelöscht: " & objDateiquelle.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    ' Only the removal branches raise this counter. It is the one
                                    ' the title shows as "Dat. bereinigt.", while kept files raise
                                    ' only the filter counter.
                                    zählerDateienBereinigung = zählerDateienBereinigung + 1
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                End If
                            End If
                        Else
                            ' Recycle-bin counterpart of the tests above. The same entries and the
                            ' same precedence apply; only the log and list wording differs.
                            If objDateiquelle.Name Like filter_backupset2 Or objDateiquelle.Name Like filter_backupset4 Or objDateiquelle.Name Like filter_backupset6 Or objDateiquelle.Name Like filter_backupset8 Or objDateiquelle.Name Like filter_backupset10 Or objDateiquelle.Name Like filter_backupset12 Or objDateiquelle.Name Like filter_backupset14 Or objDateiquelle.Name Like filter_backupset16 Or ext2 Like filter_backupset18 Or ext2 Like filter_backupset20 Or ext2 Like filter_backupset22 Or ext2 Like filter_backupset24 Or ext2 Like filter_backupset26 Or ext2 Like filter_backupset28 Or ext2 Like filter_backupset30 Or ext2 Like filter_backupset32 Or ext2 Like filter_backupset34 Or ext2 Like filter_backupset36 Or ext2 Like filter_backupset38 Or ext2 Like filter_backupset40 Or ext2 Like filter_backupset42 Or ext2 Like filter_backupset44 Or ext2 Like filter_backupset46 Or ext2 Like filter_backupset48 Or ext2 Like filter_backupset50 Or ext2 Like filter_backupset52 Or ext2 Like filter_backupset53 Or ext2 Like filter_backupset54 Or ext2 Like filter_backupset55 Or ext2 Like filter_backupset56 Or ext2 Like filter_backupset57 Or ext2 Like filter_backupset58 Or ext2 Like filter_backupset59 Or ext2 Like filter_backupset60 Or ext2 Like filter_backupset61 Or ext2 Like filter_backupset62 Or ext2 Like filter_backupset63 Or ext2 Like filter_backupset64 Or ext2 Like filter_backupset65 Or ext2 Like filter_backupset66 Or ext2 Like filter_backupset67 Or ext2 Like filter_backupset68 Or ext2 Like filter_backupset69 Or ext2 Like filter_backupset70 Or ext2 Like filter_backupset71 Or ext2 Like filter_backupset72 Or objDateiquelle.Name Like filter_backupset73 Or objDateiquelle.Name Like filter_backupset74 Or objDateiquelle.Name Like filter_backupset75 Or objDateiquelle.Name Like filter_backupset76 Or objDateiquelle.Name Like filter_backupset77 Or objDateiquelle.Name Like filter_backupset78 Or objDateiquelle.Name Like filter_backupset79 Or objDateiquelle.Name Like filter_backupset80 Or objDateiquelle.Name Like filter_backupset81 Or objDateiquelle.Name Like filter_backupset82 Or objDateiquelle.Name Like filter_backupset83 Or objDateiquelle.Name Like filter_backupset84 Or objDateiquelle.Name Like filter_backupset85 Or objDateiquelle.Name Like filter_backupset86 Or objDateiquelle.Name Like filter_backupset87 Or objDateiquelle.Name Like filter_backupset88 Or objDateiquelle.Name Like filter_backupset89 Or objDateiquelle.Name Like filter_backupset90 Or objDateiquelle.Name Like filter_backupset91 Or objDateiquelle.Name Like filter_backupset92 Then
                                If filter_backupset94 = Ziel Or filter_backupset95 = Ziel Or filter_backupset96 = Ziel Or filter_backupset97 = Ziel Or filter_backupset98 = Ziel Or filter_backupset99 = Ziel Or filter_backupset100 = Ziel Or filter_backupset101 = Ziel Or filter_backupset102 = Ziel Or filter_backupset103 = Ziel Or filter_backupset104 = Ziel Or filter_backupset105 = Ziel Or filter_backupset106 = Ziel Or filter_backupset107 = Ziel Or filter_backupset108 = Ziel Or filter_backupset109 = Ziel Or filter_backupset110 = Ziel Or filter_backupset111 = Ziel Or filter_backupset112 = Ziel Or filter_backupset113 = Ziel Then
                                    Dim log_text_quelle8 As String
                                    log_text_quelle8 = Path.GetFileNameWithoutExtension(Parameter1)
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle8 & ".txt", "Bereinigung; Datei nicht in den Papierkorb verschoben (Keine Bereinigung); Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht in den Papierkorb verschoben (Keine Bereinigung): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & objDateiquelle.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                Else
                                    Dim log_text_quelle7 As String
                                    log_text_quelle7 = Path.GetFileNameWithoutExtension(Parameter1)
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle7 & ".txt", "Bereinigung; Datei nicht in den Papierkorb verschoben (Keine Bereinigung); Entspricht dem Datei-Dateierweiterung-Filter; " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht in den Papierkorb verschoben (Keine Bereinigung): Entspricht dem Datei-Dateierweiterung-Filter: " & objDateiquelle.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                End If
                            Else
                                If filter_backupset94 = Ziel Or filter_backupset95 = Ziel Or filter_backupset96 = Ziel Or filter_backupset97 = Ziel Or filter_backupset98 = Ziel Or filter_backupset99 = Ziel Or filter_backupset100 = Ziel Or filter_backupset101 = Ziel Or filter_backupset102 = Ziel Or filter_backupset103 = Ziel Or filter_backupset104 = Ziel Or filter_backupset105 = Ziel Or filter_backupset106 = Ziel Or filter_backupset107 = Ziel Or filter_backupset108 = Ziel Or filter_backupset109 = Ziel Or filter_backupset110 = Ziel Or filter_backupset111 = Ziel Or filter_backupset112 = Ziel Or filter_backupset113 = Ziel Then
                                    Dim log_text_quelle10 As String
                                    log_text_quelle10 = Path.GetFileNameWithoutExtension(Parameter1)
                                    ' Same folder-entry test as in the permanent-delete path. Ziel
                                    ' is compared, not Quelle, so an entry naming a source folder
                                    ' never matches here.
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle10 & ".txt", "Bereinigung; Datei nicht in den Papierkorb verschoben (Keine Bereinigung); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht in den Papierkorb verschoben (Keine Bereinigung): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & objDateiquelle.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                Else
                                    ' OnlyErrorDialogs shows no progress dialog, but a failure can
                                    ' raise an error dialog that waits for the user.
                                    Call RemoveWriteProtection(objDateiquelle.FullName)
                                    ' This overload raises an error when the user cancels an error
                                    ' dialog. That error lands in Fehler and ends the current
                                    ' call, skipping the remaining files and subfolders.
                                    My.Computer.FileSystem.DeleteFile(objDateiquelle.FullName.ToString, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                                    Dim log_text_quelle9 As String
                                    log_text_quelle9 = Path.GetFileNameWithoutExtension(Parameter1)
                                    ' Written only after DeleteFile returns, so a file still in
                                    ' place after an error dialog gets no "verschoben" entry.
                                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle9 & ".txt", "Bereinigung; Datei in den Papierkorb verschoben; " & objDateiquelle.FullName.ToString)
                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei in den Papierkorb verschoben: " & objDateiquelle.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigung = zählerDateienBereinigung + 1
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                End If
                            End If
                        End If
                    Else
                        ' Files that still exist in Ziel are left untouched but still advance the
                        ' progress bar, so the bar counts visited files, not removed ones.
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                    End If
                Next

                ' Each subfolder is paired with the same-named path under Ziel. Recursion depth
                ' follows the folder depth of Quelle.
                For Each objOrdnerquelle As System.IO.DirectoryInfo In objOrdner.GetDirectories()
                    ' An error left unhandled inside a nested call, for example from
                    ' deleteDirectory before that call sets its own handler, passes up to this
                    ' call's Fehler. It is then logged with this level's Quelle, and the remaining
                    ' sibling subfolders are skipped.
                    Call OrdnerkopieBereinigung(objOrdnerquelle.FullName.ToString, Ziel & "\" & objOrdnerquelle.Name.ToString, Ueberschreiben)
                Next
            Else
                ' Folder filter off. Folders and files are removed without any filter check, the
                ' same steps as the branch at 201 except that FilterDateiRead has already run.
                Dim objOrdner As New System.IO.DirectoryInfo(Quelle)
                ' Example: Quelle "C:\Data\Tmp" with no "D:\Backup\Tmp" reaches deleteDirectory
                ' regardless of any folder entry, because none is tested in this branch.
                If Not System.IO.Directory.Exists(Ziel) Then
                    ' No folder filter applies here, so a Quelle without a Ziel counterpart is
                    ' always passed to deleteDirectory.
                    Call deleteDirectory(Quelle)
                    ' As in the filter branch, this counts one per folder handed to
                    ' deleteDirectory, not one per nested folder inside it.
                    zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1
                    frmStatus.ListBox7.Items.Add("Bereinigung: Verzeichnis gelöscht: " & Quelle)
                    Dim log_text_quelle10 As String
                    log_text_quelle10 = Path.GetFileNameWithoutExtension(Parameter1)
                    Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle10 & ".txt", "Bereinigung; Verzeichnis gelöscht; " & Quelle)
                End If
                ' Set after the folder delete here as well, so any error from deleteDirectory
                ' above passes to the caller instead of this handler.
                On Error GoTo Fehler

                For Each objDateiquelle As System.IO.FileInfo In objOrdner.GetFiles()
                    Dim bereinigung As Integer
                    ' Same candidate rule as in the filter branch. With Ueberschreiben True, every
                    ' file in Quelle is removed, even where Ziel holds a file of the same name.
                    If Not System.IO.File.Exists(Ziel & "\" & objDateiquelle.Name.ToString) OrElse Ueberschreiben Then
                        bereinigung = 0
                    Else
                        bereinigung = 1
                    End If
                    If bereinigung = 0 Then
                        ' Every candidate in this branch is removed, so write protection is
                        ' cleared before the choice between deleting and recycling. In the filter
                        ' branch it is cleared only inside the removal paths.
                        Call RemoveWriteProtection(objDateiquelle.FullName)

                        If config_backupset28 = "False" Then
                            ' Permanent delete, no recycle bin. The log and list entry follow only
                            ' after it succeeds.
                            System.IO.File.Delete(objDateiquelle.FullName.ToString)
                            Dim log_text_quelle11 As String
                            log_text_quelle11 = Path.GetFileNameWithoutExtension(Parameter1)
                            Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle11 & ".txt", "Bereinigung; Datei gelöscht; " & objDateiquelle.FullName.ToString)
                            frmStatus.ListBox8.Items.Add("Bereinigung: Datei gelöscht: " & objDateiquelle.FullName.ToString)
                            frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                            zählerDateienBereinigung = zählerDateienBereinigung + 1
                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                        Else
                            ' Same overload and cancel behaviour as the recycle call in the filter
                            ' branch. A cancelled error dialog ends this call through Fehler
                            ' before the log line is written.
                            My.Computer.FileSystem.DeleteFile(objDateiquelle.FullName.ToString, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                            Dim log_text_quelle12 As String
                            log_text_quelle12 = Path.GetFileNameWithoutExtension(Parameter1)
                            Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle12 & ".txt", "Bereinigung; Datei in den Papierkorb verschoben; " & objDateiquelle.FullName.ToString)
                            frmStatus.ListBox8.Items.Add("Bereinigung: Datei in den Papierkorb verschoben: " & objDateiquelle.FullName.ToString)
                            frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                            zählerDateienBereinigung = zählerDateienBereinigung + 1
                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                        End If
                    Else
                        ' Files that still exist under Ziel only advance the bar. No list entry,
                        ' log line or counter records them.
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                    End If
                Next

                ' Same recursion as in the filter branch. Each nested call checks both switches
                ' again and, because config_backupset29 is "True", calls FilterDateiRead again
                ' before its own tests.
                For Each objOrdnerquelle As System.IO.DirectoryInfo In objOrdner.GetDirectories()
                    Call OrdnerkopieBereinigung(objOrdnerquelle.FullName.ToString, Ziel & "\" & objOrdnerquelle.Name.ToString, Ueberschreiben)
                Next
            End If
        Else
            ' Filters off, so nothing is protected from removal. Only missing counterparts or
            ' Ueberschreiben decide.
            Dim objOrdner As New System.IO.DirectoryInfo(Quelle)
            ' Without switches, a Quelle whose counterpart is missing is always passed to
            ' deleteDirectory. No folder entry can keep it.
            If Not System.IO.Directory.Exists(Ziel) Then
                Call deleteDirectory(Quelle)
                zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1
                frmStatus.ListBox7.Items.Add("Bereinigung: Verzeichnis gelöscht: " & Quelle)
                Dim log_text_quelle13 As String
                log_text_quelle13 = Path.GetFileNameWithoutExtension(Parameter1)
                Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle13 & ".txt", "Bereinigung; Verzeichnis gelöscht; " & Quelle)
            End If
            ' From here on an error ends this call at Fehler. Errors from deleteDirectory above
            ' are not caught here and pass to the calling procedure's handler.
            On Error GoTo Fehler

            For Each objDateiquelle As System.IO.FileInfo In objOrdner.GetFiles()
                Dim bereinigung As Integer
                ' Example: with Ueberschreiben False, "C:\Data\x.log" survives only if "x.log"
                ' exists directly under Ziel. A file of that name in a deeper Ziel folder does not
                ' count.
                If Not System.IO.File.Exists(Ziel & "\" & objDateiquelle.Name.ToString) OrElse Ueberschreiben Then
                    bereinigung = 0
                Else
                    bereinigung = 1
                End If
                If bereinigung = 0 Then
                    ' Cleared for every candidate before either kind of removal, matching the
                    ' middle branch.
                    Call RemoveWriteProtection(objDateiquelle.FullName)

                    If config_backupset28 = "False" Then
                        ' Permanent removal without the recycle bin. Counter, list and log follow
                        ' only if File.Delete raises no error.
                        System.IO.File.Delete(objDateiquelle.FullName.ToString)
                        Dim log_text_quelle14 As String
                        log_text_quelle14 = Path.GetFileNameWithoutExtension(Parameter1)
                        Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle14 & ".txt", "Bereinigung; Datei gelöscht; " & objDateiquelle.FullName.ToString)
                        frmStatus.ListBox8.Items.Add("Bereinigung: Datei gelöscht: " & objDateiquelle.FullName.ToString)
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                        zählerDateienBereinigung = zählerDateienBereinigung + 1
                        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                    Else
                        ' Sends the file to the recycle bin. Any error or user cancel from the
                        ' dialog skips the following log and counter steps and ends this call at
                        ' Fehler.
                        My.Computer.FileSystem.DeleteFile(objDateiquelle.FullName.ToString, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                        Dim log_text_quelle15 As String
                        log_text_quelle15 = Path.GetFileNameWithoutExtension(Parameter1)
                        Call datei_schreiben(Application.StartupPath & "\log_" & log_text_quelle15 & ".txt", "Bereinigung; Datei in den Papierkorb verschoben; " & objDateiquelle.FullName.ToString)
                        frmStatus.ListBox8.Items.Add("Bereinigung: Datei in den Papierkorb verschoben: " & objDateiquelle.FullName.ToString)
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                        zählerDateienBereinigung = zählerDateienBereinigung + 1
                        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                    End If
                Else
                    ' Kept files advance the bar here too, so ProgressBar2 counts visited files in
                    ' all three branches alike.
                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                End If
            Next

            ' Subfolders are visited after all files of this level. A failure in the file loop
            ' therefore skips every subfolder of this Quelle.
            For Each objOrdnerquelle As System.IO.DirectoryInfo In objOrdner.GetDirectories()
                Call OrdnerkopieBereinigung(objOrdnerquelle.FullName.ToString, Ziel & "\" & objOrdnerquelle.Name.ToString, Ueberschreiben)
            Next
        End If
' Reached both by normal fall-through and by the error handler. An error is added to ListBox8 and
' the log file, and the call ends. GetFiles on a folder that deleteDirectory has removed is the
' expected end of that call and is not logged.
Fehler:
        ' Err.Number is nonzero only when the handler was entered through an error, and the folder
        ' test then decides whether to log. And evaluates Directory.Exists even on normal
        ' fall-through, where the whole condition is still false.
        If Err.Number <> 0 And System.IO.Directory.Exists(Quelle) Then
            ' The entry names the folder Quelle, not the file that failed. For example, a locked
            ' file gives "Bereinigung: Fehler: <description>: C:\Data\Old", and the failing file
            ' must be found from the error text.
            frmStatus.ListBox8.Items.Add("Bereinigung: Fehler: " & Err.Description & ": " & Quelle)
            ' The log file name is built here the same way as for every other entry, so errors
            ' land in the same log_<name>.txt as the removal lines.
            Call datei_schreiben(Application.StartupPath & "\log_" & Path.GetFileNameWithoutExtension(Parameter1) & ".txt", "Bereinigung; Fehler; " & Err.Description & "; " & Quelle)
        End If
    End Sub
#End Region


End Module
