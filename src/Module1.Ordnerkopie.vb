Option Compare Text

Partial Module Module1

  ''' <summary>
  ''' Copies the tree under Quelle into Ziel, creating target folders as needed. Ueberschreiben True
  ''' copies every unfiltered file with overwrite. Ueberschreiben False copies only missing files
  ''' and leaves existing ones to the date rules of config_backupset25, 26 and 27. The zähler*
  ''' counters and the frmStatus lists are never reset here, so they accumulate across the recursion
  ''' and across earlier calls.
  ''' </summary>
  Public Sub Ordnerkopie(ByVal Quelle As String, ByVal Ziel As String, ByVal Ueberschreiben As Boolean)
    ' Quellverzeichnis supplies this call's files and subfolders, while Dateien and Verzeichnis
    ' are the loop variables of both branches. Each recursive call has its own copies of these
    ' locals, so a subfolder call does not disturb the parent's loops.
    Dim Quellverzeichnis As System.IO.DirectoryInfo
    Dim Dateien As System.IO.FileInfo
    Dim Verzeichnis As System.IO.DirectoryInfo
    ' Holds the extension of the current file for the extension filters. Only the filtered branch
    ' sets and reads it.
    Dim ExtensionDatei As String

    '----------------------verzeichnis und anzahl dateien für die GUI
    Dim anzdir As Integer
    Dim anzfile As Integer
    ' ListBox1 and ListBox2 must already be filled before this call. Their counts, not this walk,
    ' drive the labels and the progress bar.
    anzdir = frmStatus.ListBox1.Items.Count
    ' Example: with 120 entries in ListBox2, Maximum is 120 in every call. Once 120 files in the
    ' whole tree have advanced the bar, the next increment fails.
    anzfile = frmStatus.ListBox2.Items.Count

    ' Assigning an Integer to Text relies on implicit conversion, which needs Option Strict Off.
    frmStatus.LabelAnzVerz.Text = anzdir

    frmStatus.LabelAnzFile.Text = anzfile

    ' Maximum is the entry count of ListBox2 and is set again on every recursive call. Value is
    ' never reset here, so it climbs across the whole tree. Setting Value above Maximum throws,
    ' which the handler turns into the end of the current folder's pass. ListBox2 must therefore
    ' hold at least one entry per file that advances the bar.
    frmStatus.ProgressBar1.Maximum = frmStatus.ListBox2.Items.Count()

    ' The constructor does not require the folder to exist. A missing source surfaces at GetFiles,
    ' after the handler is set, and ends this call without a message.
    Quellverzeichnis = New System.IO.DirectoryInfo(Quelle)

    ' Both readers run on every call, including each recursive one, so every folder uses the
    ' values they yield at that moment.
    Call ConfigBackupRead()
    ' Both readers pass Parameter1 on to frmBackup, so this method always uses the settings and
    ' filters of the manual run's backup set, never line_1_planer. The log name below comes from
    ' Parameter1 as well.
    Call FilterDateiRead()

    ' The setting is compared as a string, and under Option Compare Text "true" or "TRUE" also
    ' count. Any other value, including Nothing, takes the unfiltered Else branch, where only
    ' pagefile.sys is left out.
    If config_backupset29 = "True" Then
      ' An entry matches only when it equals the source path, case-insensitively under Option
      ' Compare Text. Characters such as #, [ or * have no special meaning on either side. The
      ' same 20-entry test recurs throughout this method.
      If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
        ' A match only suppresses creating this folder. Its files are still walked and logged as
        ' skipped, and its subfolders are still visited. Unless each subfolder is listed too,
        ' CreateDirectory for a subfolder also creates this folder as a missing parent.
        If Not System.IO.Directory.Exists(Ziel) Then
          ' An entry is written only when the target folder is missing. A listed folder whose
          ' target already exists produces no entry.
          frmStatus.ListBox3.Items.Add("Verzeichnis nicht kopiert: Entspricht dem Verzeichnis-Filter: " & Quelle & " " & SyncPfeil & " " & Ziel)
          ' Counted once for each listed folder whose target does not exist yet. The status title
          ' never shows this counter.
          zählerVerzeichnisFilter += 1
          ' Each branch declares its own Parameter1filename, because a Dim inside an If block is
          ' visible only in that block.
          Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
          ' The log file is named after Parameter1 without folder or extension. For example,
          ' Parameter1 "C:\Sets\Daily.ini" gives Application.StartupPath & "\log_Daily.txt". Each
          ' entry joins action, result, reason and paths with "; ".
          datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Verzeichnis kopieren; Verzeichnis nicht kopiert; Entspricht dem Verzeichnis-Filter; " & Quelle & " " & SyncPfeil & " " & Ziel)
        End If
      Else
        ' Folders not on the directory list are created on demand and logged once. An existing
        ' target folder is reused without an entry.
        If Not System.IO.Directory.Exists(Ziel) Then
          ' CreateDirectory also creates any missing parents of Ziel.
          System.IO.Directory.CreateDirectory(Ziel)
          ' ListBox3 collects folder entries and ListBox4 collects file entries. Neither list is
          ' cleared in this method.
          frmStatus.ListBox3.Items.Add(Quelle & " " & SyncPfeil & " " & Ziel)
          ' Counts only folders created here, not targets that already existed.
          zählerVerzeichnis += 1
          Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
          datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Verzeichnis kopieren; Verzeichnis kopiert; " & Quelle & " " & SyncPfeil & " " & Ziel)
        End If
      End If

      ' From here on any runtime error jumps to the label at the end and leaves the Sub without
      ' Resume. The rest of this folder's files and all of its remaining subfolders are skipped,
      ' and the caller carries on with its next subfolder. Errors raised before this line, such as
      ' a failing CreateDirectory, have no handler in this call. They surface in the caller, whose
      ' own handler then ends the caller's pass.
      On Error GoTo ErrorHandlerOrdnerkopie

      ' GetFiles includes hidden and system files and gives no guaranteed order.
      For Each Dateien In Quellverzeichnis.GetFiles
        ' GetExtension keeps the dot and takes only the last part: "backup.tar.gz" gives ".gz".
        ExtensionDatei = System.IO.Path.GetExtension(Dateien.FullName.ToString())
        ' Files without an extension get "." so that an extension entry of "." selects them.
        If ExtensionDatei = "" Then
          ' Examples: "Makefile" and "archive." both get "" from GetExtension and so become ".".
          ' "photo.JPG" keeps ".JPG", and under Option Compare Text it still matches a ".jpg"
          ' entry. Because ExtensionDatei is never empty, an empty extension entry never matches.
          ExtensionDatei = "."
        Else
        End If

        ' With Ueberschreiben True every file takes this branch, so flags 25, 26 and 27 are never
        ' consulted and existing targets are replaced unconditionally by File.Copy with overwrite.
        ' With it False only missing targets come here, and the overwrite flag passed to File.Copy
        ' is False.
        If Not System.IO.File.Exists(Ziel & "\" & Dateien.Name.ToString()) Or Ueberschreiben = True Then
          ' Name and extension filters apply to new or force-copied files when either flag is
          ' "True".
          If config_backupset30 = "True" Or config_backupset31 = "True" Then
            ' Patterns come from the configuration and sit on the right of Like, so wildcards such
            ' as *.tmp work here, unlike the directory test. Name entries are tested against
            ' Dateien.Name, the bare file name (e.g. "report.pdf"; FileInfo.ToString gives the
            ' whole path under Mono), so they never see the folder. Extension entries are tested
            ' against ExtensionDatei, e.g. ".pdf".
            If Dateien.Name Like filter_backupset2 Or Dateien.Name Like filter_backupset4 Or Dateien.Name Like filter_backupset6 Or Dateien.Name Like filter_backupset8 Or Dateien.Name Like filter_backupset10 Or Dateien.Name Like filter_backupset12 Or Dateien.Name Like filter_backupset14 Or Dateien.Name Like filter_backupset16 Or ExtensionDatei Like filter_backupset18 Or ExtensionDatei Like filter_backupset20 Or ExtensionDatei Like filter_backupset22 Or ExtensionDatei Like filter_backupset24 Or ExtensionDatei Like filter_backupset26 Or ExtensionDatei Like filter_backupset28 Or ExtensionDatei Like filter_backupset30 Or ExtensionDatei Like filter_backupset32 Or ExtensionDatei Like filter_backupset34 Or ExtensionDatei Like filter_backupset36 Or ExtensionDatei Like filter_backupset38 Or ExtensionDatei Like filter_backupset40 Or ExtensionDatei Like filter_backupset42 Or ExtensionDatei Like filter_backupset44 Or ExtensionDatei Like filter_backupset46 Or ExtensionDatei Like filter_backupset48 Or ExtensionDatei Like filter_backupset50 Or ExtensionDatei Like filter_backupset52 Or ExtensionDatei Like filter_backupset53 Or ExtensionDatei Like filter_backupset54 Or ExtensionDatei Like filter_backupset55 Or ExtensionDatei Like filter_backupset56 Or ExtensionDatei Like filter_backupset57 Or ExtensionDatei Like filter_backupset58 Or ExtensionDatei Like filter_backupset59 Or ExtensionDatei Like filter_backupset60 Or ExtensionDatei Like filter_backupset61 Or ExtensionDatei Like filter_backupset62 Or ExtensionDatei Like filter_backupset63 Or ExtensionDatei Like filter_backupset64 Or ExtensionDatei Like filter_backupset65 Or ExtensionDatei Like filter_backupset66 Or ExtensionDatei Like filter_backupset67 Or ExtensionDatei Like filter_backupset68 Or ExtensionDatei Like filter_backupset69 Or ExtensionDatei Like filter_backupset70 Or ExtensionDatei Like filter_backupset71 Or ExtensionDatei Like filter_backupset72 Or Dateien.Name Like filter_backupset73 Or Dateien.Name Like filter_backupset74 Or Dateien.Name Like filter_backupset75 Or Dateien.Name Like filter_backupset76 Or Dateien.Name Like filter_backupset77 Or Dateien.Name Like filter_backupset78 Or Dateien.Name Like filter_backupset79 Or Dateien.Name Like filter_backupset80 Or Dateien.Name Like filter_backupset81 Or Dateien.Name Like filter_backupset82 Or Dateien.Name Like filter_backupset83 Or Dateien.Name Like filter_backupset84 Or Dateien.Name Like filter_backupset85 Or Dateien.Name Like filter_backupset86 Or Dateien.Name Like filter_backupset87 Or Dateien.Name Like filter_backupset88 Or Dateien.Name Like filter_backupset89 Or Dateien.Name Like filter_backupset90 Or Dateien.Name Like filter_backupset91 Or Dateien.Name Like filter_backupset92 Then
              ' Both the name filter and the directory filter hit. Only the log wording differs
              ' from the next branch.
              If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                ' A skipped file still advances the bar, so the bar keeps pace with the ListBox2
                ' entries whatever the filters decide.
                frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                frmStatus.ProgressBar1.Value += 1
                zählerDateienFilter += 1
                ' The title shows copied, cleaned and overwritten counts. zählerDateienFilter is
                ' counted but not shown. The two cleaning counters are only displayed by this
                ' method, never changed.
                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                ' Rebuilt from the module counters after each file, so it shows the totals of all
                ' recursive calls so far.
                Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei kopieren; Datei nicht kopiert; Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
              Else
                ' Only a name or extension pattern hit; the folder of this file is not listed.
                frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                frmStatus.ProgressBar1.Value += 1
                zählerDateienFilter += 1
                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei kopieren; Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
              End If
            ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
              ' No pattern matched, but the folder is listed, so the file is skipped anyway.
              frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              frmStatus.ProgressBar1.Value += 1
              zählerDateienFilter += 1
              frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
              Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
              datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei kopieren; Datei nicht kopiert; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
            Else
              ' Neither filter applies to this file, so only the page-file test stands between it
              ' and the copy.
              Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
              ' Without wildcards and under Option Compare Text this is a case-insensitive
              ' equality test. PAGEFILE.SYS in any folder, not only a drive root, is therefore
              ' skipped. GetFiles lists hidden and system files, so without this test the page
              ' file would reach File.Copy.
              If Dateien.Name Like "pagefile.sys" Then
                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                zählerDateienFilter += 1
                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
              Else
                ' File.Copy gives the copy the source's last-write time. On later runs this lets
                ' the equal-date test of config_backupset26 leave unchanged files alone.
                System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                ' The file is listed, counted and logged only after File.Copy returns. A failed
                ' copy jumps to the handler and leaves no success entry.
                frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                frmStatus.ProgressBar1.Value += 1
                ' zählerDateien counts new or force-copied files. Replacements made by the date
                ' and always rules go to zählerDateienÜberschrieben instead.
                zählerDateien += 1
                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei kopieren; Datei kopiert; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
              End If
            End If
          ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
            ' Name and extension filtering is off here because neither flag 30 nor flag 31 is
            ' "True". A listed folder still excludes its files, because in this path only
            ' config_backupset29 gates the directory test.
            Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
            ' The page-file test comes first, so a page file in a listed folder gets the page-file
            ' reason, not the directory one.
            If Dateien.Name Like "pagefile.sys" Then
              frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              frmStatus.ProgressBar1.Value += 1
              zählerDateienFilter += 1
              frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
              datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
            Else
              frmStatus.ListBox4.Items.Add("Datei nicht kopiert: Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              frmStatus.ProgressBar1.Value += 1
              zählerDateienFilter += 1
              frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
              datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei kopieren; Datei nicht kopiert; Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
            End If
          Else
            ' No filter hit at all, so the file is copied unless it is a page file.
            Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
            If Dateien.Name Like "pagefile.sys" Then
              frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              frmStatus.ProgressBar1.Value += 1
              zählerDateienFilter += 1
              frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
              datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
            Else
              ' With Ueberschreiben False the target was missing at the Exists test. A file
              ' created at that path between the test and the copy still makes File.Copy throw.
              System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
              frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              frmStatus.ProgressBar1.Value += 1
              zählerDateien += 1
              frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
              datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei kopieren; Datei kopiert; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
            End If
          End If
        Else
          ' Reached only when the target exists and Ueberschreiben is False. Progress advances
          ' once per file here, whether or not any rule below rewrites it.
          frmStatus.ProgressBar1.Value += 1
          ' Both times are read once, before the three rule blocks. A later block therefore still
          ' compares the original dates, even if an earlier block has already rewritten the file.
          Dim File1LastWrite As Date = System.IO.File.GetLastWriteTime(Dateien.FullName.ToString())
          ' Both values are local times, so they compare directly. Example: a source at 10:00:05
          ' and a target at 10:00:00 satisfy flags 25 and 26; a source at 09:59:00 against the
          ' same target satisfies only flag 26. Flag 27 ignores both.
          Dim File2LastWrite As Date = System.IO.File.GetLastWriteTime(Ziel & "\" & Dateien.Name.ToString())
          ' Read again for each existing target, so the rule blocks below see the settings as of
          ' this file.
          Call ConfigBackupRead()


          ' Flags 25, 26 and 27 are tested by separate Ifs, not ElseIf. With more than one set to
          ' "True", the same file passes through each block and can be deleted, recopied and
          ' counted more than once. Flag 25 overwrites only when the source is strictly newer than
          ' the target.
          If config_backupset25 = "True" Then
            ' In the overwrite path config_backupset31 means that only the directory filter is
            ' checked. When it is not "True", the name and extension filters in the Else also
            ' apply, whether or not config_backupset30 is set.
            If config_backupset31 = "True" Then
              ' With flag 31 set, only the directory list decides here. A listed folder's file is
              ' reported and left in place, and any other file is replaced when its source is
              ' newer.
              If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                ' A filtered file is logged only when the source is newer; otherwise nothing is
                ' written for it.
                If (File1LastWrite > File2LastWrite) Then
                  ' The page-file check comes before the directory reason, so a page file in a
                  ' listed folder is logged as a page file.
                  Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                  If Dateien.Name Like "pagefile.sys" Then
                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    ' zählerDateienFilter also counts page files and skips that depend on dates.
                    ' It is not reset between files or calls.
                    zählerDateienFilter += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  Else
                    frmStatus.ListBox4.Items.Add("Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    ' This skip is reported only when the date rule would have fired, so the
                    ' number of such entries depends on the timestamps, not only on the list.
                    zählerDateienFilter += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  End If
                End If
              Else
                ' Folder not listed. Example: source 10:00:05 and target 10:00:00 give
                ' File1LastWrite > File2LastWrite, so the target is replaced. An equal or older
                ' source leaves it alone without a log line.
                If (File1LastWrite > File2LastWrite) Then
                  Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                  If Dateien.Name Like "pagefile.sys" Then
                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    zählerDateienFilter += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  Else
                    ' Delete must come first: in this branch Ueberschreiben is False, so File.Copy
                    ' throws if the target still exists. File.Delete fails on a read-only file, so
                    ' the target has to be made writable before it. File.OpenRead makes a source
                    ' that cannot be read fail before the old target is deleted.
                    System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                    RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                    ' Between this Delete and the Copy the target does not exist. If the Copy
                    ' fails, the target stays missing and the handler ends this folder's pass.
                    System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                    System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                    frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    ' Counted as overwritten, not as copied; the title shows this counter as "Dat.
                    ' übers.".
                    zählerDateienÜberschrieben += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  End If
                End If
              End If
            Else
              ' A hit on a name or extension filter is logged and counted only when the date rule
              ' would have overwritten the file. A file that is already up to date passes without
              ' an entry.
              If Dateien.Name Like filter_backupset2 Or Dateien.Name Like filter_backupset4 Or Dateien.Name Like filter_backupset6 Or Dateien.Name Like filter_backupset8 Or Dateien.Name Like filter_backupset10 Or Dateien.Name Like filter_backupset12 Or Dateien.Name Like filter_backupset14 Or Dateien.Name Like filter_backupset16 Or ExtensionDatei Like filter_backupset18 Or ExtensionDatei Like filter_backupset20 Or ExtensionDatei Like filter_backupset22 Or ExtensionDatei Like filter_backupset24 Or ExtensionDatei Like filter_backupset26 Or ExtensionDatei Like filter_backupset28 Or ExtensionDatei Like filter_backupset30 Or ExtensionDatei Like filter_backupset32 Or ExtensionDatei Like filter_backupset34 Or ExtensionDatei Like filter_backupset36 Or ExtensionDatei Like filter_backupset38 Or ExtensionDatei Like filter_backupset40 Or ExtensionDatei Like filter_backupset42 Or ExtensionDatei Like filter_backupset44 Or ExtensionDatei Like filter_backupset46 Or ExtensionDatei Like filter_backupset48 Or ExtensionDatei Like filter_backupset50 Or ExtensionDatei Like filter_backupset52 Or ExtensionDatei Like filter_backupset53 Or ExtensionDatei Like filter_backupset54 Or ExtensionDatei Like filter_backupset55 Or ExtensionDatei Like filter_backupset56 Or ExtensionDatei Like filter_backupset57 Or ExtensionDatei Like filter_backupset58 Or ExtensionDatei Like filter_backupset59 Or ExtensionDatei Like filter_backupset60 Or ExtensionDatei Like filter_backupset61 Or ExtensionDatei Like filter_backupset62 Or ExtensionDatei Like filter_backupset63 Or ExtensionDatei Like filter_backupset64 Or ExtensionDatei Like filter_backupset65 Or ExtensionDatei Like filter_backupset66 Or ExtensionDatei Like filter_backupset67 Or ExtensionDatei Like filter_backupset68 Or ExtensionDatei Like filter_backupset69 Or ExtensionDatei Like filter_backupset70 Or ExtensionDatei Like filter_backupset71 Or ExtensionDatei Like filter_backupset72 Or Dateien.Name Like filter_backupset73 Or Dateien.Name Like filter_backupset74 Or Dateien.Name Like filter_backupset75 Or Dateien.Name Like filter_backupset76 Or Dateien.Name Like filter_backupset77 Or Dateien.Name Like filter_backupset78 Or Dateien.Name Like filter_backupset79 Or Dateien.Name Like filter_backupset80 Or Dateien.Name Like filter_backupset81 Or Dateien.Name Like filter_backupset82 Or Dateien.Name Like filter_backupset83 Or Dateien.Name Like filter_backupset84 Or Dateien.Name Like filter_backupset85 Or Dateien.Name Like filter_backupset86 Or Dateien.Name Like filter_backupset87 Or Dateien.Name Like filter_backupset88 Or Dateien.Name Like filter_backupset89 Or Dateien.Name Like filter_backupset90 Or Dateien.Name Like filter_backupset91 Or Dateien.Name Like filter_backupset92 Then
                ' A pattern hit in a listed folder. Only the combined reason differs from the
                ' pattern-only case below.
                If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                  If (File1LastWrite > File2LastWrite) Then
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    If Dateien.Name Like "pagefile.sys" Then
                      frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    Else
                      frmStatus.ListBox4.Items.Add("Datei überschreiben: Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer); Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    End If
                  End If
                Else
                  ' A pattern hit in a folder that is not listed.
                  If (File1LastWrite > File2LastWrite) Then
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    If Dateien.Name Like "pagefile.sys" Then
                      frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    Else
                      frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer): Entspricht dem Datei-Dateierweiterung-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn Änderungsdatum neuer); Entspricht dem Datei-Dateierweiterung-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    End If
                  End If
                End If
              Else
                ' No pattern hit, but the folder is listed, so the file stays. Again the entry
                ' appears only when the source is newer.
                If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                  If (File1LastWrite > File2LastWrite) Then
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    If Dateien.Name Like "pagefile.sys" Then
                      frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    Else
                      frmStatus.ListBox4.Items.Add("Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschreiben (Option übersch. wenn Änderungsdatum neuer); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    End If
                  End If
                Else
                  ' Neither filter hits, so flag 25 acts as in the unfiltered branch: a strictly
                  ' newer source replaces the target.
                  If (File1LastWrite > File2LastWrite) Then
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    If Dateien.Name Like "pagefile.sys" Then
                      frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    Else
                      ' The source must be readable first; then the target is made writable,
                      ' deleted and copied again.
                      System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                      RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                      System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                      System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                      frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienÜberschrieben += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    End If
                  End If
                End If
              End If
            End If
          End If

          ' Filter handling mirrors the flag 25 block: with flag 31 only the directory list is
          ' checked; otherwise patterns come first and the directory list second. The date test
          ' differs, and the pattern branch below makes no page-file test. A page file caught by a
          ' pattern therefore gets the pattern reason.
          If config_backupset26 = "True" Then
            If config_backupset31 = "True" Then
              If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                ' Flag 26 overwrites whenever the dates differ in either direction, so an older
                ' source replaces a newer target. Date comparison is exact to the tick. On a
                ' target file system with coarser times, such as FAT with two-second steps, the
                ' dates may never match, and the file is rewritten on every run.
                If (File1LastWrite <> File2LastWrite) Then
                  Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                  If Dateien.Name Like "pagefile.sys" Then
                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    zählerDateienFilter += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  Else
                    frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn beide Änderungsdatum nicht gleich): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    zählerDateienFilter += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn beide Änderungsdatum nicht gleich); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  End If
                End If
              Else
                ' Folder not listed: any date difference triggers the same sequence as flag 25,
                ' which checks the source, then makes the target writable, deletes it and copies
                ' again.
                If (File1LastWrite <> File2LastWrite) Then
                  Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                  If Dateien.Name Like "pagefile.sys" Then
                    frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    zählerDateienFilter += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  Else
                    System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                    RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                    System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                    System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                    frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    zählerDateienÜberschrieben += 1
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben(Option übersch. wenn beide Änderungsdatum nicht gleich); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  End If
                End If
              End If
            Else
              ' Without flag 31, the name and extension patterns are checked before the directory
              ' list.
              If Dateien.Name Like filter_backupset2 Or Dateien.Name Like filter_backupset4 Or Dateien.Name Like filter_backupset6 Or Dateien.Name Like filter_backupset8 Or Dateien.Name Like filter_backupset10 Or Dateien.Name Like filter_backupset12 Or Dateien.Name Like filter_backupset14 Or Dateien.Name Like filter_backupset16 Or ExtensionDatei Like filter_backupset18 Or ExtensionDatei Like filter_backupset20 Or ExtensionDatei Like filter_backupset22 Or ExtensionDatei Like filter_backupset24 Or ExtensionDatei Like filter_backupset26 Or ExtensionDatei Like filter_backupset28 Or ExtensionDatei Like filter_backupset30 Or ExtensionDatei Like filter_backupset32 Or ExtensionDatei Like filter_backupset34 Or ExtensionDatei Like filter_backupset36 Or ExtensionDatei Like filter_backupset38 Or ExtensionDatei Like filter_backupset40 Or ExtensionDatei Like filter_backupset42 Or ExtensionDatei Like filter_backupset44 Or ExtensionDatei Like filter_backupset46 Or ExtensionDatei Like filter_backupset48 Or ExtensionDatei Like filter_backupset50 Or ExtensionDatei Like filter_backupset52 Or ExtensionDatei Like filter_backupset53 Or ExtensionDatei Like filter_backupset54 Or ExtensionDatei Like filter_backupset55 Or ExtensionDatei Like filter_backupset56 Or ExtensionDatei Like filter_backupset57 Or ExtensionDatei Like filter_backupset58 Or ExtensionDatei Like filter_backupset59 Or ExtensionDatei Like filter_backupset60 Or ExtensionDatei Like filter_backupset61 Or ExtensionDatei Like filter_backupset62 Or ExtensionDatei Like filter_backupset63 Or ExtensionDatei Like filter_backupset64 Or ExtensionDatei Like filter_backupset65 Or ExtensionDatei Like filter_backupset66 Or ExtensionDatei Like filter_backupset67 Or ExtensionDatei Like filter_backupset68 Or ExtensionDatei Like filter_backupset69 Or ExtensionDatei Like filter_backupset70 Or ExtensionDatei Like filter_backupset71 Or ExtensionDatei Like filter_backupset72 Or Dateien.Name Like filter_backupset73 Or Dateien.Name Like filter_backupset74 Or Dateien.Name Like filter_backupset75 Or Dateien.Name Like filter_backupset76 Or Dateien.Name Like filter_backupset77 Or Dateien.Name Like filter_backupset78 Or Dateien.Name Like filter_backupset79 Or Dateien.Name Like filter_backupset80 Or Dateien.Name Like filter_backupset81 Or Dateien.Name Like filter_backupset82 Or Dateien.Name Like filter_backupset83 Or Dateien.Name Like filter_backupset84 Or Dateien.Name Like filter_backupset85 Or Dateien.Name Like filter_backupset86 Or Dateien.Name Like filter_backupset87 Or Dateien.Name Like filter_backupset88 Or Dateien.Name Like filter_backupset89 Or Dateien.Name Like filter_backupset90 Or Dateien.Name Like filter_backupset91 Or Dateien.Name Like filter_backupset92 Then
                If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                  If (File1LastWrite <> File2LastWrite) Then
                    frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option übersch. wenn beide Änderungsdatum nicht gleich): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    zählerDateienFilter += 1
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben (Option übersch. wenn beide Änderungsdatum nicht gleich): Entspricht dem Datei-Dateierweiterung-Filter / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  End If
                Else
                  If (File1LastWrite <> File2LastWrite) Then
                    frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option übersch. wenn beide Änderungsdatum nicht gleich): Entspricht dem Datei-Dateierweiterung-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    zählerDateienFilter += 1
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben (Option übersch. wenn beide Änderungsdatum nicht gleich); Entspricht dem Datei-Dateierweiterung-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  End If
                End If
              Else
                ' No pattern hit, but the folder is listed: the page-file test comes first, then
                ' the directory reason.
                If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                  If (File1LastWrite <> File2LastWrite) Then
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    If Dateien.Name Like "pagefile.sys" Then
                      frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    Else
                      frmStatus.ListBox4.Items.Add("Datei nicht überschrieben(Option übersch. wenn beide Änderungsdatum nicht gleich): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben(Option übersch. wenn beide Änderungsdatum nicht gleich); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    End If
                  End If
                Else
                  ' Neither filter hits: the file is replaced whenever the dates differ.
                  If (File1LastWrite <> File2LastWrite) Then
                    Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                    If Dateien.Name Like "pagefile.sys" Then
                      frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienFilter += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    Else
                      System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                      RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                      System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                      System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                      frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                      zählerDateienÜberschrieben += 1
                      datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben(Option übersch. wenn beide Änderungsdatum nicht gleich); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                    End If
                  End If
                End If
              End If
            End If
          End If

          ' Flag 27 overwrites every existing target, regardless of dates.
          If config_backupset27 = "True" Then
            ' With flag 31, a listed folder's files are reported on every run, because no date
            ' test limits the entry.
            If config_backupset31 = "True" Then
              If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                If Dateien.Name Like "pagefile.sys" Then
                  ' Unlike the other page-file entries, this reason also names the directory
                  ' filter.
                  frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist / Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                Else
                  frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                End If
              Else
                ' Folder not listed: the target is always replaced, except for a page file.
                Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                If Dateien.Name Like "pagefile.sys" Then
                  frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                Else
                  System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                  RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                  System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                  System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                  frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  ' Because flag 27 ignores dates, zählerDateienÜberschrieben grows by the number
                  ' of existing unfiltered targets on every run. For example, 50 existing files
                  ' add 50 each time.
                  zählerDateienÜberschrieben += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                End If
              End If
            Else
              ' With flag 27 no date test applies, so a name or extension hit is logged on every
              ' run.
              If Dateien.Name Like filter_backupset2 Or Dateien.Name Like filter_backupset4 Or Dateien.Name Like filter_backupset6 Or Dateien.Name Like filter_backupset8 Or Dateien.Name Like filter_backupset10 Or Dateien.Name Like filter_backupset12 Or Dateien.Name Like filter_backupset14 Or Dateien.Name Like filter_backupset16 Or ExtensionDatei Like filter_backupset18 Or ExtensionDatei Like filter_backupset20 Or ExtensionDatei Like filter_backupset22 Or ExtensionDatei Like filter_backupset24 Or ExtensionDatei Like filter_backupset26 Or ExtensionDatei Like filter_backupset28 Or ExtensionDatei Like filter_backupset30 Or ExtensionDatei Like filter_backupset32 Or ExtensionDatei Like filter_backupset34 Or ExtensionDatei Like filter_backupset36 Or ExtensionDatei Like filter_backupset38 Or ExtensionDatei Like filter_backupset40 Or ExtensionDatei Like filter_backupset42 Or ExtensionDatei Like filter_backupset44 Or ExtensionDatei Like filter_backupset46 Or ExtensionDatei Like filter_backupset48 Or ExtensionDatei Like filter_backupset50 Or ExtensionDatei Like filter_backupset52 Or ExtensionDatei Like filter_backupset53 Or ExtensionDatei Like filter_backupset54 Or ExtensionDatei Like filter_backupset55 Or ExtensionDatei Like filter_backupset56 Or ExtensionDatei Like filter_backupset57 Or ExtensionDatei Like filter_backupset58 Or ExtensionDatei Like filter_backupset59 Or ExtensionDatei Like filter_backupset60 Or ExtensionDatei Like filter_backupset61 Or ExtensionDatei Like filter_backupset62 Or ExtensionDatei Like filter_backupset63 Or ExtensionDatei Like filter_backupset64 Or ExtensionDatei Like filter_backupset65 Or ExtensionDatei Like filter_backupset66 Or ExtensionDatei Like filter_backupset67 Or ExtensionDatei Like filter_backupset68 Or ExtensionDatei Like filter_backupset69 Or ExtensionDatei Like filter_backupset70 Or ExtensionDatei Like filter_backupset71 Or ExtensionDatei Like filter_backupset72 Or Dateien.Name Like filter_backupset73 Or Dateien.Name Like filter_backupset74 Or Dateien.Name Like filter_backupset75 Or Dateien.Name Like filter_backupset76 Or Dateien.Name Like filter_backupset77 Or Dateien.Name Like filter_backupset78 Or Dateien.Name Like filter_backupset79 Or Dateien.Name Like filter_backupset80 Or Dateien.Name Like filter_backupset81 Or Dateien.Name Like filter_backupset82 Or Dateien.Name Like filter_backupset83 Or Dateien.Name Like filter_backupset84 Or Dateien.Name Like filter_backupset85 Or Dateien.Name Like filter_backupset86 Or Dateien.Name Like filter_backupset87 Or Dateien.Name Like filter_backupset88 Or Dateien.Name Like filter_backupset89 Or Dateien.Name Like filter_backupset90 Or Dateien.Name Like filter_backupset91 Or Dateien.Name Like filter_backupset92 Then
                ' A pattern hit in a listed folder.
                If filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                  frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Verzeichnis entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.): Verzeichnis entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                Else
                  frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Entspricht dem Datei-Dateierweiterung-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Entspricht dem Datei-Dateierweiterung-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                End If
              ElseIf filter_backupset94 = Quelle Or filter_backupset95 = Quelle Or filter_backupset96 = Quelle Or filter_backupset97 = Quelle Or filter_backupset98 = Quelle Or filter_backupset99 = Quelle Or filter_backupset100 = Quelle Or filter_backupset101 = Quelle Or filter_backupset102 = Quelle Or filter_backupset103 = Quelle Or filter_backupset104 = Quelle Or filter_backupset105 = Quelle Or filter_backupset106 = Quelle Or filter_backupset107 = Quelle Or filter_backupset108 = Quelle Or filter_backupset109 = Quelle Or filter_backupset110 = Quelle Or filter_backupset111 = Quelle Or filter_backupset112 = Quelle Or filter_backupset113 = Quelle Then
                ' No pattern hit, but the folder is listed: the file is skipped, with the
                ' page-file check first.
                Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                If Dateien.Name Like "pagefile.sys" Then
                  frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                Else
                  frmStatus.ListBox4.Items.Add("Datei nicht überschrieben (Option immer übersch.): Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei nicht überschrieben (Option immer übersch.); Verzeichnis dieser Datei entspricht dem Verzeichnis-Filter; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                End If
              Else
                ' Neither filter hits: every existing target is replaced, except page files.
                Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
                If Dateien.Name Like "pagefile.sys" Then
                  frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienFilter += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                Else
                  System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                  RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                  System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                  System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                  frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                  zählerDateienÜberschrieben += 1
                  datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                End If
              End If
            End If
          End If
        End If
      Next

      ' Subfolders are handled after all files of this folder, depth first. Example: Quelle
      ' "D:\Data", Ziel "E:\Backup\Data" and subfolder "Photos" give the target
      ' "E:\Backup\Data\Photos". Each call sets its own handler at the start of its file loop, so
      ' a failure inside a subfolder's file loop ends only that call.
      For Each Verzeichnis In Quellverzeichnis.GetDirectories()
        ' Each subfolder call reads the configuration and filters again and builds its own Ziel
        ' from the parent's Ziel, passing Ueberschreiben on unchanged. The directory list is
        ' compared with Verzeichnis.FullName, so a listed subfolder needs its full path as
        ' FullName gives it. An entry with a trailing separator does not match.
        Ordnerkopie(Verzeichnis.FullName.ToString(), Ziel & "\" & Verzeichnis.Name.ToString(), Ueberschreiben)
      Next
    Else
      ' Filtering is off: no name, extension or directory filter applies, and only pagefile.sys is
      ' still excluded.
      If Not System.IO.Directory.Exists(Ziel) Then
        ' Unfiltered branch: the target folder is created with any missing parents and counted
        ' once. An existing target is reused without an entry.
        System.IO.Directory.CreateDirectory(Ziel)
        frmStatus.ListBox3.Items.Add(Quelle & " " & SyncPfeil & " " & Ziel)
        zählerVerzeichnis += 1
        Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
        datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Verzeichnis kopieren; Verzeichnis kopiert; " & Quelle & " " & SyncPfeil & " " & Ziel)
      End If


      ' The handler is set after folder creation here too, so a failing CreateDirectory surfaces
      ' in the caller.
      On Error GoTo ErrorHandlerOrdnerkopie

      ' No extension is computed here, because no filter reads it in this branch.
      For Each Dateien In Quellverzeichnis.GetFiles
        ' Same entry rule as in the filtered branch: the target is missing, or Ueberschreiben is
        ' True and the copy overwrites.
        If Not System.IO.File.Exists(Ziel & "\" & Dateien.Name.ToString()) Or Ueberschreiben = True Then
          ' Declared once for both outcomes below, unlike the filtered branch, where each case
          ' declares its own.
          Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
          If Dateien.Name Like "pagefile.sys" Then
            frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
            frmStatus.ProgressBar1.Value += 1
            zählerDateienFilter += 1
            datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
          Else
            ' With Ueberschreiben True, this replaces an existing target in one step, without the
            ' delete-first sequence used by the date rules.
            System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
            frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
            frmStatus.ProgressBar1.Value += 1
            ' Counted as copied even when Ueberschreiben True replaced an existing target.
            ' zählerDateienÜberschrieben counts only replacements made by flags 25, 26 and 27.
            zählerDateien += 1
            frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
            datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei kopieren; Datei kopiert; " & Dateien.FullName & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name)
          End If
        Else
          ' Progress advances once for every existing target, even when no flag is "True".
          frmStatus.ProgressBar1.Value += 1
          ' Example: source 12:00:02 and target 12:00:00 trigger flags 25 and 26; equal times
          ' trigger only flag 27.
          Dim File1LastWrite As Date = System.IO.File.GetLastWriteTime(Dateien.FullName.ToString())
          Dim File2LastWrite As Date = System.IO.File.GetLastWriteTime(Ziel & "\" & Dateien.Name.ToString())
          ' Read again for each existing target. The filters are not read again, because this
          ' branch ignores them.
          Call ConfigBackupRead()

          ' Unfiltered flag 25: the target is replaced only when the source is strictly newer.
          ' Equal or older files produce no entry.
          If config_backupset25 = "True" Then
            If (File1LastWrite > File2LastWrite) Then
              Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
              If Dateien.Name Like "pagefile.sys" Then
                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                zählerDateienFilter += 1
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              Else
                ' Same delete-then-copy order as above, because File.Copy runs with overwrite
                ' False in this branch.
                System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                zählerDateienÜberschrieben += 1
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              End If
            End If
          End If

          ' Unfiltered form of flag 26: overwrites when the dates differ in either direction.
          If config_backupset26 = "True" Then
            If (File1LastWrite <> File2LastWrite) Then
              Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
              If Dateien.Name Like "pagefile.sys" Then
                frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht kopiert weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                zählerDateienFilter += 1
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              Else
                System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
                RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
                System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
                System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
                frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
                zählerDateienÜberschrieben += 1
                datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben(Option übersch. wenn Änderungsdatum neuer od. älter); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              End If
            End If
          End If

          ' Unfiltered form of flag 27: every existing target is made writable, deleted and
          ' recopied.
          If config_backupset27 = "True" Then
            Dim Parameter1filename As String = System.IO.Path.GetFileNameWithoutExtension(Parameter1)
            If Dateien.Name Like "pagefile.sys" Then
              frmStatus.ListBox4.Items.Add("Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist: " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              zählerDateienFilter += 1
              datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei - pagefile.sys; Datei - pagefile.sys wird nicht überschrieben weil es eine Auslagerungsdatei vom System ist; " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
            Else
              System.IO.File.OpenRead(Dateien.FullName.ToString()).Close()
              RemoveWriteProtection(Ziel & "\" & Dateien.Name.ToString())
              System.IO.File.Delete(Ziel & "\" & Dateien.Name.ToString())
              System.IO.File.Copy(Dateien.FullName.ToString(), Ziel & "\" & Dateien.Name.ToString(), Ueberschreiben)
              frmStatus.ListBox4.Items.Add(Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
              ' Each flag that fires adds one to zählerDateienÜberschrieben for the same file. For
              ' example, with flags 25 and 27 set and a newer source, one file adds two.
              zählerDateienÜberschrieben += 1
              datei_schreiben(Application.StartupPath & "\log_" & Parameter1filename & ".txt", "Datei überschreiben; Datei überschrieben (Option immer übersch.); " & Dateien.FullName.ToString() & " " & SyncPfeil & " " & Ziel & "\" & Dateien.Name.ToString())
            End If
          End If
        End If
      Next

      For Each Verzeichnis In Quellverzeichnis.GetDirectories()
        Ordnerkopie(Verzeichnis.FullName.ToString(), Ziel & "\" & Verzeichnis.Name.ToString(), Ueberschreiben)
      Next
    End If


' Reached by falling through after the last subfolder, or by a jump from any error after On Error.
' After an error, it is added to ListBox4 and the log file before the Sub ends.
ErrorHandlerOrdnerkopie:
    ' After a jump, Err.Description holds the message of the failed call, such as a denied
    ' File.Copy. The entry names the folder pair, not the file.
    If Err.Number <> 0 Then
      frmStatus.ListBox4.Items.Add("Fehler: " & Err.Description & ": " & Quelle & " " & SyncPfeil & " " & Ziel)
      ' Logged with the action "Verzeichnis kopieren" even when a file operation failed, because
      ' the handler knows only Quelle and Ziel.
      datei_schreiben(Application.StartupPath & "\log_" & System.IO.Path.GetFileNameWithoutExtension(Parameter1) & ".txt", "Verzeichnis kopieren; Fehler; " & Err.Description & "; " & Quelle & " " & SyncPfeil & " " & Ziel)
    End If

  End Sub

End Module
