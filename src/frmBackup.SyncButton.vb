' Runs a manual synchronisation for every job line in the list file named by Label8, writing a
' per-backup-set log, a history line and optional e-mails. The click handler zeroes the shared
' counter fields and the two mode flags, then reads the job file one line at a time. For each
' enabled job whose source exists, it may first extract a zip archive in the target, then runs
' copy and optionally cleanup passes chosen by the arrow field, then may re-pack the target. The
' counters are only reset and read here and change inside the called copy and cleanup routines, so
' these routines must run before the summary, the status labels and the e-mail body are built.
' Option Compare Text makes every string "=" below case-insensitive, so the "True" and arrow
' checks also match other casings.
Option Compare Text

Imports System.IO
Imports System.Security.Permissions
Imports System.Text
Imports System.Net.Mail
Imports System.Math
Imports System.Management
Imports Ionic.Zip

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Drives one whole run on the UI thread. It resets state, writes the log header, processes the
    ''' job lines, writes the summary and the history entry, adjusts the status window layout, and
    ''' finally sends up to twenty notification mails. No exception is caught here. An error in
    ''' reading the job file or in a called routine leaves the method, so the summary, the e-mails
    ''' and the restore of the window state are skipped.
    ''' </summary>
    Public Sub SyncButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncButton.Click
        'Backupsets im Listview Ausgeben ------------------------------------
        Me.WindowState = FormWindowState.Minimized

        ' Loads the application settings into shared fields. It is called again before the e-mail
        ' block, so the mail sender values come from a second, fresh read.
        AppSetRead()

        ' Button3 stays disabled during the run. The log-file existence check near the end decides
        ' whether it, and the two log menu items, become enabled again.
        Button3.Enabled = False

        ' These copy counters are zeroed so that the summary, the status labels and the mail text
        ' report only this run. Nothing in this method increments them. Their values come from the
        ' copy routines called per job and add up across all jobs in the file.
        zählerVerzeichnis = 0
        zählerVerzeichnisFilter = 0
        zählerDateien = 0
        zählerDateienFilter = 0
        zählerDateienÜberschrieben = 0

        ' These are the matching counters for the cleanup passes. They are summed over every job
        ' that runs in mirror mode during this run.
        zählerVerzeichnisBereinigung = 0
        zählerVerzeichnisBereinigungFilter = 0
        zählerDateienBereinigung = 0
        zählerDateienBereinigungFilter = 0

        ' The mode flags are the strings "true"/"false", not Booleans. They are set by the job
        ' branches and are never reset between jobs. One mirror job anywhere in the file therefore
        ' leaves bereinigung_aktiv at "true" for the final layout choice.
        bereinigung_aktiv = "false"
        sync_zwei_richtung = "false"

        ' Clears the eight list boxes of the status window so that entries from an earlier run do
        ' not mix with this one.
        frmStatus.ListBox1.Items.Clear()
        frmStatus.ListBox2.Items.Clear()
        frmStatus.ListBox3.Items.Clear()
        frmStatus.ListBox4.Items.Clear()
        frmStatus.ListBox5.Items.Clear()
        frmStatus.ListBox6.Items.Clear()
        frmStatus.ListBox7.Items.Clear()
        frmStatus.ListBox8.Items.Clear()

        ' Both progress bars start at zero. ProgressBar2 is forced to its maximum once all job
        ' lines have been read.
        frmStatus.ProgressBar1.Value = 0
        frmStatus.ProgressBar2.Value = 0
        ' Shows the status window before any job starts, so the called routines can fill its lists
        ' while they run.
        frmStatus.Show()


        Dim strReader As StreamReader
        Dim backupset As String
        Dim data() As String

        ' The start time and date are kept as formatted text. The duration calculation later
        ' parses them back with the matching "dd.MM.yyyy HH:mm:ss" pattern, so these formats and
        ' that pattern must be changed together.
        Dim aktuellezeit As String = Format(Date.Now, "HH:mm:ss")
        Dim aktuelledatum As String = Format(Date.Now, "dd.MM.yyyy")

        ' The log name is Label6's text without its extension. For example, "Daten.txt" gives
        ' "log_Daten.txt" in the program folder, and every log write in this handler builds the
        ' same path.
        Dim logfilename As String = Path.GetFileNameWithoutExtension(Label6.Text)
        ' File.CreateText creates the file, or empties an existing one, so each run starts a fresh
        ' log. The writer is closed at once so the handle is free before the append stream below
        ' opens the same file.
        Dim writer As System.IO.StreamWriter = File.CreateText(Application.StartupPath & "\log_" & logfilename & ".txt")
        writer.Close()

        ' Builds the same log path again as a separate variable for the append stream.
        Dim datadrivelog As String = Application.StartupPath & "\log_" & logfilename & ".txt"

        ' FileMode.Append positions at the end of the just-emptied file. Encoding.Default is the
        ' system ANSI code page, so the German umlauts written later follow that code page.
        Dim logfileptad As New System.IO.FileStream(datadrivelog, FileMode.Append)
        Dim datalog As New StreamWriter(logfileptad, System.Text.Encoding.Default)

        'logdatei eintragen begin ______________________________________________________
        datalog.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        ' Header block: backup set name, then the start date and time, framed by separator rows.
        datalog.WriteLine("Logdatei von Backupset: " & "" & Label6.Text)

        datalog.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        datalog.WriteLine("Datum: " & "" & aktuelledatum)
        datalog.WriteLine("Uhrzeit: " & "" & aktuellezeit)
        datalog.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        datalog.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        datalog.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

        ' Closing flushes the header and releases the file. Every later log line goes through
        ' datei_schreiben with the path, which has to open the file itself.
        datalog.Close()
        'logdatei eintragen ende ______________________________________________________

        ' Backupsets auf HD suchen und an Listview übergeben begin ---------------------------------------

        Try 'stream
            ' Label8 holds the path of the job list. If that file cannot be opened, the
            ' constructor throws and the handler leaves without a summary, without e-mails and
            ' without restoring the window.
            strReader = New StreamReader(Label8.Text, System.Text.Encoding.Default)
            ' A fresh reader already starts at offset zero. The seek makes sure reading begins at
            ' the first byte of the file.
            strReader.BaseStream.Seek(0, SeekOrigin.Begin)
            ' The list view is rebuilt from the job file on every run, with one item per line that
            ' has at least four fields.
            ListView1.Items.Clear()
            ' Peek returns -1 at end of stream. An empty job file therefore skips the loop and
            ' still produces a summary with all counters at zero.
            Do While strReader.Peek() > -1
                backupset = strReader.ReadLine()
                ' Each line has the form arrow;source;target;enabled. A blank line or one with
                ' fewer than four fields is skipped.
                data = Split(backupset, ";")
                ' UBound is the last index, so four fields give 3. For example, "---->;C:\A;D:\B"
                ' has UBound 2 and is skipped. Any fields after the fourth are ignored.
                If UBound(data) < 3 Then Continue Do
                ' The item text is "source arrow target", for example "C:\A ----> D:\B". Its icon
                ' and check state are set below, according to the outcome for that job.
                Dim i As New ListViewItem(data(1) & " " & data(0) & " " & data(2))
                ' Assigned for every line that is read, including disabled jobs and jobs with a
                ' missing source. After the loop it holds the target of the last line processed.
                Backupverzeichnis_Ziel = data(2)

                ' A missing source directory skips the whole job, including the archive steps, and
                ' is logged as ended. A missing target is not checked here.
                If IO.Directory.Exists(data(1)) = True Then
                    ' Only the text "True", in any casing because of Option Compare Text, enables
                    ' the job. Any other value, such as "False" or an empty field, gives icon 1,
                    ' unchecked, and writes no log entry.
                    If data(3) = "True" Then
                        ' SyncPfeil holds the arrow for this job. It must equal one of "----> x",
                        ' "---->" or "<---->" exactly, apart from case. Any other arrow runs no
                        ' pass but is still logged as finished successfully.
                        SyncPfeil = data(0)

                        ' datei_schreiben receives the log path and one line of text. It is used
                        ' for every log entry from here on, while the header was written by the
                        ' stream above.
                        datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & data(1) & ") Ziel-Laufwerk: (" & data(2) & ")")
                        datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "###############################################################################################################################################################################################################")

                        ' Reads the archive settings for this backup set into the archiv_backupset
                        ' fields. From their use below: field 1 is compared with the Boolean True,
                        ' field 2 is used as the zip password, and field 3 is compared with the
                        ' text "True".
                        ArchivDateiRead(Label6.Text)

                        ' GetFileNameWithoutExtension takes the last path segment and drops
                        ' anything after its last dot. "D:\Sicherung" gives "Sicherung", so the
                        ' archive is "D:\Sicherung\Sicherung.zip". "D:\Daten.alt" gives "Daten".
                        Dim Destinationdatei As String = Path.GetFileNameWithoutExtension(data(2))

                        ' These shared fields are the inputs that ZipExtract reads: the folder to
                        ' extract into, the password, and the archive file path.
                        ZipPackDirectoryPath = data(2)
                        ZipPackPasswort = archiv_backupset2
                        ZipPackDestinationFile = data(2) & "\" & Destinationdatei & ".zip"

                        ' Same value as logfilename, so the archive messages land in the same log
                        ' file as the sync messages.
                        NoFilextendZipLogFile = Path.GetFileNameWithoutExtension(Label6.Text)


                        '####################
                        'Archivdatei entpacken 
                        '########################
                        If System.IO.File.Exists(ZipPackDestinationFile) = True Then
                            ' Extraction only runs when Ionic.Zip.dll is in the program folder.
                            ' Without it, a notice is written to the log, the target is
                            ' synchronised as it is, and PasswortZipFalsch keeps its current
                            ' value.
                            If System.IO.File.Exists(Application.StartupPath & "\Ionic.Zip.dll") = True Then

                                datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                                datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Die Archivdatei (" & ZipPackDestinationFile & ") wird in das Ziellaufwerk extrahiert: (" & data(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")


                                ' The progress window is placed at the top left, 1000 by 25
                                ' pixels, and stays on top. Label1 gets the message appended to
                                ' whatever text it already holds, and the same text is used as the
                                ' window caption.
                                frmProgress.Show()
                                frmProgress.Label1.Text = frmProgress.Label1.Text & " " & "Die Archivdatei (" & ZipPackDestinationFile & ") wird jetzt in das Ziellaufwerk extrahiert: (" & data(2) & ")"
                                frmProgress.Text = frmProgress.Label1.Text
                                frmProgress.Height = 25
                                frmProgress.Width = 1000
                                frmProgress.Left = 0
                                frmProgress.Top = 0
                                frmProgress.TopMost = True

                                '####################
                                'Archivdatei entpacken 
                                '########################
                                ZipExtract()
                                '####################
                                'Archivdatei entpacken 
                                '########################


                                NoFilextendZipLogFile = Path.GetFileNameWithoutExtension(Label6.Text)
                                ' After ZipExtract, PasswortZipFalsch reports the result. An empty
                                ' string is treated as success. The abort checks below test for
                                ' "1", the value that stands for a wrong password.
                                datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                                ' Any value other than empty is logged as a wrong password, but
                                ' only the value "1" later cancels the copy passes.
                                If PasswortZipFalsch = "" Then
                                    datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde erfolgreich extrahiert.")
                                    datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                Else
                                    datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Die Archiv-Datei  (" & ZipPackDestinationFile & ")  wurde nicht extrahiert weil das Passwort nicht korrekt war.")
                                    datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                End If
                                ' Closed only after the result has been logged, so the window
                                ' covers the whole extraction step.
                                frmProgress.Close()
                            Else
                                ' Warning block for a missing zip library. It is written to the
                                ' main log, and the job continues with the copy passes.
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://download.example/downloads/Ionic.Zip.zip")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                            End If
                        End If


                        ' A job is cancelled only when the password was wrong and archive setting
                        ' 3 is "True". With setting 3 off, a wrong password still lets the copy
                        ' passes run against a target whose archive was not extracted.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Synchronisation wurde anhand der Archiveinstellung abgebrochen, weil das Archiv-Passwort nicht korrekt ist.: Quell-Laufwerk: (" & data(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & data(2) & ")")
                            datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")

                        Else

                            ' Mirror mode: first a copy pass from source to target, then a cleanup
                            ' pass over the target compared with the source. It is the only branch
                            ' that sets bereinigung_aktiv.
                            If SyncPfeil = "----> x" Then
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Synchronisation beginnt:  (" & data(1) & " ----> x " & data(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")

                                ' Set before the passes run. The final status layout reads this
                                ' flag to show the cleanup labels and the narrower lists.
                                bereinigung_aktiv = "true"
                                'Hauptroutine Kopierdurchlauf - Sicherungsverzeichnis und Unterverzeichnisse löschen   begin ______________________________________________________
                                getAllFolders(data(1)) ' Verzeichnis-Struktur.txt  schreiben  
                                ' In every branch, getAllFolders and then GetFileList run on a
                                ' directory just before Ordnerkopie copies from that same
                                ' directory. Keep this order when changing a pass.
                                GetFileList(data(1), True) ' Datai-Struktur.txt  schreiben
                                ' Copies from source (first argument) to target (second). The copy
                                ' counters and filter counters are expected to grow inside this
                                ' call.
                                Ordnerkopie(data(1), data(2), False)
                                'Hauptroutine Kopierdurchlauf - Sicherungsverzeichnis und Unterverzeichnisse löschen   end ______________________________________________________
                                'Hauptroutine Durchlauf Bereinigung begin __________________________
                                getAllFoldersBereinigung(data(2)) ' Verzeichnis-Struktur.txt  schreiben()
                                ' The cleanup listing is taken from the target, after the copy
                                ' pass has already added new files to it.
                                GetFileListBereinigung(data(2), True) ' Datai-Struktur.txt  schreiben()
                                ' Parameter1 is assigned only in this branch, just before the
                                ' cleanup call. The copy passes in the other branches run without
                                ' touching it.
                                Parameter1 = Label6.Text ' Module1 liest Filter_ und schreibt log_ unter Parameter1
                                ' The arguments are reversed compared with the copy call: the
                                ' target comes first and the source second, so the target is
                                ' checked against the source.
                                OrdnerkopieBereinigung(data(2), data(1), False)

                                'Hauptroutine Bereinigung  end _______________________________________________


                            End If

                            ' One-way mode: a single copy pass from source to target with no
                            ' cleanup. Neither mode flag is changed.
                            If SyncPfeil = "---->" Then
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Synchronisation beginnt:  (" & data(1) & " ----> " & data(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                'Hauptroutine Kopierdurchlauf - Sicherungsverzeichnis und Unterverzeichnisse löschen   begin ______________________________________________________
                                getAllFolders(data(1)) ' Verzeichnis-Struktur.txt  schreiben        
                                GetFileList(data(1), True) ' Datai-Struktur.txt  schreiben
                                Ordnerkopie(data(1), data(2), False)
                                'Hauptroutine Kopierdurchlauf - Sicherungsverzeichnis und Unterverzeichnisse löschen   end ______________________________________________________
                            End If

                            ' Two-way mode: the source is copied to the target, then the target is
                            ' copied back to the source. Because the target is listed again after
                            ' the first pass, files just copied into it are part of the second
                            ' listing.
                            If SyncPfeil = "<---->" Then
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Synchronisation beginnt:  (" & data(1) & " <----> " & data(2) & ")")
                                datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                                ' Marks that a two-way job ran. Of the final layout blocks, the
                                ' ones for "false/true" and "false/false" are identical, so this
                                ' flag does not change the layout on its own.
                                sync_zwei_richtung = "true"
                                'Hauptroutine Kopierdurchlauf - Sicherungsverzeichnis und Unterverzeichnisse löschen   begin ______________________________________________________
                                getAllFolders(data(1)) ' Verzeichnis-Struktur.txt  schreiben        
                                GetFileList(data(1), True) ' Datai-Struktur.txt  schreiben
                                Ordnerkopie(data(1), data(2), False)
                                ' The second pass lists the target again, because the first pass
                                ' has just changed its contents.
                                getAllFolders(data(2)) ' Verzeichnis-Struktur.txt  schreiben        
                                GetFileList(data(2), True) ' Datai-Struktur.txt  schreiben
                                ' The copy back to the source uses the same counters, so files
                                ' copied in both directions are counted in a single total.
                                Ordnerkopie(data(2), data(1), False)
                                'Hauptroutine Kopierdurchlauf - Sicherungsverzeichnis und Unterverzeichnisse löschen   end ______________________________________________________
                            End If

                            ' This "finished successfully" block is written whenever the cancel
                            ' branch was not taken. That includes an unknown arrow value, for
                            ' which no pass ran at all.
                            datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                            datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Synchronisation erfolgreich beendet: Quell-Laufwerk: (" & data(1) & ") " & SyncPfeil & " Ziel-Laufwerk: (" & data(2) & ")")
                            datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->-->")
                        End If

                        ' Every enabled job whose source exists gets icon 4 and is checked, even
                        ' if it was cancelled because of the archive password.
                        i.ImageIndex = 4
                        i.Checked = True

                        ' This is the same test as before the passes. It still holds because
                        ' PasswortZipFalsch is cleared only at the end of the job. A cancelled job
                        ' logs that the target was not packed and skips the packing step.
                        If PasswortZipFalsch = "1" And archiv_backupset3 = "True" Then
                            datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                            datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                            datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde nicht in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt. Da anhand Archiveinstellung der Synchronisationsauftrag abgebrochen wurde weil das Archiv-Passwort nicht korrekt war!")
                        Else


                            '########################################
                            'Archiveinstellung
                            '########################################
                            '#################
                            'Archiv_"Backupsetname".txt Vorhanden?
                            '#################
                            If System.IO.File.Exists(Application.StartupPath & "\Archiv_" & Label6.Text) = True Then
                                ' The settings file is "Archiv_" plus Label6's full text,
                                ' extension included. For example, "Daten.txt" needs
                                ' "Archiv_Daten.txt" in the program folder. The settings are read
                                ' again before packing.
                                ArchivDateiRead(Label6.Text)

                                ' Same derivation as for extraction, so packing writes to the same
                                ' archive path that extraction read from.
                                Dim Destinationdatei2 As String = Path.GetFileNameWithoutExtension(data(2))

                                ' archiv_backupset1 is compared with the Boolean True. Packing is
                                ' skipped when it is False, even if the settings file exists.
                                If archiv_backupset1 = True Then
                                    '###########################
                                    'Archivpaket vorhanden ?
                                    '###########################
                                    If System.IO.File.Exists(Application.StartupPath & "\Ionic.Zip.dll") = True Then

                                        ' Inputs for ZipPack: the folder to pack, the password, an
                                        ' empty archive sub-path, and the target zip path inside
                                        ' the target folder itself.
                                        ZipPackDirectoryPath = data(2)
                                        ZipPackPasswort = archiv_backupset2
                                        ZipPackArchivPathName = ""
                                        ZipPackDestinationFile = data(2) & "\" & Destinationdatei2 & ".zip"

                                        ' Same progress window setup as for extraction, with the
                                        ' packing message appended to Label1.
                                        frmProgress.Show()
                                        frmProgress.Label1.Text = frmProgress.Label1.Text & " " & "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wird jetzt in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt."
                                        frmProgress.Text = frmProgress.Label1.Text
                                        frmProgress.Height = 25
                                        frmProgress.Width = 1000
                                        frmProgress.Left = 0
                                        frmProgress.Top = 0
                                        frmProgress.TopMost = True

                                        '####################
                                        'Archivdatei packen 
                                        '########################
                                        ZipPack()
                                        '####################
                                        'Archivdatei packen 
                                        '########################
                                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "")
                                        ' These lines are written after ZipPack returns, without
                                        ' checking any result of the packing.
                                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Archivierung:")
                                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Der Inhalt (Dateien und Ordner) von Zielverzeichnis  (" & ZipPackDirectoryPath & ")  wurde in die Archivdatei  (" & ZipPackDestinationFile & ")  verpackt.")
                                        ' The progress window is closed once the packing step has
                                        ' been logged.
                                        frmProgress.Close()
                                    Else
                                        ' Same missing-library warning as in the extraction step.
                                        ' It goes to the main log, and the job is still logged as
                                        ' ended.
                                        datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")
                                        datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Sie können die Funktion Archivierung nicht benutzen da Ihnen das Addon (dll Datei) im Programmverzeichnis fehlt. Die Datei können Sie im Web runterladen unter der URL Adresse: http://download.example/downloads/Ionic.Zip.zip")
                                        datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!")

                                    End If
                                End If
                            End If
                        End If
                        ' The end block is written for every enabled job whose source exists,
                        ' including cancelled ones, and always says "erfolgreich".
                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "###############################################################################################################################################################################################################")
                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "Synchronisationsauftrag erfolgreich beendet: Quell-Laufwerk: (" & data(1) & ") Ziel-Laufwerk: (" & data(2) & ")")
                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "###############################################################################################################################################################################################################")

                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", "\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
                        ' Cleared here so a wrong password in one job cannot cancel or block
                        ' packing for the next job in the file.
                        PasswortZipFalsch = ""

                    Else
                        ' Disabled job: icon 1, unchecked, with no log entry and no effect on
                        ' counters or flags.
                        i.ImageIndex = 1
                        i.Checked = False
                    End If
                Else
                    ' Missing source: icon 3, unchecked. A start block and a warning block are
                    ' logged, but no end block.
                    i.ImageIndex = 3
                    i.Checked = False
                    datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Synchronisationsauftrag beginnt: Quell-Laufwerk: (" & data(1) & ") Ziel-Laufwerk: (" & data(2) & ")")
                    datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "###############################################################################################################################################################################################################")

                    datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "###############################################################################################################################################################################################################")
                    datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "Achtung! Synchronisationsauftrag wurde beendet weil Quellverzeichnis nicht existiert: Quell-Laufwerk: (" & data(1) & ") Ziel-Laufwerk: (" & data(2) & ")")
                    datei_schreiben(Application.StartupPath & "\log_" & logfilename & ".txt", "###############################################################################################################################################################################################################")
                End If

                ' Every line with at least four fields adds exactly one item, whatever its
                ' outcome. The order in the list view follows the order of the job file.
                ListView1.Items.Add(i)
            Loop
            ' Closes the reader on the normal path. The Finally below closes it again, which
            ' StreamReader allows without error.
            strReader.Close()
        Finally
            ' Finally releases the file when an exception leaves the loop. The exception itself is
            ' not caught and still goes up to the caller.
            If strReader IsNot Nothing Then strReader.Close()
        End Try

        ' Backupsets auf HD suchen und an Listview übergeben end ---------------------------------------

        frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Maximum

        ' The counter totals from all jobs are shown in the status window. They are converted
        ' implicitly to text on assignment.
        frmStatus.LabelAnzVerzKopiert.Text = zählerVerzeichnis
        frmStatus.LabelAnzFileKopiert.Text = zählerDateien

        frmStatus.LabelAnzVerzBereinigung.Text = zählerVerzeichnisBereinigung
        frmStatus.LabelAnzFileBereinigung.Text = zählerDateienBereinigung

        ' ___ Synchronisationsdauer Berechnen begin ________________________________________
        Dim aktuellezeitende As String = Format(Date.Now, "HH:mm:ss")
        ' The end date is taken as well, so a run that passes midnight spans the two dates in the
        ' calculation below.
        Dim aktuelledatum2 As String = Format(Date.Now, "dd.MM.yyyy")

        Dim sync_dauer As Long
        ' These strings are parsed back to dates with their own pattern. Passing both
        ' dates keeps a run over midnight right: 23:59:50 to 00:00:20 the next day gives 30
        ' seconds. Times are kept to whole seconds, so a run under one second reports 0.
        sync_dauer = DateDiff("s", Date.ParseExact(aktuelledatum & " " & aktuellezeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(aktuelledatum2 & " " & aktuellezeitende, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))

        ' By default the duration is reported in seconds, for example "45 Sekunden".
        Dim sync_dauerString As String
        sync_dauerString = sync_dauer & " " & "Sekunden"

        ' Switches to minutes only above 600 seconds. A run of exactly 600 seconds prints "600
        ' Sekunden", while 601 seconds is reported in minutes.
        If sync_dauer > 600 Then
            sync_dauer = DateDiff("n", Date.ParseExact(aktuelledatum & " " & aktuellezeit, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), Date.ParseExact(aktuelledatum2 & " " & aktuellezeitende, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture))
            sync_dauerString = sync_dauer & " " & "Minuten"
        End If
        ' Synchronisationsdauer Berechnen ende ________________________________________

        ' logdatei eintragen begin ______________________________________________________
        Dim logfilename2 As String = Path.GetFileNameWithoutExtension(Label6.Text)
        ' The log path is built again from Label6 in the same way as at the start, so the summary
        ' lands in the same file.
        Dim datadrivelog2 As String = Application.StartupPath & "\log_" & logfilename2 & ".txt"

        ' The summary is appended after everything the jobs wrote. The file is opened with the
        ' same Default encoding as the header.
        Dim logfileptad2 As New System.IO.FileStream(datadrivelog2, FileMode.Append)
        Dim datalog2 As New StreamWriter(logfileptad2, System.Text.Encoding.Default)

        datalog2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        datalog2.WriteLine("Synchronisationsbericht:")
        datalog2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")

        ' The summary uses "label; value" lines, unlike the header's "label: value", so each line
        ' can be split at the semicolon.
        datalog2.WriteLine("Datum; " & "" & aktuelledatum2)
        datalog2.WriteLine("Uhrzeit; " & "" & aktuellezeitende)
        datalog2.WriteLine("Synchronisationszeit; " & "" & sync_dauerString)
        ' Totals for all jobs of this run. The overwritten-files counter is listed here but is not
        ' shown on the status labels or in the mail.
        datalog2.WriteLine("Anzahl Verzeichnisse kopiert; " & "" & zählerVerzeichnis)
        datalog2.WriteLine("Anzahl Dateien kopiert; " & "" & zählerDateien)
        datalog2.WriteLine("Anzahl Verzeichnisse bereinigt; " & "" & zählerVerzeichnisBereinigung)
        datalog2.WriteLine("Anzahl Dateien bereinigt; " & "" & zählerDateienBereinigung)
        datalog2.WriteLine("Anzahl Dateien überschrieben; " & "" & zählerDateienÜberschrieben)

        datalog2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        datalog2.WriteLine("Dateien die durch den Filter von der Synchronisation ausgeschlossen wurden:")
        datalog2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")

        ' Filter counters: items that the copy or cleanup routines skipped because they matched
        ' the directory filter or the file-extension filter.
        datalog2.WriteLine("Dateien entsprechen dem Verzeichnis-Filter oder/und dem Datei-Dateierweiterung-Filter und wurden nicht kopiert; " & "" & zählerDateienFilter)
        datalog2.WriteLine("Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht kopiert; " & "" & zählerVerzeichnisFilter)
        datalog2.WriteLine("Dateien entsprechen dem Verzeichnis-Filter oder/und dem Datei-Dateierweiterung-Filter und wurden nicht gelöscht (bereinigt); " & "" & zählerDateienBereinigungFilter)
        datalog2.WriteLine("Verzeichnisse entsprechen dem Verzeichnis-Filter und wurden nicht gelöscht (bereinigt); " & "" & zählerVerzeichnisBereinigungFilter)

        ' Closing marker and separator rows of the summary block.
        datalog2.WriteLine("Synchronisationsbericht ende")

        datalog2.WriteLine("+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
        datalog2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
        datalog2.WriteLine("\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

        ' Releases the log file before the history file and the log buttons are handled.
        datalog2.Close()
        ' logdatei eintragen ende ______________________________________________________

        frmStatus.Text = "Statusfenster -> " & zählerVerzeichnis & " Verz. kopiert. " & zählerDateien & " Dat. kopiert. " & zählerVerzeichnisBereinigung & " Verz. bereinigt. " & zählerDateienBereinigung & " Dat. bereinigt. " & zählerDateienÜberschrieben & " Dat. übers."


        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '########################################
        'Sync erfolgreich durchgeführt. Erfolg oder nicht in Log Datei schreiben
        '########################################
        sync_verlauf_Write()
        ' Appends one line per run to sync_verlauf.txt. It holds semicolon-separated fields, each
        ' value in parentheses, and marks the run as a manual synchronisation.
        datei_schreiben(Application.StartupPath & "\sync_verlauf.txt", "Backupsetname (" & Label6.Text & "); Synchronisationstyp (Manuelle Synchronisation); Synchronisation gestartet datum / Uhrzeit (" & aktuellezeit & " / " & aktuelledatum & "); Synchronisationsdauer (" & sync_dauerString & "); Verzeichnis kopiert / Gelöscht-Bereinigt (" & zählerVerzeichnis & " / " & zählerVerzeichnisBereinigung & "); Datei Kopiert / Gelöscht-Bereinigt (" & zählerDateien & " / " & zählerDateienBereinigung & "); Verzeichnis-Filter Verzeichnisse nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerVerzeichnisFilter & " / " & zählerVerzeichnisBereinigungFilter & "); Verzeichnis-Filter od.und Datei-Dateierweiterung-Filter Datei nicht Kopiert / nicht Gelöscht-Bereinigt (" & zählerDateienFilter & " / " & zählerDateienBereinigungFilter & ")")
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        '########################################
        'Log drucken Button aktivieren oder Deaktivieren
        '########################################
        logfilename = Path.GetFileNameWithoutExtension(Label6.Text)

        ' The log was created at the start of the handler, so this check normally enables Button3
        ' and both log menu items. They stay disabled only if the file has disappeared since then.
        If System.IO.File.Exists(Application.StartupPath & "\log_" & logfilename & ".txt") = True Then
            Button3.Enabled = True
            LogDToolStripMenuItem.Enabled = True
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            Button3.Enabled = False
            LogDToolStripMenuItem.Enabled = False
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
        End If


        ' Chooses the status window layout. Both "true" cases set the same values, and both
        ' "false" cases set the same values, so in effect only bereinigung_aktiv decides between
        ' the two layouts.
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "true" Then
            frmStatus.GroupBox2.Text = "Status für Kopier und Bereinigungsvorgang von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert / Bereinigt)."
            frmStatus.Label10.Visible = True 'Laufwerk... Label
            ' The cleanup layout uses a 20-pixel progress bar and four 287-pixel lists, which
            ' leaves room for the cleanup labels and counters shown beside them.
            frmStatus.ProgressBar1.Height = 20
            frmStatus.ListBox1.Width = 287
            frmStatus.ListBox2.Width = 287
            frmStatus.ListBox3.Width = 287
            frmStatus.ListBox4.Width = 287
            frmStatus.Label5.Visible = True 'verz. Kopieren
            frmStatus.Label6.Visible = True 'Dateien Kopieren
            frmStatus.Label7.Visible = True 'Verz. Bereinigung
            frmStatus.Label8.Visible = True 'Datei Bereinigung
            frmStatus.LabelAnzVerzZiel.Visible = True
            frmStatus.LabelAnzFileZiel.Visible = True
            frmStatus.LabelAnzVerzBereinigung.Visible = True
            frmStatus.LabelAnzFileBereinigung.Visible = True
        End If

        ' Mirror jobs ran but no two-way job: same cleanup layout as the block above.
        If bereinigung_aktiv = "true" And sync_zwei_richtung = "false" Then
            frmStatus.GroupBox2.Text = "Status für Kopier und Bereinigungsvorgang von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert / Bereinigt)."
            frmStatus.Label10.Visible = True 'Laufwerk... Label
            frmStatus.ProgressBar1.Height = 20
            frmStatus.ListBox1.Width = 287
            frmStatus.ListBox2.Width = 287
            frmStatus.ListBox3.Width = 287
            frmStatus.ListBox4.Width = 287
            frmStatus.Label5.Visible = True 'verz. Kopieren
            frmStatus.Label6.Visible = True 'Dateien Kopieren
            frmStatus.Label7.Visible = True 'Verz. Bereinigung
            frmStatus.Label8.Visible = True 'Datei Bereinigung
            frmStatus.LabelAnzVerzZiel.Visible = True
            frmStatus.LabelAnzFileZiel.Visible = True
            frmStatus.LabelAnzVerzBereinigung.Visible = True
            frmStatus.LabelAnzFileBereinigung.Visible = True
        End If
        ' No mirror job ran: the cleanup labels and counters are hidden, the lists widen to 599
        ' pixels and the progress bar grows to 44 pixels.
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "true" Then
            frmStatus.GroupBox2.Text = "Status für Kopier von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert)."
            frmStatus.Label10.Visible = False 'Label Laufwerk...
            frmStatus.ProgressBar1.Height = 44
            frmStatus.ListBox1.Width = 599
            frmStatus.ListBox2.Width = 599
            frmStatus.ListBox3.Width = 599
            frmStatus.ListBox4.Width = 599
            frmStatus.Label5.Visible = False 'verz. Kopieren
            frmStatus.Label6.Visible = False 'Dateien Kopieren
            frmStatus.Label7.Visible = False 'Verz. Bereinigung
            frmStatus.Label8.Visible = False 'Datei Bereinigung
            frmStatus.LabelAnzVerzZiel.Visible = False
            frmStatus.LabelAnzFileZiel.Visible = False
            frmStatus.LabelAnzVerzBereinigung.Visible = False
            frmStatus.LabelAnzFileBereinigung.Visible = False
        End If
        ' Also used when only one-way jobs ran, or when no job ran at all.
        If bereinigung_aktiv = "false" And sync_zwei_richtung = "false" Then
            frmStatus.GroupBox2.Text = "Status für Kopier von Verzeichnisse und Dateien (Verzeichnisse und Dateien kopiert)."
            frmStatus.Label10.Visible = False 'Label Laufwerk...
            frmStatus.ProgressBar1.Height = 44
            frmStatus.ListBox1.Width = 599
            frmStatus.ListBox2.Width = 599
            frmStatus.ListBox3.Width = 599
            frmStatus.ListBox4.Width = 599
            frmStatus.Label5.Visible = False 'verz. Kopieren
            frmStatus.Label6.Visible = False 'Dateien Kopieren
            frmStatus.Label7.Visible = False 'Verz. Bereinigung
            frmStatus.Label8.Visible = False 'Datei Bereinigung
            frmStatus.LabelAnzVerzZiel.Visible = False
            frmStatus.LabelAnzFileZiel.Visible = False
            frmStatus.LabelAnzVerzBereinigung.Visible = False
            frmStatus.LabelAnzFileBereinigung.Visible = False
        End If


        ' ' EMail Senden
        ' ######################################################
        AppSetRead() ' Email absender eistellungen lesen
        ' Reads the backup set configuration into the config_backupset fields. Field 1 switches
        ' mail on, fields 5 to 24 hold up to twenty recipients, and fields 2, 3 and 4 are passed
        ' to every call.
        ConfigBackupRead() ' Liest die Backupsetkonfiguration aus

        ' ' #########################################
        If config_backupset1 = "True" Then
            ' An empty recipient slot is skipped. Each filled slot sends its own mail with the
            ' same body: the duration, the four copy and cleanup counters, and config_backupset3
            ' appended as the message text.
            If config_backupset5 = "" Then
            Else 'email absender 1
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset5, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Second recipient slot. The call is the same as for the first slot except for the
            ' recipient field.
            If config_backupset6 = "" Then
            Else 'email absender 2
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset6, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Third slot. An empty field sends nothing, and the other slots do not depend on it.
            If config_backupset7 = "" Then
            Else 'email absender 3
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset7, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Fourth slot. The body text is built again inline for each call, so a change to the
            ' mail text has to be made in all twenty calls.
            If config_backupset8 = "" Then
            Else 'email absender 4
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset8, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Fifth slot, with the same sender settings line_11 to line_18 as all the others.
            If config_backupset9 = "" Then
            Else 'email absender 5
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset9, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Sixth slot. The final False argument is the same for every recipient.
            If config_backupset10 = "" Then
            Else 'email absender 6
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset10, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Seventh slot. The slots are checked in order, and each one is checked independently
            ' of the others.
            If config_backupset11 = "" Then
            Else 'email absender 7
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset11, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Eighth slot, with the same subject field config_backupset2 as all the other calls.
            If config_backupset12 = "" Then
            Else 'email absender 8
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset12, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Ninth slot. A failing send here is not caught, so the remaining slots and the window
            ' restore would not run.
            If config_backupset13 = "" Then
            Else 'email absender 9
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset13, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Tenth slot, following the same empty-means-skip rule.
            If config_backupset14 = "" Then
            Else 'email absender 10
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset14, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Eleventh slot, built with the same counter values as every other mail.
            If config_backupset15 = "" Then
            Else 'email absender 11
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset15, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Twelfth slot, identical apart from the recipient field.
            If config_backupset16 = "" Then
            Else 'email absender 12
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset16, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Thirteenth slot, identical apart from the recipient field.
            If config_backupset17 = "" Then
            Else 'email absender 13
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset17, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Fourteenth slot, identical apart from the recipient field.
            If config_backupset18 = "" Then
            Else 'email absender 14
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset18, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Fifteenth slot, identical apart from the recipient field.
            If config_backupset19 = "" Then
            Else 'email absender 15
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset19, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Sixteenth slot, identical apart from the recipient field.
            If config_backupset20 = "" Then
            Else 'email absender 16
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset20, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Seventeenth slot, identical apart from the recipient field.
            If config_backupset21 = "" Then
            Else 'email absender 17
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset21, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Eighteenth slot, identical apart from the recipient field.
            If config_backupset22 = "" Then
            Else 'email absender 18
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset22, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Nineteenth slot, identical apart from the recipient field.
            If config_backupset23 = "" Then
            Else 'email absender 19
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset23, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

            ' Twentieth and last recipient slot. After it, the form window is restored to its
            ' normal state.
            If config_backupset24 = "" Then
            Else 'email absender 20
                '-------------------------------------------------------------------------------------------
                'Email senden
                '------------------------------------------------------------------------------------------
                'Email Senden nach Synchronisation manuel oder/und autom. starten ohne Auslosung
                Email_Sync_manuell(line_17, line_18, config_backupset24, config_backupset2, "Synchronisation-Info: Synchronisationszeit: " & sync_dauerString & " ¦ Anzahl Verzeichnisse kopiert: " & zählerVerzeichnis & " ¦ Anzahl Dateien kopiert: " & zählerDateien & " ¦ Anzahl Verzeichnisse bereinigt: " & zählerVerzeichnisBereinigung & " ¦ Anzahl Dateien bereinigt: " & zählerDateienBereinigung & " Nachrichtentext: ----> " & config_backupset3, config_backupset4, line_11, line_12, line_13, line_14, line_15, False)
            End If

        End If
        ' ' EMail Senden ende
        ' ######################################################

        Me.WindowState = FormWindowState.Normal

    End Sub

End Class
