' Cleans a source folder tree against a parallel target path, one folder level per call, recursing
' into subfolders. It deletes a source folder whose target counterpart is missing, and removes
' each source file that has no same-named file in the target, or every file when overwriting is
' requested. Each result is reported to status-window lists, a progress bar, shared counters, the
' window title and a per-job log file. When filtering and the subfolder option are both "True",
' name, extension and directory patterns exempt matching entries; otherwise no exemption is
' checked. Option Compare Text makes every = and Like test on strings here ignore case.
Option Compare Text

Imports System.IO
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports GarvaVio.frmStatus
Imports GarvaVio.frmFilter

Partial Module Module1

    ''' <summary>
    ''' Quelle is the folder being cleaned and Ziel the path it is compared against. With
    ''' Ueberschreiben = True, every file in Quelle becomes a removal candidate, whether or not Ziel
    ''' holds a file of that name. Nothing is returned. The outcome is the deletions, the entries in
    ''' ListBox7 (folders) and ListBox8 (files and errors), the log lines and the module counters it
    ''' increments. Settings are read again on every call, including each recursive call for a
    ''' subfolder.
    ''' </summary>
    Public Sub OrdnerkopieBereinigungPlaner(ByVal Quelle As String, ByVal Ziel As String, ByVal Ueberschreiben As Boolean)

        'Einstellungen abfragen
        PlanerSetRead()

        'Anzahl der Regeln/Jobs ist: frmStatus.ListBox5.Items.Count
        'Anzahl der Dateien für alle Regeln/Jobs ist: frmStatus.ListBox6.Items.Count

        Dim AnzahlVerzeichnis As Integer
        Dim AnzahlDateien As Integer
        ' Both counts come from lists that this method only reads, so the labels and the progress
        ' maximum describe those lists and not the current folder. Each recursive call sets them
        ' again to the same values as long as the lists are unchanged.
        AnzahlVerzeichnis = frmStatus.ListBox5.Items.Count
        AnzahlDateien = frmStatus.ListBox6.Items.Count
        'Label vom Anzeigestatusfenster des Ziels aktualisieren
        frmStatus.LabelAnzVerzZiel.Text = AnzahlVerzeichnis
        ' ProgressBar2.Maximum is set from the ListBox6 count. Each file visited below advances
        ' the bar by exactly one, whether it is removed, kept by a filter or skipped because Ziel
        ' already has it.
        frmStatus.LabelAnzFileZiel.Text = AnzahlDateien

        'Anzahl der Dateien innerhalb des Unterverzeichnisses setzen
        frmStatus.ProgressBar2.Maximum = frmStatus.ListBox6.Items.Count

        ' The setting is stored as text, so only the string "True" (in any letter case, under
        ' Option Compare Text) enables the filter-aware paths. Any other value, "False" included,
        ' takes the plain branch at the end of the method.
        If config_backupset29 = "True" Then

            ' Loads the filter_backupset pattern values read by the checks below. The call comes
            ' before the subfolder choice, so the branch taken when config_backupset33 is not
            ' "True" loads them as well but never consults them.
            FilterDateiReadPlaner()
            ' Only this branch tests file, extension and directory patterns. The other two
            ' branches remove every candidate they meet.
            If config_backupset33 = "True" Then 'Mit Unterverzeichnissen

                ' dirSource is built before the Ziel check and still points at Quelle if that
                ' folder is deleted just below. In that case the first GetFiles call raises the
                ' error that the Fehler label absorbs.
                Dim dirSource As New IO.DirectoryInfo(Quelle)
                ' A missing counterpart folder marks the whole Quelle folder for removal, unless
                ' Ziel matches one of the twenty directory patterns. Here each filter value is
                ' compared with Ziel as a whole path, ignoring case.
                If Not IO.Directory.Exists(Ziel) Then

                    'Entspricht das Verzeichnis dem Verzeichnis-Filter?
                    If filter_backupset94 = Ziel Or
                      filter_backupset95 = Ziel Or
                      filter_backupset96 = Ziel Or
                      filter_backupset97 = Ziel Or
                      filter_backupset98 = Ziel Or
                      filter_backupset99 = Ziel Or
                      filter_backupset100 = Ziel Or
                      filter_backupset101 = Ziel Or
                      filter_backupset102 = Ziel Or
                      filter_backupset103 = Ziel Or
                      filter_backupset104 = Ziel Or
                      filter_backupset105 = Ziel Or
                      filter_backupset106 = Ziel Or
                      filter_backupset107 = Ziel Or
                      filter_backupset108 = Ziel Or
                      filter_backupset109 = Ziel Or
                      filter_backupset110 = Ziel Or
                      filter_backupset111 = Ziel Or
                      filter_backupset112 = Ziel Or
                      filter_backupset113 = Ziel Then
                        ' Worked case: Ziel does not exist but equals filter_backupset94, so
                        ' Quelle stays. The file loop then finds no counterpart for any file and
                        ' keeps each one through the directory-filter test. Each subfolder is
                        ' passed on with Ziel plus its own name, which differs from the listed
                        ' value unless that longer path is also a filter entry, so those
                        ' subfolders are deleted in their own calls.
                        frmStatus.ListBox7.Items.Add("Bereinigung: Verzeichnis nicht gelöscht (Keine Bereinigung): Entspricht dem Verzeichnis-Filter: " & Quelle)
                        ' This counter counts only folders kept by the directory filter. It does
                        ' not appear in the window title built further down.
                        zählerVerzeichnisBereinigungFilter = zählerVerzeichnisBereinigungFilter + 1

                        Dim DateinameLog1 As String
                        ' The log name is line_1_planer without its folder and extension. For
                        ' example, a value ending in \Job.ini gives log_Job.txt in the
                        ' application's start folder. The same expression is used for every log
                        ' line in this method, so all entries of one run land in the same file.
                        DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                        datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Verzeichnis nicht gelöscht (Keine Bereinigung); Entspricht dem Verzeichnis-Filter; " & Quelle)

                    Else
                        ' Verzeichnis  löschen 
                        deleteDirectoryPlaner(Quelle)

                        ' deleteDirectoryPlaner runs before this call's On Error statement, so an
                        ' exception from it is not handled at this level. In the outermost call it
                        ' reaches the caller of this method. In a nested call it reaches the
                        ' parent call's Fehler label, which then stops the parent's loop over its
                        ' remaining subfolders. The message and counter here follow as soon as the
                        ' call returns.
                        frmStatus.ListBox7.Items.Add("Bereinigung - Verzeichnis gelöscht: " & Quelle)
                        zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1

                        Dim DateinameLog1 As String
                        DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                        datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung: Verzeichnis gelöscht; " & Quelle)

                    End If

                End If

                'Löschen von Dateien vorher
                On Error GoTo Fehler
                'Dateien im übergeordneten Verzeichnis löschen
                For Each File As IO.FileInfo In dirSource.GetFiles()
                    ' The comparison is by name only, with no check of size or date. Example: if
                    ' Ziel holds only a.txt, then Quelle's a.txt is skipped and b.txt becomes a
                    ' candidate; with Ueberschreiben = True both are candidates. Skipped files
                    ' still advance the progress bar in the Else branch at the end of this loop.
                    If Not IO.File.Exists(Ziel & "\" & File.Name.ToString) OrElse Ueberschreiben = True Then

                        Dim extension As String
                        extension = System.IO.Path.GetExtension(File.FullName.ToString)
                        ' GetExtension returns only the last dotted part with its dot, for example
                        ' .gz for archive.tar.gz, and nothing for a name without a dot. Replacing
                        ' that case with a lone dot lets an extension pattern written as "." match
                        ' files such as README.
                        If extension = "" Then
                            extension = "."
                        End If

                        ' Write protection is cleared only in the removal branches below, so
                        ' files that are exempted and kept stay untouched.

                        If config_backupset28 = "False" Then
                            'Entspricht die Datei dem Datei-Filter? = Datei nicht löschen und im Log-File(Profil) und im Statusfenster anzeigen
                            If File.Name Like filter_backupset2 Or
                               File.Name Like filter_backupset4 Or
                               File.Name Like filter_backupset6 Or
                               File.Name Like filter_backupset8 Or
                               File.Name Like filter_backupset10 Or
                               File.Name Like filter_backupset12 Or
                               File.Name Like filter_backupset14 Or
                               File.Name Like filter_backupset16 Or
                               extension Like filter_backupset18 Or
                               extension Like filter_backupset20 Or
                               extension Like filter_backupset22 Or
                               extension Like filter_backupset24 Or
                               extension Like filter_backupset26 Or
                               extension Like filter_backupset28 Or
                               extension Like filter_backupset30 Or
                               extension Like filter_backupset32 Or
                               extension Like filter_backupset34 Or
                               extension Like filter_backupset36 Or
                               extension Like filter_backupset38 Or
                               extension Like filter_backupset40 Or
                               extension Like filter_backupset42 Or
                               extension Like filter_backupset44 Or
                               extension Like filter_backupset46 Or
                               extension Like filter_backupset48 Or
                               extension Like filter_backupset50 Or
                               extension Like filter_backupset52 Or
                               extension Like filter_backupset53 Or
                               extension Like filter_backupset54 Or
                               extension Like filter_backupset55 Or
                               extension Like filter_backupset56 Or
                               extension Like filter_backupset57 Or
                               extension Like filter_backupset58 Or
                               extension Like filter_backupset59 Or
                               extension Like filter_backupset60 Or
                               extension Like filter_backupset61 Or
                               extension Like filter_backupset62 Or
                               extension Like filter_backupset63 Or
                               extension Like filter_backupset64 Or
                               extension Like filter_backupset65 Or
                               extension Like filter_backupset66 Or
                               extension Like filter_backupset67 Or
                               extension Like filter_backupset68 Or
                               extension Like filter_backupset69 Or
                               extension Like filter_backupset70 Or
                               extension Like filter_backupset71 Or
                               extension Like filter_backupset72 Or
                               File.Name Like filter_backupset73 Or
                               File.Name Like filter_backupset74 Or
                               File.Name Like filter_backupset75 Or
                               File.Name Like filter_backupset76 Or
                               File.Name Like filter_backupset77 Or
                               File.Name Like filter_backupset78 Or
                               File.Name Like filter_backupset79 Or
                               File.Name Like filter_backupset80 Or
                               File.Name Like filter_backupset81 Or
                               File.Name Like filter_backupset82 Or
                               File.Name Like filter_backupset83 Or
                               File.Name Like filter_backupset84 Or
                               File.Name Like filter_backupset85 Or
                               File.Name Like filter_backupset86 Or
                               File.Name Like filter_backupset87 Or
                               File.Name Like filter_backupset88 Or
                               File.Name Like filter_backupset89 Or
                               File.Name Like filter_backupset90 Or
                               File.Name Like filter_backupset91 Or
                               File.Name Like filter_backupset92 Then

                                'Entspricht das Ziel dem Verzeichnis-Filter?
                                If filter_backupset94 = Ziel Or
                                  filter_backupset95 = Ziel Or
                                  filter_backupset96 = Ziel Or
                                  filter_backupset97 = Ziel Or
                                  filter_backupset98 = Ziel Or
                                  filter_backupset99 = Ziel Or
                                  filter_backupset100 = Ziel Or
                                  filter_backupset101 = Ziel Or
                                  filter_backupset102 = Ziel Or
                                  filter_backupset103 = Ziel Or
                                  filter_backupset104 = Ziel Or
                                  filter_backupset105 = Ziel Or
                                  filter_backupset106 = Ziel Or
                                  filter_backupset107 = Ziel Or
                                  filter_backupset108 = Ziel Or
                                  filter_backupset109 = Ziel Or
                                  filter_backupset110 = Ziel Or
                                  filter_backupset111 = Ziel Or
                                  filter_backupset112 = Ziel Or
                                  filter_backupset113 = Ziel Then

                                    ' A name or extension pattern matched and Ziel also equals a
                                    ' directory pattern. The file is kept and the log line names
                                    ' both reasons. Every kept-file branch adds to
                                    ' zählerDateienBereinigungFilter and advances the progress
                                    ' bar, just as a removal does.
                                    Dim DateinameLog1 As String
                                    DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                    datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei nicht gelöscht (Keine Bereinigung); Datei entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & File.FullName.ToString)

                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht gelöscht (Keine Bereinigung): Datei entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & File.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1

                                    ' The title is rebuilt after every file decision from the copy
                                    ' counters, which this method only reads, and the two cleanup
                                    ' counters. Filter counts are never shown in the title.
                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                Else

                                    ' Only a file or extension pattern matched, so the log gives
                                    ' the file filter as the single reason for keeping the file.
                                    Dim DateinameLog1 As String
                                    DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                    datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei nicht gelöscht (Keine Bereinigung); Datei entspricht dem Datei-Dateierweiterung-Filter; " & File.FullName.ToString)

                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht gelöscht (Keine Bereinigung): Datei entspricht dem Datei-Dateierweiterung-Filter: " & File.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1

                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                End If

                            ElseIf filter_backupset94 = Ziel Or
                                   filter_backupset95 = Ziel Or
                                   filter_backupset96 = Ziel Or
                                   filter_backupset97 = Ziel Or
                                   filter_backupset98 = Ziel Or
                                   filter_backupset99 = Ziel Or
                                   filter_backupset100 = Ziel Or
                                   filter_backupset101 = Ziel Or
                                   filter_backupset102 = Ziel Or
                                   filter_backupset103 = Ziel Or
                                   filter_backupset104 = Ziel Or
                                   filter_backupset105 = Ziel Or
                                   filter_backupset106 = Ziel Or
                                   filter_backupset107 = Ziel Or
                                   filter_backupset108 = Ziel Or
                                   filter_backupset109 = Ziel Or
                                   filter_backupset110 = Ziel Or
                                   filter_backupset111 = Ziel Or
                                   filter_backupset112 = Ziel Or
                                   filter_backupset113 = Ziel Then

                                ' No file pattern matched, but Ziel equals a directory pattern.
                                ' Every candidate file of this folder is therefore kept regardless
                                ' of its name. The test uses Ziel, the counterpart path, not the
                                ' folder the file actually sits in.
                                Dim DateinameLog1 As String
                                DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei nicht gelöscht (Keine Bereinigung); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & File.FullName.ToString)

                                frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht gelöscht (Keine Bereinigung): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & File.FullName.ToString)
                                frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1

                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            Else
                                'Hier wird die Datei oder das Verzeichnis gelöscht - Sicherstellen das es diese Datei nicht mehr gibt
                                RemoveWriteProtection(File.FullName.ToString)
                                ' File.Delete removes the file permanently, bypassing the recycle
                                ' bin; this mode is chosen when config_backupset28 is "False".
                                ' Clearing write protection first keeps a read-only file from
                                ' failing the delete. The log, list entry and counter come after
                                ' the call, so they are written only when the delete did not raise
                                ' an error.
                                System.IO.File.Delete(File.FullName.ToString)

                                Dim DateinameLog1 As String
                                DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei gelöscht (Bereinigung); " & File.FullName.ToString)

                                frmStatus.ListBox8.Items.Add("Bereinigung: Datei gelöscht: " & File.FullName.ToString)
                                frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                ' zählerDateienBereinigung counts permanent deletions and
                                ' recycle-bin moves alike. It is the file figure shown as "Dat.
                                ' bereinigt" in the title.
                                zählerDateienBereinigung = zählerDateienBereinigung + 1

                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            End If
                        Else
                            'Entspricht die Datei dem Datei-Filter? = Datei nicht löschen und im Log-File(Profil) und im Statusfenster anzeigen
                            If File.Name Like filter_backupset2 Or
                               File.Name Like filter_backupset4 Or
                               File.Name Like filter_backupset6 Or
                               File.Name Like filter_backupset8 Or
                               File.Name Like filter_backupset10 Or
                               File.Name Like filter_backupset12 Or
                               File.Name Like filter_backupset14 Or
                               File.Name Like filter_backupset16 Or
                               extension Like filter_backupset18 Or
                               extension Like filter_backupset20 Or
                               extension Like filter_backupset22 Or
                               extension Like filter_backupset24 Or
                               extension Like filter_backupset26 Or
                               extension Like filter_backupset28 Or
                               extension Like filter_backupset30 Or
                               extension Like filter_backupset32 Or
                               extension Like filter_backupset34 Or
                               extension Like filter_backupset36 Or
                               extension Like filter_backupset38 Or
                               extension Like filter_backupset40 Or
                               extension Like filter_backupset42 Or
                               extension Like filter_backupset44 Or
                               extension Like filter_backupset46 Or
                               extension Like filter_backupset48 Or
                               extension Like filter_backupset50 Or
                               extension Like filter_backupset52 Or
                               extension Like filter_backupset53 Or
                               extension Like filter_backupset54 Or
                               extension Like filter_backupset55 Or
                               extension Like filter_backupset56 Or
                               extension Like filter_backupset57 Or
                               extension Like filter_backupset58 Or
                               extension Like filter_backupset59 Or
                               extension Like filter_backupset60 Or
                               extension Like filter_backupset61 Or
                               extension Like filter_backupset62 Or
                               extension Like filter_backupset63 Or
                               extension Like filter_backupset64 Or
                               extension Like filter_backupset65 Or
                               extension Like filter_backupset66 Or
                               extension Like filter_backupset67 Or
                               extension Like filter_backupset68 Or
                               extension Like filter_backupset69 Or
                               extension Like filter_backupset70 Or
                               extension Like filter_backupset71 Or
                               extension Like filter_backupset72 Or
                               File.Name Like filter_backupset73 Or
                               File.Name Like filter_backupset74 Or
                               File.Name Like filter_backupset75 Or
                               File.Name Like filter_backupset76 Or
                               File.Name Like filter_backupset77 Or
                               File.Name Like filter_backupset78 Or
                               File.Name Like filter_backupset79 Or
                               File.Name Like filter_backupset80 Or
                               File.Name Like filter_backupset81 Or
                               File.Name Like filter_backupset82 Or
                               File.Name Like filter_backupset83 Or
                               File.Name Like filter_backupset84 Or
                               File.Name Like filter_backupset85 Or
                               File.Name Like filter_backupset86 Or
                               File.Name Like filter_backupset87 Or
                               File.Name Like filter_backupset88 Or
                               File.Name Like filter_backupset89 Or
                               File.Name Like filter_backupset90 Or
                               File.Name Like filter_backupset91 Or
                               File.Name Like filter_backupset92 Then

                                'Entspricht das Ziel dem Verzeichnis-Filter?
                                If filter_backupset94 = Ziel Or
                                   filter_backupset95 = Ziel Or
                                   filter_backupset96 = Ziel Or
                                   filter_backupset97 = Ziel Or
                                   filter_backupset98 = Ziel Or
                                   filter_backupset99 = Ziel Or
                                   filter_backupset100 = Ziel Or
                                   filter_backupset101 = Ziel Or
                                   filter_backupset102 = Ziel Or
                                   filter_backupset103 = Ziel Or
                                   filter_backupset104 = Ziel Or
                                   filter_backupset105 = Ziel Or
                                   filter_backupset106 = Ziel Or
                                   filter_backupset107 = Ziel Or
                                   filter_backupset108 = Ziel Or
                                   filter_backupset109 = Ziel Or
                                   filter_backupset110 = Ziel Or
                                   filter_backupset111 = Ziel Or
                                   filter_backupset112 = Ziel Or
                                   filter_backupset113 = Ziel Then

                                    ' This block repeats the same three exemption tests for
                                    ' recycle-bin mode, and only the wording of the entries
                                    ' differs ("nicht in den Papierkorb verschoben"). Any change
                                    ' to the pattern lists must be made in both copies and in the
                                    ' folder test above.
                                    Dim DateinameLog1 As String
                                    DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                    datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei nicht in den Papierkorb verschoben (Keine Bereinigung); Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & File.FullName.ToString)

                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht in den Papierkorb verschoben (Keine Bereinigung): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & File.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1

                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                Else

                                    Dim DateinameLog1 As String
                                    DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                    datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei nicht in den Papierkorb verschoben (Keine Bereinigung); Entspricht dem Datei-Dateierweiterung-Filter; " & File.FullName.ToString)

                                    frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht in den Papierkorb verschoben (Keine Bereinigung): Entspricht dem Datei-Dateierweiterung-Filter: " & File.FullName.ToString)
                                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                    zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1

                                    frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                                End If

                            ElseIf filter_backupset94 = Ziel Or
                                   filter_backupset95 = Ziel Or
                                   filter_backupset96 = Ziel Or
                                   filter_backupset97 = Ziel Or
                                   filter_backupset98 = Ziel Or
                                   filter_backupset99 = Ziel Or
                                   filter_backupset100 = Ziel Or
                                   filter_backupset101 = Ziel Or
                                   filter_backupset102 = Ziel Or
                                   filter_backupset103 = Ziel Or
                                   filter_backupset104 = Ziel Or
                                   filter_backupset105 = Ziel Or
                                   filter_backupset106 = Ziel Or
                                   filter_backupset107 = Ziel Or
                                   filter_backupset108 = Ziel Or
                                   filter_backupset109 = Ziel Or
                                   filter_backupset110 = Ziel Or
                                   filter_backupset111 = Ziel Or
                                   filter_backupset112 = Ziel Or
                                   filter_backupset113 = Ziel Then

                                ' The directory-only exemption for recycle-bin mode, the
                                ' counterpart of the permanent-delete branch above.
                                Dim DateinameLog1 As String
                                DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei nicht in den Papierkorb verschoben (Keine Bereinigung); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & File.FullName.ToString)

                                frmStatus.ListBox8.Items.Add("Bereinigung: Datei nicht in den Papierkorb verschoben (Keine Bereinigung): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & File.FullName.ToString)
                                frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                zählerDateienBereinigungFilter = zählerDateienBereinigungFilter + 1

                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            Else
                                'Dateiname löschen und die Datei in den Papierkorb verschieben
                                RemoveWriteProtection(File.FullName)
                                ' DeleteFile from Microsoft.VisualBasic.FileIO with
                                ' RecycleOption.SendToRecycleBin moves the file to the recycle bin
                                ' instead of erasing it. UIOption.OnlyErrorDialogs hides the
                                ' progress dialog but still allows an error dialog to appear. An
                                ' exception from this call jumps to Fehler before the log line
                                ' below is written.
                                My.Computer.FileSystem.DeleteFile(File.FullName.ToString, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)

                                Dim DateinameLog1 As String
                                DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                                datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung; Datei in den Papierkorb verschoben; " & File.FullName.ToString)

                                frmStatus.ListBox8.Items.Add("Bereinigung - Datei in den Papierkorb verschoben: " & File.FullName.ToString)
                                frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                                zählerDateienBereinigung = zählerDateienBereinigung + 1

                                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                            End If
                        End If
                    Else
                        'Jedes File was gefunden wird zählen
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                    End If
                Next

                'Unterverzeichniss des zu löschenden Verzeichnisincl. Unterverzeichnisse
                For Each SubDir As IO.DirectoryInfo In dirSource.GetDirectories()

                    ' Each subfolder is handled by a recursive call whose counterpart path is Ziel
                    ' plus the subfolder's name. For example, Quelle X:\Q\Docs with Ziel Y:\Z\Docs
                    ' and subfolder Bilder gives Quelle X:\Q\Docs\Bilder and Ziel
                    ' Y:\Z\Docs\Bilder. All files of the current level are finished before any
                    ' subfolder is visited.
                    OrdnerkopieBereinigungPlaner(SubDir.FullName.ToString, Ziel & "\" & SubDir.Name.ToString, Ueberschreiben)
                Next SubDir

            Else 'Ohne Unterverzeichnisse
                '"ohneunterverz."

                Dim dirSource As New IO.DirectoryInfo(Quelle)
                ' This branch runs when config_backupset33 is not "True". It removes a folder with
                ' a missing counterpart without consulting the directory patterns, and it still
                ' recurses into subfolders below.
                If Not IO.Directory.Exists(Ziel) Then

                    ' Verzeichnis  löschen
                    deleteDirectoryPlaner(Quelle)

                    ' ListBox7 collects folder-level results and ListBox8 file-level results and
                    ' errors. The list text here separates with a colon, while the filtered branch
                    ' uses a dash for the same event.
                    frmStatus.ListBox7.Items.Add("Bereinigung: Verzeichnis gelöscht: " & Quelle)
                    zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1

                    Dim DateinameLog1 As String
                    DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                    datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung: Verzeichnis gelöscht; " & Quelle)

                End If

                'Löschen von Dateien vorher
                On Error GoTo Fehler
                'Dateien im übergeordneten Verzeichnis löschen
                For Each File As IO.FileInfo In dirSource.GetFiles()
                    ' Same candidate rule as in the filtered branch: the name is missing from
                    ' Ziel, or Ueberschreiben is True.
                    If Not IO.File.Exists(Ziel & "\" & File.Name.ToString) OrElse Ueberschreiben = True Then

                        ' Write protection is cleared for every candidate before the removal mode
                        ' is chosen, so recycle-bin moves also start from a writable file. The
                        ' permanent-delete branch then clears it a second time.
                        RemoveWriteProtection(File.FullName)

                        ' The comparison is against the text "False" only. Any other stored value,
                        ' including an empty setting, selects the recycle-bin path.
                        If config_backupset28 = "False" Then
                            'Hier wird die Datei oder das Verzeichnis gelöscht - Sicherstellen das es diese Datei nicht mehr gibt
                            RemoveWriteProtection(File.FullName.ToString)
                            ' This is the permanent removal. As in the filtered branch, the
                            ' reporting after it runs only if the delete raised no error.
                            System.IO.File.Delete(File.FullName.ToString)

                            Dim DateinameLog1 As String
                            DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                            datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung - Datei gelöscht: " & File.FullName.ToString)

                            frmStatus.ListBox8.Items.Add("Bereinigung - Datei gelöscht: " & File.FullName.ToString)
                            frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                            zählerDateienBereinigung = zählerDateienBereinigung + 1

                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                        Else

                            'Dateiname löschen und die Datei in den Papierkorb verschieben
                            My.Computer.FileSystem.DeleteFile(File.FullName.ToString, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)

                            ' Log entries in the unfiltered paths use the "Bereinigung - ...:
                            ' path" form rather than the semicolon-separated form of the filtered
                            ' branch. Anything that parses the log file has to accept both.
                            Dim DateinameLog1 As String
                            DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                            datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung - Datei in den Papierkorb verschoben: " & File.FullName.ToString)

                            frmStatus.ListBox8.Items.Add("Bereinigung - Datei in den Papierkorb verschoben: " & File.FullName.ToString)
                            frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                            zählerDateienBereinigung = zählerDateienBereinigung + 1

                            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                        End If

                    Else
                        'Jedes File was gefunden wird zählen
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                    End If
                Next

                'Unterverzeichniss des zu löschenden Verzeichnisincl. Unterverzeichnisse
                For Each SubDir As IO.DirectoryInfo In dirSource.GetDirectories()
                    ' Recursion follows the same path-building rule as in the filtered branch.
                    OrdnerkopieBereinigungPlaner(SubDir.FullName.ToString, Ziel & "\" & SubDir.Name.ToString, Ueberschreiben)
                Next SubDir
            End If

        Else

            ' Filtering is disabled here. The same three steps run in the same order as above:
            ' delete Quelle if Ziel is missing, remove the candidate files, then recurse. No
            ' exemption test is made at any point.
            Dim dirSource As New IO.DirectoryInfo(Quelle)
            ' When Ziel is missing, Quelle is removed, and the following GetFiles call on it ends
            ' this level through Fehler.
            If Not IO.Directory.Exists(Ziel) Then

                ' Verzeichnis  löschen
                deleteDirectoryPlaner(Quelle)

                frmStatus.ListBox7.Items.Add("Bereinigung - Verzeichnis gelöscht: " & Quelle)
                zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1

                Dim DateinameLog1 As String
                DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung: Verzeichnis gelöscht; " & Quelle)

            End If

            'Erst die Dateien löschen, dann die Unterverzeichnisse bearbeiten
            On Error GoTo Fehler
            'Dateien im übergeordneten Verzeichnis löschen
            For Each File As IO.FileInfo In dirSource.GetFiles()
                ' A file is a candidate when Ziel lacks a file of the same name, or for every file
                ' when Ueberschreiben is True. Otherwise it only advances the progress bar.
                If Not IO.File.Exists(Ziel & "\" & File.Name.ToString) OrElse Ueberschreiben = True Then

                    RemoveWriteProtection(File.FullName)

                    ' "False" means permanent deletion and anything else means the recycle bin,
                    ' matching the meaning of config_backupset28 in the other branches.
                    If config_backupset28 = "False" Then
                        'Hier wird die Datei oder das Verzeichnis gelöscht - Sicherstellen das es diese Datei nicht mehr gibt
                        RemoveWriteProtection(File.FullName.ToString)
                        ' Permanent removal; the log, list and counter updates after it are
                        ' skipped if it raises an error.
                        System.IO.File.Delete(File.FullName.ToString)

                        Dim DateinameLog1 As String
                        DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                        datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung - Datei gelöscht: " & File.FullName.ToString)

                        frmStatus.ListBox8.Items.Add("Bereinigung - Datei gelöscht: " & File.FullName.ToString)
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                        zählerDateienBereinigung = zählerDateienBereinigung + 1

                        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                    Else

                        'Dateiname löschen und die Datei in den Papierkorb verschieben
                        My.Computer.FileSystem.DeleteFile(File.FullName.ToString, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)

                        ' Reports a recycle-bin move in the same wording as the unfiltered
                        ' subfolder branch.
                        Dim DateinameLog1 As String
                        DateinameLog1 = Path.GetFileNameWithoutExtension(line_1_planer)
                        datei_schreiben(Application.StartupPath & "\log_" & DateinameLog1 & ".txt", "Bereinigung - Datei in den Papierkorb verschoben: " & File.FullName.ToString)

                        frmStatus.ListBox8.Items.Add("Bereinigung - Datei in den Papierkorb verschoben: " & File.FullName.ToString)
                        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                        zählerDateienBereinigung = zählerDateienBereinigung + 1

                        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                    End If

                Else
                    'Jedes File was gefunden wird zählen
                    frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
                End If
            Next

            'Unterverzeichniss des zu löschenden Verzeichnisincl. Unterverzeichnisse
            For Each SubDir As IO.DirectoryInfo In dirSource.GetDirectories()

                ' Subfolders are visited only after every file of this level has been handled,
                ' each with the counterpart path Ziel plus the subfolder name.
                OrdnerkopieBereinigungPlaner(SubDir.FullName.ToString, Ziel & "\" & SubDir.Name.ToString, Ueberschreiben)
            Next SubDir
        End If
' Every runtime error after On Error GoTo Fehler lands here and is added to ListBox8 and the log
' file, except the expected one from GetFiles on a folder that deleteDirectoryPlaner has removed.
' The remaining files and subfolders of this level are not visited, and the caller continues
' normally.
Fehler:
        ' This block is reached after an error and also by falling through after normal
        ' completion. On the normal path Err.Number is 0, so nothing is written. VB's And
        ' evaluates both sides, so Directory.Exists is checked even when no error occurred.
        If Err.Number <> 0 And IO.Directory.Exists(Quelle) Then
            ' The entry names Quelle, the folder being processed, not the individual file that
            ' raised the error.
            frmStatus.ListBox8.Items.Add("Bereinigung: Fehler: " & Err.Description & ": " & Quelle)
            ' The error goes to the same per-job log file as every other entry, in the
            ' semicolon-separated form with the error text before the folder path.
            datei_schreiben(Application.StartupPath & "\log_" & Path.GetFileNameWithoutExtension(line_1_planer) & ".txt", "Bereinigung; Fehler; " & Err.Description & "; " & Quelle)
        End If
    End Sub

End Module
