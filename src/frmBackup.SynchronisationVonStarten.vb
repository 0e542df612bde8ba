' Runs a manual synchronisation of every entry in the current backup set once the menu item is
' clicked and confirmed. The handler zeroes the run counters and mode flags and starts a fresh log
' named after the set. It then reads the set file line by line. For each enabled entry whose
' source exists, it may unpack an archive in the target, runs one of three copy modes through the
' listing, copy and cleanup routines, and may pack the target again afterwards. After the loop it
' appends a summary report to the same log, writes a history line, lays out the status window by
' whether cleanup ran, and sends one mail per filled recipient slot. Option Compare Text makes
' every string "=" in this file ignore letter case, so flags such as "True" and arrows such as
' "---->" match in any case.
Option Compare Text

Imports System.IO
Imports System.Text
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports System.Management
Imports System.Net.Sockets
Imports Ionic.Zip

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    Private Sub SynchronisationVonStartenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynchronisationVonStartenToolStripMenuItem.Click
        ' The MsgBoxStyle values are added as flags, giving a Yes/No box with a question icon; all
        ' work happens in the Yes branch, and No leaves the counters, log and list untouched.
        Select Case MsgBox("Wollen Sie die Synchronisation jetzt von aktuellen Backupset starten?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Synchronisation starten")
            Case MsgBoxResult.Yes
                ' The main form stays minimised for the whole run and is set back to Normal only
                ' as the last step of the Yes branch, after logging and mailing.
                Me.WindowState = FormWindowState.Minimized
                ' AppSetRead is called again near the end, just before ConfigBackupRead and the
                ' mail step.
                Call AppSetRead()
                ' Button3 stays disabled during the run and is enabled again at the end only if
                ' the log file for this set exists.
                Button3.Enabled = False
                ' None of these nine counters is changed anywhere else in this handler; they are
                ' zeroed here and read only after the loop, so the status labels, report, history
                ' line and mails show values from this run and not from an earlier one.
                zählerVerzeichnis = 0
                zählerVerzeichnisFilter = 0
                zählerDateien = 0
                zählerDateienFilter = 0
                zählerDateienÜberschrieben = 0
                zählerVerzeichnisBereinigung = 0
                zählerVerzeichnisBereinigungFilter = 0
                zählerDateienBereinigung = 0
                zählerDateienBereinigungFilter = 0
                ' Both flags are strings compared with "true"/"false" at the end; they start as
                ' "false" and are only ever set to "true" inside the loop, so once any entry uses
                ' cleanup or two-way mode the flag stays set for the rest of the run.
                bereinigung_aktiv = "false"
                sync_zwei_richtung = "false"
                ' All eight status list boxes and both progress bars are reset before frmStatus is
                ' shown, so output from a previous run does not mix with this one.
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
                Dim sSync As String
                Dim sSyncQuell As String
                Dim strLineSync As String
                Dim strLineSyncAufteilen() As String
                Dim backupverzeichnis_ziel_ohneLW As String
                Dim srSync As StreamReader = Nothing
                ' The start time is kept as formatted strings: they go into the log header and
                ' history line and are parsed back after the loop to get the duration, so the run
                ' is timed to whole seconds only.
                Dim Zeit As String = Format(Date.Now, "HH:mm:ss")
                Dim Datum As String = Format(Date.Now, "dd.MM.yyyy")
                ' The log name is the set name without its extension; for example a set shown as
                ' Daten.txt logs to log_Daten.txt in the program folder.
                Dim logtextdatei As String = IO.Path.GetFileNameWithoutExtension(Label6.Text)

                'Datei erstellen und benennen
                Dim objFile As StreamWriter = System.IO.File.CreateText(Application.StartupPath & "\log_" & logtextdatei & ".txt")
                ' File.CreateText overwrites any existing file of that name, so each manual run
                ' starts a new log; the writer is closed at once because only the emptied file is
                ' needed here.
                objFile.Close()


                'Datei anhängen zum schreiben
                sSync = Application.StartupPath & "\log_" & logtextdatei & ".txt"
                ' A FileStream opened with just a path and a mode lets other handles read the file
                ' but not write it, so this stream must be closed before the loop, where
                ' datei_schreiben writes to the same path.
                Dim fs As New FileStream(sSync, FileMode.Append)
                ' Encoding.Default is the system ANSI code page; the set file is read and the
                ' closing report is written with the same encoding.
                Dim swSync As New StreamWriter(fs, System.Text.Encoding.Default)
                'Kopfdaten schreiben
                swSync.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
                ' The header names the set the log belongs to; the date and time below are the
                ' same start values later used for the duration.
                swSync.WriteLine("Logdatei von Backupset: " & Label6.Text)
                swSync.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
                swSync.WriteLine("Datum: " & Datum)
                swSync.WriteLine("Uhrzeit: " & Zeit)
                swSync.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")

                swSync.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                swSync.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

                ' Closed here because from this point on every log line for the entries is written
                ' through datei_schreiben, which takes only the path.
                swSync.Close()



                'Inhalt aus LogDatei in das ListView1 einfügen
                Try
                    ' Label8.Text is the path of the backup set file, and each line is split on
                    ' ';' into direction, source, target and enabled flag. A blank line or one
                    ' with fewer than four fields is skipped. With no Catch, any exception leaves
                    ' the handler after the Finally closes the reader. The report, history entry,
                    ' mails and window restore are then skipped.
                    srSync = New StreamReader(Label8.Text, System.Text.Encoding.Default)
                    ' The reader has just been opened, so this seek only restates the start
                    ' position.
                    srSync.BaseStream.Seek(0, SeekOrigin.Begin)
                    ' The list view is rebuilt from the set file on every run; each line that
                    ' passes the field-count check becomes one item whose icon and check mark
                    ' record how that entry ended.
                    ListView1.Items.Clear()
                    ' Peek returns -1 at end of stream, so the loop runs through the last line of
                    ' the set file.
                    Do While srSync.Peek() > -1
                        strLineSync = srSync.ReadLine()
                        ' Example: "---->;C:\Daten;E:\Sicherung;True" splits into the arrow,
                        ' C:\Daten, E:\Sicherung and True; any fields after the fourth are
                        ' ignored.
                        strLineSyncAufteilen = Split(strLineSync, ";")
                        ' UBound is the last index, so four fields give 3; a line such as
                        ' "---->;C:\Daten;E:\Sicherung" gives 2 and gets no list item and no log
                        ' line.
                        If UBound(strLineSyncAufteilen) < 3 Then Continue Do

                        ' The item text puts source, arrow and target in that order, e.g.
                        ' "C:\Daten ----> E:\Sicherung", even though the arrow is field 0.
                        Dim itmX As New ListViewItem(strLineSyncAufteilen(1) & " " & strLineSyncAufteilen(0) & " " & strLineSyncAufteilen(2))
                        ' Set before any check, so after the loop this holds the target of the
                        ' last line with four fields, whether or not that entry ran.
                        Backupverzeichnis_Ziel = strLineSyncAufteilen(2)
                        ' Only the source is checked here; nothing in this handler checks the
                        ' target before the copy routines get it.
                        If Directory.Exists(strLineSyncAufteilen(1)) Then
                            ' The match ignores case, so "true" or "TRUE" also enables the entry;
                            ' any other text, including an empty field, disables it.
                            If strLineSyncAufteilen(3) = "True" Then
                                ' SyncPfeil keeps the raw arrow of the current entry; it picks the
                                ' copy mode below and is written into the abort and success log
                                ' lines.
                                SyncPfeil = strLineSyncAufteilen(0)
                                Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "###############################################################################################################################################################################################################")
                                Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & strLineSyncAufteilen(1) & ") Ziel-Laufwerk: (" & strLineSyncAufteilen(2) & ")")
                                Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "###############################################################################################################################################################################################################")
                                ' The archive settings are read for this set before
                                ' archiv_backupset2 and archiv_backupset3 are used below; they are
                                ' read a second time before archiv_backupset1 is tested after the
                                ' sync.
                                Call ArchivDateiRead(Label6.Text)
                                ' GetFileNameWithoutExtension takes the last segment of the target
                                ' path and drops any extension, e.g. D:\Sicherung\Daten.alt gives
                                ' "Daten".
                                backupverzeichnis_ziel_ohneLW = Path.GetFileNameWithoutExtension(strLineSyncAufteilen(2))
                                ' ZipExtract is called without arguments, and these ZipPack fields
                                ' are all set just before it, from the current entry and the
                                ' password setting.
                                ZipPackDirectoryPath = strLineSyncAufteilen(2)
                                ZipPackPasswort = archiv_backupset2
                                ' Continuing the example, the archive is looked for at
                                ' D:\Sicherung\Daten.alt\Daten.zip, inside the target directory
                                ' itself.
                                ZipPackDestinationFile = strLineSyncAufteilen(2) & "\" & backupverzeichnis_ziel_ohneLW & ".zip"
                                ' This holds the same text as logtextdatei, so the archive lines
                                ' go to the same log file as the rest of the entry.
                                NoFilextendZipLogFile = Path.GetFileNameWithoutExtension(Label6.Text)
                                ' Extraction happens only when an archive of exactly this name
                                ' already lies in the target; the packing step after the sync
                                ' builds the same path, so it names the file a later run looks for
                                ' here.
                                If File.Exists(ZipPackDestinationFile) Then
                                    ' The zip library is looked for as a file in the program
                                    ' folder; without it the archive is neither extracted nor
                                    ' checked, PasswortZipFalsch keeps its current value, and the
                                    ' sync still goes ahead.
                                    If File.Exists(Application.StartupPath & "\Ionic.Zip.dll") Then
                                        Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Die Archivdatei (" & ZipPackDestinationFile & ") wird in das Ziellaufwerk extrahiert: (" & strLineSyncAufteilen(2) & ")")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                        ' frmProgress is shown as a topmost 1000 by 25 strip in
                                        ' the top-left corner while the archive work runs and is
                                        ' closed right after; its caption repeats the label text,
                                        ' to which this message is appended.
                                        frmProgress.Show()
                                        frmProgress.Label1.Text = frmProgress.Label1.Text & " Die Archivdatei (" & ZipPackDestinationFile & ") wird jetzt in das Ziellaufwerk extrahiert: (" & strLineSyncAufteilen(2) & ")"
                                        frmProgress.Text = frmProgress.Label1.Text
                                        frmProgress.Height = 25
                                        frmProgress.Width = 1000
                                        frmProgress.Left = 0
                                        frmProgress.Top = 0
                                        frmProgress.TopMost = True
                                        ' Runs before any copy routine for this entry;
                                        ' PasswortZipFalsch is read right after it to tell a
                                        ' successful extraction from a wrong password.
                                        ZipExtract()
                                        NoFilextendZipLogFile = Path.GetFileNameWithoutExtension(Label6.Text)
                                        Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                                        ' An empty PasswortZipFalsch is logged as a successful
                                        ' extraction; any other value is logged as a wrong
                                        ' password.
                                        If PasswortZipFalsch = "" Then
                                            Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde erfolgreich extrahiert.")
                                            Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                        Else
                                            Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde nicht extrahiert weil das Passwort nicht korrekt war.")
                                            Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                        End If
                                        frmProgress.Close()
                                    Else
                                        ' This warning goes to the log only; the run is not
                                        ' stopped, and the same warning can appear again at the
                                        ' packing step for this entry.
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://software.example/downloads/Ionic.Zip.zip")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                    End If
                                End If
                                ' The copy modes are skipped only when PasswortZipFalsch is
                                ' exactly "1" and archiv_backupset3 is "True" (any case); a wrong
                                ' password with the other setting, or any other non-empty marker,
                                ' still lets the copy run. The list item is still marked as run
                                ' below.
                                If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                                    Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                    Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Synchronisation wurde anhand der Archiveinstellung abgebrochen, weil das Archiv-Passwort nicht korrekt ist.: Quell-Laufwerk: (" & strLineSyncAufteilen(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & strLineSyncAufteilen(2) & ")")
                                    Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                Else
                                    ' Three separate If blocks, not ElseIf: the arrow is tested
                                    ' against "----> x", "---->" and "<---->" in turn and at most
                                    ' one can match. An arrow that matches none runs no copy
                                    ' routine, yet the success lines after these blocks are still
                                    ' logged.
                                    If SyncPfeil = "----> x" Then
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Synchronisation beginnt:  (" & strLineSyncAufteilen(1) & " ----> x " & strLineSyncAufteilen(2) & ")")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                        ' One-way mode with cleanup: bereinigung_aktiv set here
                                        ' switches the status window to the cleanup layout at the
                                        ' end of the run.
                                        bereinigung_aktiv = "true"
                                        'Sync File Check Algoritumus zweit
                                        Call getAllFolders(strLineSyncAufteilen(1))
                                        Call GetFileList(strLineSyncAufteilen(1), True)
                                        Call Ordnerkopie(strLineSyncAufteilen(1), strLineSyncAufteilen(2), False)
                                        ' The target is listed for cleanup only after Ordnerkopie
                                        ' has run, so this listing sees the target as the copy
                                        ' left it.
                                        Call getAllFoldersBereinigung(strLineSyncAufteilen(2))
                                        Call GetFileListBereinigung(strLineSyncAufteilen(2), True)
                                        Parameter1 = Label6.Text ' Module1 liest Filter_ und schreibt log_ unter Parameter1
                                        ' Called with the target first and the source second, the
                                        ' reverse of the Ordnerkopie call above.
                                        Call OrdnerkopieBereinigung(strLineSyncAufteilen(2), strLineSyncAufteilen(1), False)

                                    End If
                                    ' Plain one-way mode: the source is copied to the target, and
                                    ' no cleanup routine is called for this entry.
                                    If SyncPfeil = "---->" Then
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Synchronisation beginnt:  (" & strLineSyncAufteilen(1) & " ----> " & strLineSyncAufteilen(2) & ")")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                        Call getAllFolders(strLineSyncAufteilen(1))
                                        Call GetFileList(strLineSyncAufteilen(1), True)
                                        Call Ordnerkopie(strLineSyncAufteilen(1), strLineSyncAufteilen(2), False)
                                    End If
                                    If SyncPfeil = "<---->" Then
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Synchronisation beginnt:  (" & strLineSyncAufteilen(1) & " <----> " & strLineSyncAufteilen(2) & ")")
                                        Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                        ' Two-way mode: sync_zwei_richtung is set, then the source
                                        ' is copied to the target and the target back to the
                                        ' source.
                                        sync_zwei_richtung = "true"
                                        'Sync File Check Algoritumus Doppelt Synchronisation
                                        Call getAllFolders(strLineSyncAufteilen(1))
                                        Call GetFileList(strLineSyncAufteilen(1), True)
                                        Call Ordnerkopie(strLineSyncAufteilen(1), strLineSyncAufteilen(2), False)
                                        ' The target is listed only after the first copy has run,
                                        ' so this second pass works from the target including
                                        ' anything just copied into it.
                                        Call getAllFolders(strLineSyncAufteilen(2))
                                        Call GetFileList(strLineSyncAufteilen(2), True)
                                        Call Ordnerkopie(strLineSyncAufteilen(2), strLineSyncAufteilen(1), False)

                                    End If
                                    ' These lines follow whichever mode ran, and also follow an
                                    ' arrow that matched none of the three.
                                    Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                    Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Synchronisation erfolgreich beendet: Quell-Laufwerk: (" & strLineSyncAufteilen(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & strLineSyncAufteilen(2) & ")")
                                    Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                End If
                                ' Image 4 and a check mark go to every enabled entry whose source
                                ' exists, including one whose copy was skipped for the archive
                                ' password.
                                itmX.ImageIndex = 4
                                itmX.Checked = True
                                'Archivierung der Dateien nach der SYNC
                                If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                                    Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                    Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                                    Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde nicht in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt. Da anhand Archiveinstellung der Synchronisationsauftrag abgebrochen wurde weil das Archiv-Passwort nicht korrekt war!")
                                ElseIf File.Exists(Application.StartupPath & "\Archiv_" & Label6.Text) = True Then
                                    ' The settings are read a second time here, just before
                                    ' archiv_backupset1 is tested.
                                    Call ArchivDateiRead(Label6.Text)
                                    backupverzeichnis_ziel_ohneLW = Path.GetFileNameWithoutExtension(strLineSyncAufteilen(2))
                                    ' archiv_backupset1 is compared with the Boolean True, not
                                    ' with a string as archiv_backupset3 is.
                                    If archiv_backupset1 = True Then
                                        If File.Exists(Application.StartupPath & "\Ionic.Zip.dll") Then
                                            ZipPackDirectoryPath = strLineSyncAufteilen(2)
                                            ZipPackPasswort = archiv_backupset2
                                            ' ZipPackArchivPathName is cleared only on the packing
                                            ' path; the extraction path above leaves it unchanged.
                                            ZipPackArchivPathName = ""
                                            ' Built exactly as for extraction, so this is the file
                                            ' a later run checks before syncing; the zip file lies
                                            ' inside the very directory being packed.
                                            ZipPackDestinationFile = strLineSyncAufteilen(2) & "\" & backupverzeichnis_ziel_ohneLW & ".zip"
                                            frmProgress.Show()
                                            frmProgress.Label1.Text = frmProgress.Label1.Text & " Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wird jetzt in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt."
                                            frmProgress.Text = frmProgress.Label1.Text
                                            frmProgress.Height = 25
                                            frmProgress.Width = 1000
                                            frmProgress.Left = 0
                                            frmProgress.Top = 0
                                            frmProgress.TopMost = True
                                            ' Like ZipExtract, ZipPack takes no arguments and is
                                            ' called only after all four ZipPack fields are set.
                                            ZipPack()
                                            Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                            Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                                            Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt.")
                                            frmProgress.Close()
                                        Else
                                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://software.example/downloads/Ionic.Zip.zip")
                                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                        End If

                                    End If
                                End If
                                ' These closing lines are written for every enabled entry whose
                                ' source exists, whichever path ran above; NoFilextendZipLogFile
                                ' equals logtextdatei here, since both come from Label6.Text.
                                Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "###############################################################################################################################################################################################################")
                                Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Synchronisationsauftrag erfolgreich beendet: Quell-Laufwerk: (" & strLineSyncAufteilen(1) & ") Ziel-Laufwerk: (" & strLineSyncAufteilen(2) & ")")
                                Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "###############################################################################################################################################################################################################")
                                Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                                Call datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                                ' Reset so that a wrong-password result from this entry cannot
                                ' skip the copy or the packing for the next entry.
                                PasswortZipFalsch = ""
                            Else
                                ' A disabled entry gets no log lines and no archive or copy work;
                                ' it shows image 1 and is unchecked.
                                itmX.ImageIndex = 1
                                itmX.Checked = False
                            End If
                        Else
                            ' A missing source is checked before the enabled flag, so even a
                            ' disabled entry with a missing source gets image 3 and an abort note
                            ' in the log; no archive step runs for it.
                            itmX.ImageIndex = 3
                            itmX.Checked = False
                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "###############################################################################################################################################################################################################")
                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & strLineSyncAufteilen(1) & ") Ziel-Laufwerk: (" & strLineSyncAufteilen(2) & ")")
                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "###############################################################################################################################################################################################################")
                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "###############################################################################################################################################################################################################")
                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "Achtung! Synchronisationsauftrag wurde beendet weil Quellverzeichnis nicht existiert: Quell-Laufwerk: (" & strLineSyncAufteilen(1) & ") Ziel-Laufwerk: (" & strLineSyncAufteilen(2) & ")")
                            Call datei_schreiben(Application.StartupPath & "\log_" & logtextdatei & ".txt", "###############################################################################################################################################################################################################")
                        End If
                        ' Every line that passed the field check is added as an item here,
                        ' whatever its outcome.
                        ListView1.Items.Add(itmX)
                    Loop
                    srSync.Close()
                Finally
                    If srSync IsNot Nothing Then srSync.Close()
                End Try

                ' ProgressBar2 is set to full after the loop, whatever value the copy routines
                ' left in it.
                frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Maximum
                ' The four counter totals are shown in the status labels; the numbers become text
                ' through implicit conversion.
                frmStatus.LabelAnzVerzKopiert.Text = zählerVerzeichnis
                frmStatus.LabelAnzFileKopiert.Text = zählerDateien
                frmStatus.LabelAnzVerzBereinigung.Text = zählerVerzeichnisBereinigung
                frmStatus.LabelAnzFileBereinigung.Text = zählerDateienBereinigung


                ' The end time uses the same two formats as the start time, so both can be parsed
                ' with one pattern.
                Dim Zeit2 As String = Format(Date.Now, "HH:mm:ss")
                Dim Datum2 As String = Format(Date.Now, "dd.MM.yyyy")
                ' Date and time are joined and parsed back with one pattern; Format and ParseExact
                ' both use the current culture, so the time separator agrees. Including the date
                ' keeps the span correct when a run passes midnight.
                Dim Sekunden As Long = DateDiff("s", Date.ParseExact(Datum & " " & Zeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(Datum2 & " " & Zeit2, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
                Dim DatumSync As String = Sekunden & " " & "Sekunden"
                ' Up to 600 seconds the duration is reported in seconds, e.g. "600 Sekunden"; from
                ' 601 on it is computed again with DateDiff in minutes and reported as whole
                ' minutes.
                If Sekunden > 600 Then
                    Sekunden = DateDiff("n", Date.ParseExact(Datum & " " & Zeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(Datum2 & " " & Zeit2, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
                    DatumSync = Sekunden & " " & "Minuten"
                End If
                ' Computed again from Label6.Text, which gives the same name as at the start.
                logtextdatei = Path.GetFileNameWithoutExtension(Label6.Text)
                sSyncQuell = Application.StartupPath & "\log_" & logtextdatei & ".txt"

                'Logeintrag schreiben
                Dim fs2 As New FileStream(sSyncQuell, FileMode.Append)
                Dim swSyncQuell As New StreamWriter(fs2, System.Text.Encoding.Default)
                ' The trailing 0 selects the WriteLine(format, arg) overload, so each text is
                ' treated as a composite format; it holds no placeholder, so the 0 is not printed,
                ' but a brace in the text would be read as a format item.
                swSyncQuell.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
                swSyncQuell.WriteLine("Synchronisationsbericht:", 0)
                swSyncQuell.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
                ' Report lines separate each label from its value with "; ".
                swSyncQuell.WriteLine("Datum; " & Datum2, 0)
                swSyncQuell.WriteLine("Uhrzeit; " & Zeit2, 0)
                swSyncQuell.WriteLine("Synchronisationszeit; " & DatumSync, 0)
                swSyncQuell.WriteLine("Anzahl Verzeichnisse kopiert; " & zählerVerzeichnis, 0)
                swSyncQuell.WriteLine("Anzahl Dateien kopiert; " & zählerDateien, 0)
                swSyncQuell.WriteLine("Anzahl Verzeichnisse bereinigt; " & zählerVerzeichnisBereinigung, 0)
                swSyncQuell.WriteLine("Anzahl Dateien bereinigt; " & zählerDateienBereinigung, 0)
                ' The overwrite count appears only in this report and in the status window title,
                ' not in the history line or the mails.
                swSyncQuell.WriteLine("Anzahl Dateien überschrieben; " & zählerDateienÜberschrieben, 0)
                swSyncQuell.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
                swSyncQuell.WriteLine("Dateien die durch den Filter von der Synchronisation ausgeschlossen wurden:", 0)
                swSyncQuell.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
                ' These four counts report what the directory and extension filters kept out of
                ' copying and out of cleanup.
                swSyncQuell.WriteLine("Dateien entsprechen dem Verzeichnis-Filter oder/und dem Datei-Dateierweiterung-Filter und wurden nicht kopiert; " & zählerDateienFilter, 0)
                swSyncQuell.WriteLine("Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht kopiert; " & zählerVerzeichnisFilter, 0)
                swSyncQuell.WriteLine("Dateien entsprechen dem Verzeichnis-Filter oder/und dem Datei-Dateierweiterung-Filter und wurden nicht gelöscht (bereinigt); " & zählerDateienBereinigungFilter, 0)
                swSyncQuell.WriteLine("Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht gelöscht (bereinigt); " & zählerVerzeichnisBereinigungFilter, 0)
                swSyncQuell.WriteLine("Synchronisationsbericht ende", 0)
                swSyncQuell.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
                swSyncQuell.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
                swSyncQuell.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\", 0)
                swSyncQuell.Close()
                ' The status window title sums up the run with the same counters as the report.
                frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."
                ' sync_verlauf_Write runs first, then one semicolon-separated line for this run is
                ' written to sync_verlauf.txt in the program folder.
                Call sync_verlauf_Write()
                ' The history line marks the run as manual and pairs each copied count with its
                ' cleanup count, e.g. "(12 / 3)", and each filtered copy count with its filtered
                ' cleanup count.
                Call datei_schreiben(Application.StartupPath & "\" & "sync_verlauf.txt", "Backupsetname (" & Label6.Text & "); Synchronisationstyp (Manuelle Synchronisation); Synchronisation gestartet datum / Uhrzeit (" & Zeit & " / " & Datum & "); Synchronisationsdauer (" & DatumSync & "); Verzeichnis kopiert / Gelöscht-Bereinigt (" & zählerVerzeichnis & " / " & zählerVerzeichnisBereinigung & "); Datei Kopiert / Gelöscht-Bereinigt (" & zählerDateien & " / " & zählerDateienBereinigung & "); Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerVerzeichnisFilter & " / " & zählerVerzeichnisBereinigungFilter & "); Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerDateienFilter & " / " & zählerDateienBereinigungFilter & ")")

                Dim logtextdateiButtonLogDatei As String = IO.Path.GetFileNameWithoutExtension(Label6.Text)
                ' The log button and both log menu items are enabled only when this set's log file
                ' exists; it was created at the start, so after a normal run they are enabled.
                If System.IO.File.Exists(Application.StartupPath & "\" & "log_" & logtextdateiButtonLogDatei & ".txt") = True Then
                    Button3.Enabled = True
                    LogDToolStripMenuItem.Enabled = True
                    LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
                Else
                    Button3.Enabled = False
                    LogDToolStripMenuItem.Enabled = False
                    LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
                End If

                'Für welchen Synchronisation wird das Statusfenster angezeigt
                If bereinigung_aktiv = "true" And sync_zwei_richtung = "true" Then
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
                ' Same layout as the case above; sync_zwei_richtung does not change anything here.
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
                ' Without cleanup, the four list boxes widen to 599, ProgressBar1 grows to 44, and
                ' the cleanup labels and Label10 are hidden.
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
                ' Same as the two-way case without cleanup; since both flags start as "false" and
                ' are set only to "true", one of these four cases always applies.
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

                Call AppSetRead()
                ' The config_backupset values tested below are read after ConfigBackupRead has
                ' run.
                Call ConfigBackupRead()

                ' Mail goes out only when config_backupset1 is "True" (any case); the twenty slots
                ' config_backupset5 to config_backupset24 are each checked, and every filled slot
                ' gets its own Email_Sync_manuell call with otherwise identical arguments.
                If config_backupset1 = "True" Then
                    'Start Email senden
                    If config_backupset5 = "" Then

                    Else
                        ' The body joins the duration and the four copy and cleanup counts,
                        ' separated by "¦", and appends config_backupset3 after the "---->"
                        ' marker; only the third argument differs between the calls.
                        Call Email_Sync_manuell(line_17, line_18, config_backupset5, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset6 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset6, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset7 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset7, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset8 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset8, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset9 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset9, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset10 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset10, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset11 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset11, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset12 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset12, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset13 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset13, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset14 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset14, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset15 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset15, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset16 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset16, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset17 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset17, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset18 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset18, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset19 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset19, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset20 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset20, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset21 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset21, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset22 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset22, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset23 = "" Then

                    Else
                        Call Email_Sync_manuell(line_17, line_18, config_backupset23, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    If config_backupset24 = "" Then

                    Else
                        ' The last slot; no further slot is checked after config_backupset24.
                        Call Email_Sync_manuell(line_17, line_18, config_backupset24, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & DatumSync & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
                    End If
                    'Ende Email senden
                End If


                ' The window comes back to Normal only after the report, the history line and all
                ' mails are done.
                Me.WindowState = FormWindowState.Normal

            ' No does nothing; the form was not minimised on this path.
            Case MsgBoxResult.No

        End Select

    End Sub

End Class
