' Handles this form's tray menu, backup-set selection and ZIP archive work. Picking a backup set
' in either tray combo box stores its path on frmStartmenu and on this form. It then enables the
' log controls only if a matching log file exists and fills ListView1 from the set file; the
' second combo box first asks for confirmation and then starts SyncButton_Click. Menu items hide
' this form and open other forms. Two BackgroundWorkers pack or extract a folder with Ionic.Zip,
' reading ZipPackDestinationFile, ZipPackDirectoryPath, ZipPackPasswort and ZipPackArchivPathName,
' which must be set before either worker starts.
Option Compare Text

Imports System.IO

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label2 shows the application folder once a set is chosen, and Label4 is made visible at that
    ''' point.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' The End statement stops the process at once, so the form closing events of open forms are
    ''' not raised.
    ''' </summary>
    Private Sub ProgrammBeendenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem2.Click
        End

    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click

    End Sub

    ''' <summary>
    ''' Builds the set file path from the startup folder and the chosen name, so "Daten.set" gives
    ''' StartupPath\Daten.set. That path is shown in Label8 and read line by line into ListView1.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Dim DateiPath1 As String = Application.StartupPath & "\" & ToolStripComboBox1.Text
        Dim DateiPath2 As String = Application.StartupPath

        ' Option Compare Text makes this placeholder check case-insensitive; an empty or
        ' placeholder selection changes nothing.
        If ToolStripComboBox1.Text = "" Or ToolStripComboBox1.Text = "Backupset auswählen..." Then
            Exit Sub
        End If
        ' The current set's path and name are copied to frmStartmenu, so other forms can read the
        ' selection from there.
        frmStartmenu.Label3.Text = DateiPath1
        frmStartmenu.Label4.Text = ToolStripComboBox1.Text
        ' The form is shown before its labels are filled, bringing it up from the tray.
        Me.Show()
        Label2.Text = DateiPath2
        Label6.Text = ToolStripComboBox1.Text
        Label8.Text = DateiPath1

        ToolTip1.SetToolTip(Label6, Label6.Text)
        ToolTip1.SetToolTip(Label2, Label2.Text)

        Label4.Visible = True

        'Überprüfen ob das Logfile für das Backupset vorhanden ist um den Button zu aktivieren oder deaktivieren.
        Dim LogName As String
        ' The log name comes from the selected set in Label6. If Label6 holds "Daten.set", the
        ' file checked is StartupPath\log_Daten.txt.
        LogName = System.IO.Path.GetFileNameWithoutExtension(Label6.Text)
        If File.Exists(Application.StartupPath & "\" & "log_" & LogName & ".txt") Then
            Button3.Enabled = True
            LogDToolStripMenuItem.Enabled = True
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            Button3.Enabled = False
            LogDToolStripMenuItem.Enabled = False
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If

        'Filter einlesen und anzeigen
        Dim SR As System.IO.StreamReader = Nothing
        Dim LineError As String

        ' The StreamReader below opens the path held in Label8, so Label8 must hold DateiPath1 at
        ' this point.
        Label8.Text = DateiPath1

        Dim Buffer() As String
        Dim BufferLine As String

        Try

            ' Encoding.Default reads the file in the system's ANSI code page.
            SR = New System.IO.StreamReader(Label8.Text, System.Text.Encoding.Default)
            SR.BaseStream.Seek(0, SeekOrigin.Begin)
            ListView1.Items.Clear()
            ' Peek returns -1 at end of file, so an empty set file leaves the list empty without
            ' error.
            Do While SR.Peek > -1
                BufferLine = SR.ReadLine
                ' Each line holds semicolon-separated fields, and fields 1 and 2 are folders. For
                ' example, "X;C:\A;D:\B;True" gives the item text "C:\A X D:\B"; if both folders
                ' exist, it gets image 0 and is checked.
                Buffer = Split(BufferLine, ";", , vbTextCompare)
                ' A line with fewer than three fields throws here, and the Catch block then
                ' rebuilds the whole file as empty.
                Dim item As New ListViewItem(Buffer(1) & " " & Buffer(0) & " " & Buffer(2))
                ' And evaluates both Directory.Exists calls; the item counts as valid only if both
                ' folders exist.
                If IO.Directory.Exists(Buffer(1)) = True And IO.Directory.Exists(Buffer(2)) = True Then
                    ' Under Option Compare Text, "true" or "TRUE" also counts as enabled.
                    If Buffer(3) = "True" Then
                        item.ImageIndex = 0
                        item.Checked = True
                    Else
                        item.ImageIndex = 1
                        item.Checked = False
                    End If
                Else
                    ' If either folder is missing, the item gets image 3 and is unchecked,
                    ' whatever field 3 says.
                    item.ImageIndex = 3
                    item.Checked = False
                End If
                ListView1.Items.Add(item)
            Loop

            SR.Close()

        Catch ex As Exception

            ' The reader is closed before the file is recreated, because an open reader would keep
            ' the file locked. File.CreateText then truncates it to an empty file, so any read
            ' error, including a missing file, leaves an empty set.
            If SR IsNot Nothing Then SR.Close()
            ListView1.Items.Clear()
            LineError = "Die Backupset Datei ist beschädigt. Die Datei wird jetzt neu erstellt. Danach müssen sie die synchronisationsaufträge wieder hinzufügen."
            Dim LogDateiError As System.IO.StreamWriter
            LogDateiError = File.CreateText(Label8.Text)
            LogDateiError.Close()
            MsgBox(LineError, MsgBoxStyle.Exclamation, "Backuset - Datei")
        End Try

        ' The tray icon is hidden because the form is now visible.
        NotifyIcon1.Visible = False

    End Sub

    ''' <summary>
    ''' Does the same loading as ToolStripComboBox1_SelectedIndexChanged, but asks for confirmation
    ''' first and runs the synchronisation afterwards.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged

        Dim DateiPath1 As String = Application.StartupPath & "\" & ToolStripComboBox2.Text
        Dim DateiPath2 As String = Application.StartupPath

        If ToolStripComboBox2.Text = "" Or ToolStripComboBox2.Text = "Backupset auswählen..." Then
            Exit Sub
        End If

        ' Only Yes goes on; its empty Case drops through to the code after End Select, and every
        ' other answer leaves without touching any state.
        Select Case MsgBox("Wollen Sie jetzt die Synchronisation vom Backupset (" & ToolStripComboBox2.Text & ") starten?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Synchronisation starten")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Exit Sub
            Case Else
                Exit Sub
        End Select

        frmStartmenu.Label3.Text = DateiPath1
        frmStartmenu.Label4.Text = ToolStripComboBox2.Text
        Me.Show()
        Label2.Text = DateiPath2
        Label6.Text = ToolStripComboBox2.Text
        Label8.Text = DateiPath1

        ToolTip1.SetToolTip(Label6, Label6.Text)
        ToolTip1.SetToolTip(Label2, Label2.Text)

        Label4.Visible = True

        'Überprüfen ob das Logfile für das Backupset vorhanden ist um den Button zu aktivieren oder deaktivieren.
        Dim LogName As String
        LogName = System.IO.Path.GetFileNameWithoutExtension(Label6.Text)
        If File.Exists(Application.StartupPath & "\" & "log_" & LogName & ".txt") Then
            Button3.Enabled = True
            LogDToolStripMenuItem.Enabled = True
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            Button3.Enabled = False
            LogDToolStripMenuItem.Enabled = False
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False

        End If

        'Filter einlesen und anzeigen
        Dim SR As System.IO.StreamReader = Nothing
        Dim LineError As String

        Label8.Text = DateiPath1

        Dim Buffer() As String
        Dim BufferLine As String

        Try

            SR = New System.IO.StreamReader(Label8.Text, System.Text.Encoding.Default)
            SR.BaseStream.Seek(0, SeekOrigin.Begin)
            ListView1.Items.Clear()
            Do While SR.Peek > -1
                BufferLine = SR.ReadLine
                Buffer = Split(BufferLine, ";", , vbTextCompare)
                Dim item As New ListViewItem(Buffer(1) & " " & Buffer(0) & " " & Buffer(2))
                If IO.Directory.Exists(Buffer(1)) = True And IO.Directory.Exists(Buffer(2)) = True Then
                    If Buffer(3) = "True" Then
                        item.ImageIndex = 0
                        item.Checked = True
                    Else
                        item.ImageIndex = 1
                        item.Checked = False
                    End If
                Else
                    item.ImageIndex = 3
                    item.Checked = False
                End If
                ListView1.Items.Add(item)
            Loop

            SR.Close()

        Catch ex As Exception

            If SR IsNot Nothing Then SR.Close()
            ListView1.Items.Clear()
            LineError = "Die Backupset Datei ist beschädigt. Die Datei wird jetzt neu erstellt. Danach müssen sie die synchronisationsaufträge wieder hinzufügen."
            Dim LogDateiError As System.IO.StreamWriter
            LogDateiError = File.CreateText(Label8.Text)
            LogDateiError.Close()
            MsgBox(LineError, MsgBoxStyle.Exclamation, "Backuset - Datei")
        End Try

        NotifyIcon1.Visible = False

        ' The synchronisation starts only after the list has been rebuilt from the set file, and
        ' the combo box's sender and event args are passed on.
        Call SyncButton_Click(sender, e)

        Return

    End Sub

    Private Sub FiltereinstellungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltereinstellungToolStripMenuItem.Click
        Call ConfigBackupRead()
        frmFilter.Show()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Stores "frmBackup" in the planner's Label3, then fills its combo box with the placeholder
    ''' followed by the names from frmStartmenu.FileListBox1.
    ''' </summary>
    Private Sub AufgabenplanungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenplanungToolStripMenuItem.Click
        Me.Visible = False
        frmAufgabenplanung.Show()
        frmAufgabenplanung.Label3.Text = "frmBackup"
        Dim FileListCount As Integer = -1
        Dim Zaehler As Integer = frmStartmenu.FileListBox1.Items.Count
        frmAufgabenplanung.ComboBox1.Items.Add("Backupset auswählen...")
        frmAufgabenplanung.ComboBox1.Text = "Backupset auswählen..."
        ' Any exception while copying items is swallowed, so copying stops at the first failing
        ' index and the code after the loop still runs.
        Try
            For FileListCount = 0 To Zaehler
                frmAufgabenplanung.ComboBox1.Items.Add(frmStartmenu.FileListBox1.Items(FileListCount))
            Next
        Catch
        End Try
        ' A non-empty line_1_planer preselects that set in the planner; otherwise the placeholder
        ' stays shown.
        If line_1_planer = "" Then
            frmAufgabenplanung.ComboBox1.Text = "Backupset auswählen..."
        Else
            frmAufgabenplanung.ComboBox1.Text = line_1_planer
        End If
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        MsgBox("Bei Synchronisationen von grossen Anzahl Dateien kommt es vor, dass das Statusfenster während der Synchronisation einfriert (keine Rückmeldung). Dies hat keinen Einfluss auf die laufende Synchronisation. Der Prozess läuft immer weiter, warten Sie ab, bis die Synchronisation fertig ist. Beenden Sie auf keinen Fall das Statusfenster während der Synchronisation, ansonsten wird die Synchronisation nicht korrekt ausgeführt.", MsgBoxStyle.OkOnly, "Statusfenster während der Synchronisation")
    End Sub

    ''' <summary>
    ''' The set name is passed to frmArchiv after it is shown, and ConfigBackupRead runs before the
    ''' form opens.
    ''' </summary>
    Private Sub ArchiveinstellungZIPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchiveinstellungZIPToolStripMenuItem.Click
        Call ConfigBackupRead()
        frmArchiv.Show()
        Me.Visible = False

        frmArchiv.LabelBackupsetname.Text = Label6.Text
    End Sub

    ''' <summary>
    ''' Opens the archive at ZipPackDestinationFile with ZipPackPasswort and extracts it into
    ''' ZipPackDirectoryPath, overwriting existing files without asking, then deletes the archive.
    ''' With no Try block, an exception ends the work before the delete, and BackgroundWorker passes
    ''' it to RunWorkerCompleted in e.Error.
    ''' </summary>
    Private Sub BackgroundWorkerZipExtract_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerZipExtract.DoWork

        ' This event handler is where the actual work is done.

        ' Do the work on a different thread, asynchronously. The background
        ' thread must not touch the form controls directly.

        Using zip1 As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(ZipPackDestinationFile)
            zip1.Password = ZipPackPasswort
            ' Progress messages from the ZIP library go to the console.
            zip1.StatusMessageTextWriter = System.Console.Out
            zip1.ExtractAll(ZipPackDirectoryPath, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
        End Using

        ' The delete runs only after Using has closed the archive, because an open archive file
        ' could not be deleted.
        System.IO.File.Delete(ZipPackDestinationFile)
    End Sub

    ''' <summary>
    ''' Packs ZipPackDirectoryPath into ZipPackDestinationFile under the folder name
    ''' ZipPackArchivPathName, then removes the packed originals. If packing fails, the error goes
    ''' to standard error and the originals stay untouched.
    ''' </summary>
    Private Sub BackgroundWorkerZipPack_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerZipPack.DoWork

        ' This event handler is where the actual work is done.

        ' Do the work on a different thread, asynchronously. The background
        ' thread must not touch the form controls directly.

        Try
            Using zip As Ionic.Zip.ZipFile = New Ionic.Zip.ZipFile
                zip.Password = ZipPackPasswort
                zip.AddDirectory(ZipPackDirectoryPath, ZipPackArchivPathName)
                zip.Save(ZipPackDestinationFile)
            End Using
        Catch ex1 As Exception
            System.Console.Error.WriteLine("exception: {0}", ex1.ToString())
            Return
        End Try

        ' This loop runs only when the save above succeeded. Every file in the folder except the
        ' archive is then deleted.
        Dim s As String
        For Each s In System.IO.Directory.GetFiles(ZipPackDirectoryPath)
            ' Under Option Compare Text this path match ignores case, so the archive is skipped
            ' even when its path differs from the listed file path only in letter case.
            If s = ZipPackDestinationFile Then
                Continue For
            Else
                System.IO.File.Delete(s)
            End If
        Next

        ' Subfolders are passed to DeleteAllSubfolders only after the top-level files have been
        ' deleted.
        DeleteAllSubfolders(ZipPackDirectoryPath)

    End Sub

    Private Sub BackgroundWorkerZipExtract_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerZipExtract.RunWorkerCompleted

    End Sub

    Private Sub BackgroundWorkerZipPack_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerZipPack.RunWorkerCompleted

    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        MsgBox("Sie haben die Archivierung aktiviert, bedenke Sie dass bei grossen Anzahl Dateien oder grosse Dateien die Synchronisationszeit erheblich verlängert wird da vor der Synchronisation entpackt werden muss und nach der Synchronisation verpackt werden muss. Sie werden wenn die Archivierung gestartet wird darauf hingewiesen.", MsgBoxStyle.OkOnly, "Synchronisation mit Archivierung")
    End Sub

    ''' <summary>
    ''' Records "frmBackup" in frmVerlauf's Label2, in the same way as the planner handler.
    ''' </summary>
    Private Sub VerlaufsprotokollToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerlaufsprotokollToolStripMenuItem.Click
        Me.Visible = False
        frmVerlauf.Show()
        frmVerlauf.Label2.Text = "frmBackup"
    End Sub

    Private Sub ToolStripComboBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.Click

    End Sub

    ''' <summary>
    ''' Reads both the backup configuration and the filter file before frmScriptsetting opens;
    ''' unlike the other menu handlers, it leaves this form visible.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call ConfigBackupRead()
        Call FilterDateiRead()
        frmScriptsetting.Show()
        Return
    End Sub

End Class
