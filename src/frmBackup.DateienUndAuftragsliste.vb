' Option Compare Text makes every "=" string test here case-insensitive, so a line_3 of "true" or
' "TRUE" still counts as "True". The form gathers folder and file paths by depth-first recursion
' and logs every unreadable folder. It loads a backup set's "Filter_" and "Config_" files, read
' line by line, into numbered shared variables. It also keeps ListView1 in step with a
' semicolon-separated job file named in Label8. Row i of the list stands for line i+1 of that
' file, and each list event writes the row's check state back as the fourth field through
' ChangeLine.
Option Compare Text

Imports System.IO

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Keeps the last chosen path between calls, so a cancelled dialog hands back the earlier
    ''' selection to Button1_Click.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Empty means no source: Button1_Click and both menu resets then turn it light grey and
    ''' disable it.
    ''' </summary>
    Friend WithEvents QuellTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ZielTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Its text is used as a file path. The ListView1 handlers read the job file from it, and both
    ''' clear commands truncate that file.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows the selected job line as it was last written back: the first three fields plus "True"
    ''' or "False".
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Row order must match line order in the Label8 file, because each handler reads line Index +
    ''' 1 to find a row's data.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Set only on selection. It shows field 1, field 0 and field 2 separated by spaces, and is
    ''' enabled only when the row is checked.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Returns every folder below Verzeichnis, but not Verzeichnis itself, each parent before its
    ''' own subfolders. For C:\A holding B, which holds C, the result is {C:\A\B, C:\A\B\C}. Each
    ''' path also shows in frmStatus.ListBox1 as it is found.
    ''' </summary>
    Public Function getAllFolders(ByVal Verzeichnis As String) As String()
        ' With Resume Next no error is raised to the caller.
        On Error Resume Next

        Dim D As New System.IO.DirectoryInfo(Verzeichnis)
        Dim dt As System.IO.DirectoryInfo
        Dim tmpstr As String
        ' An upper bound of -1 makes a zero-length array, so a folder with no subfolders returns
        ' an empty array rather than Nothing.
        Dim directorieString(-1) As String
        For Each dt In D.GetDirectories
            ' Grows the array by one: a length of 3 becomes upper bound 3, that is length 4. The
            ' new slot Length - 1 then takes the path.
            ReDim Preserve directorieString(directorieString.Length)
            directorieString(directorieString.Length - 1) = dt.FullName
            frmStatus.ListBox1.Items.Add(dt.FullName)
            ' Appends the whole subtree of dt right after dt itself, which gives the
            ' parent-before-child order.
            For Each tmpstr In getAllFolders(dt.FullName)
                ReDim Preserve directorieString(directorieString.Length)
                directorieString(directorieString.Length - 1) = tmpstr
            Next
        Next
        Return directorieString
    End Function

    ''' <summary>
    ''' Works like getAllFolders, but reports each folder to frmStatus.ListBox5 and recurses only
    ''' into itself.
    ''' </summary>
    Private Function getAllFoldersBereinigung(ByVal Verzeichnis As String) As String()
        On Error Resume Next

        Dim D As New System.IO.DirectoryInfo(Verzeichnis)
        Dim dt As System.IO.DirectoryInfo
        Dim tmpstr As String
        Dim directorieString(-1) As String
        For Each dt In D.GetDirectories
            ReDim Preserve directorieString(directorieString.Length)
            directorieString(directorieString.Length - 1) = dt.FullName
            frmStatus.ListBox5.Items.Add(dt.FullName)
            For Each tmpstr In getAllFoldersBereinigung(dt.FullName)
                ReDim Preserve directorieString(directorieString.Length)
                directorieString(directorieString.Length - 1) = tmpstr
            Next
        Next
        Return directorieString
    End Function

    ''' <summary>
    ''' Fills a fresh list through SeekFiles without a set name, so any access error is logged under
    ''' the name in Label6 of the default frmBackup instance.
    ''' </summary>
    Public Shared Function GetFileList(ByVal Root As String, Optional ByVal SubFolders As Boolean = True) As List(Of String)
        Dim List As New List(Of String)
        SeekFiles(Root, List, SubFolders)
        Return List
    End Function

    ''' <summary>
    ''' Same as GetFileList, but goes through SeekFilesBereinigung, whose messages and log entries
    ''' name the target location.
    ''' </summary>
    Public Shared Function GetFileListBereinigung(ByVal Root As String, Optional ByVal SubFolders As Boolean = True) As List(Of String)
        Dim List2 As New List(Of String)
        SeekFilesBereinigung(Root, List2, SubFolders)
        Return List2
    End Function

    ''' <summary>
    ''' Adds the files of Root first and then, if SubFolders is set, recurses into each subfolder.
    ''' All levels append to the one FileArray, so the list holds files in depth-first folder order.
    ''' </summary>
    Friend Shared Sub SeekFiles(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean, Optional ByVal Backupsetname As String = Nothing)
        Dim Files() As String, Folders() As String
        Dim x As Integer, y As Integer
        Try
            ' Both listings run before anything is added. If either throws, no file of this folder
            ' reaches the list.
            Files = System.IO.Directory.GetFiles(Root)
            Folders = System.IO.Directory.GetDirectories(Root)
            ' UBound of an empty array is -1, so a folder with no files or no subfolders skips
            ' these loops.
            For x = 0 To UBound(Files)
                FileArray.Add(Files(x).ToString)
                frmStatus.ListBox2.Items.Add(Files(x).ToString)
            Next x
            If SubFolders Then
                For y = 0 To UBound(Folders)
                    ' Each recursive call has its own Try, so an unreadable subfolder is logged
                    ' and skipped while its siblings are still scanned.
                    SeekFiles(Folders(y), FileArray, SubFolders, Backupsetname)
                Next y
            End If
        Catch ex As Exception
            ' The dialog appears only when line_3 is "True", but the log line below is written in
            ' every case.
            If line_3 = "True" Then
                MsgBox("Kein Zugriff (Berechtigung) im Quellort. Dateien können im Quellort nicht ausgelesen werden werden: " & Root, MsgBoxStyle.Exclamation, "Kein Zugriff (Berechtigung) im Quellort")
            End If
            ' As a Shared method this has no Me, so without a set name (command line, planner) it
            ' reads Label6 from the default frmBackup instance. The log name drops the extension: a Label6 of "Set1.txt" gives
            ' "log_Set1.txt" in the startup folder.
            Dim fileName As String = System.IO.Path.GetFileNameWithoutExtension(If(Backupsetname, My.Forms.frmBackup.Label6.Text))
            datei_schreiben(Application.StartupPath & "\log_" & fileName & ".txt", "Kein Zugriff (Berechtigung) im Quellort; " & Root)
        End Try
    End Sub

    ''' <summary>
    ''' Same walk as SeekFiles, but reports each file to frmStatus.ListBox6, and its dialog and log
    ''' text name the target location.
    ''' </summary>
    Friend Shared Sub SeekFilesBereinigung(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean, Optional ByVal Backupsetname As String = Nothing)
        Dim Files() As String, Folders() As String
        Dim x As Integer, y As Integer
        Try
            Files = System.IO.Directory.GetFiles(Root)
            Folders = System.IO.Directory.GetDirectories(Root)
            For x = 0 To UBound(Files)
                FileArray.Add(Files(x).ToString)
                frmStatus.ListBox6.Items.Add(Files(x).ToString)
            Next x
            ' Without SubFolders only the top level of Root is listed.
            If SubFolders Then
                For y = 0 To UBound(Folders)
                    SeekFilesBereinigung(Folders(y), FileArray, SubFolders, Backupsetname)
                Next y
            End If
        Catch ex As Exception
            If line_3 = "True" Then
                MsgBox("Kein Zugriff (Berechtigung) im Zielort. Dateien können im Zielort nicht ausgelesen werden werden: " & Root, MsgBoxStyle.Exclamation, "Kein Zugriff (Berechtigung) im Zielort")
            End If
            ' Without a set name it reads Label6 from the default frmBackup instance. It writes to
            ' the same log file as SeekFiles, and only the "Zielort" wording tells the entries
            ' apart.
            Dim fileName As String = System.IO.Path.GetFileNameWithoutExtension(If(Backupsetname, My.Forms.frmBackup.Label6.Text))
            datei_schreiben(Application.StartupPath & "\log_" & fileName & ".txt", "Kein Zugriff (Berechtigung) im Zielort; " & Root)
        End Try
    End Sub

    Public Sub FilterDateiRead(Optional ByVal Backupsetname As String = Nothing)
        If Backupsetname Is Nothing Then Backupsetname = Label6.Text
        ' A missing filter file changes nothing, so the filter values of the set read before stay
        ' in place.
        If Not File.Exists(Application.StartupPath + "\Filter_" + Backupsetname) Then
        Else
            Dim kopie_einlesen As StreamReader = New StreamReader(Application.StartupPath + "\Filter_" + Backupsetname)
            ' Once the file runs out ReadLine returns Nothing, so a file with fewer than 113 lines
            ' leaves the rest of the variables Nothing.
            filter_backupset1 = kopie_einlesen.ReadLine()
            filter_backupset2 = kopie_einlesen.ReadLine()
            filter_backupset3 = kopie_einlesen.ReadLine()
            filter_backupset4 = kopie_einlesen.ReadLine()
            filter_backupset5 = kopie_einlesen.ReadLine()
            filter_backupset6 = kopie_einlesen.ReadLine()
            filter_backupset7 = kopie_einlesen.ReadLine()
            filter_backupset8 = kopie_einlesen.ReadLine()
            filter_backupset9 = kopie_einlesen.ReadLine()
            filter_backupset10 = kopie_einlesen.ReadLine()
            filter_backupset11 = kopie_einlesen.ReadLine()
            filter_backupset12 = kopie_einlesen.ReadLine()
            filter_backupset13 = kopie_einlesen.ReadLine()
            filter_backupset14 = kopie_einlesen.ReadLine()
            filter_backupset15 = kopie_einlesen.ReadLine()
            filter_backupset16 = kopie_einlesen.ReadLine()
            filter_backupset17 = kopie_einlesen.ReadLine()
            filter_backupset18 = kopie_einlesen.ReadLine()
            filter_backupset19 = kopie_einlesen.ReadLine()
            filter_backupset20 = kopie_einlesen.ReadLine()
            filter_backupset21 = kopie_einlesen.ReadLine()
            filter_backupset22 = kopie_einlesen.ReadLine()
            filter_backupset23 = kopie_einlesen.ReadLine()
            filter_backupset24 = kopie_einlesen.ReadLine()
            filter_backupset25 = kopie_einlesen.ReadLine()
            filter_backupset26 = kopie_einlesen.ReadLine()
            filter_backupset27 = kopie_einlesen.ReadLine()
            filter_backupset28 = kopie_einlesen.ReadLine()
            filter_backupset29 = kopie_einlesen.ReadLine()
            filter_backupset30 = kopie_einlesen.ReadLine()
            filter_backupset31 = kopie_einlesen.ReadLine()
            filter_backupset32 = kopie_einlesen.ReadLine()
            filter_backupset33 = kopie_einlesen.ReadLine()
            filter_backupset34 = kopie_einlesen.ReadLine()
            filter_backupset35 = kopie_einlesen.ReadLine()
            filter_backupset36 = kopie_einlesen.ReadLine()
            filter_backupset37 = kopie_einlesen.ReadLine()
            filter_backupset38 = kopie_einlesen.ReadLine()
            filter_backupset39 = kopie_einlesen.ReadLine()
            filter_backupset40 = kopie_einlesen.ReadLine()
            filter_backupset41 = kopie_einlesen.ReadLine()
            filter_backupset42 = kopie_einlesen.ReadLine()
            filter_backupset43 = kopie_einlesen.ReadLine()
            filter_backupset44 = kopie_einlesen.ReadLine()
            filter_backupset45 = kopie_einlesen.ReadLine()
            filter_backupset46 = kopie_einlesen.ReadLine()
            filter_backupset47 = kopie_einlesen.ReadLine()
            filter_backupset48 = kopie_einlesen.ReadLine()
            filter_backupset49 = kopie_einlesen.ReadLine()
            filter_backupset50 = kopie_einlesen.ReadLine()
            filter_backupset51 = kopie_einlesen.ReadLine()
            filter_backupset52 = kopie_einlesen.ReadLine()
            filter_backupset53 = kopie_einlesen.ReadLine()
            filter_backupset54 = kopie_einlesen.ReadLine()
            filter_backupset55 = kopie_einlesen.ReadLine()
            filter_backupset56 = kopie_einlesen.ReadLine()
            filter_backupset57 = kopie_einlesen.ReadLine()
            filter_backupset58 = kopie_einlesen.ReadLine()
            filter_backupset59 = kopie_einlesen.ReadLine()
            filter_backupset60 = kopie_einlesen.ReadLine()
            filter_backupset61 = kopie_einlesen.ReadLine()
            filter_backupset62 = kopie_einlesen.ReadLine()
            filter_backupset63 = kopie_einlesen.ReadLine()
            filter_backupset64 = kopie_einlesen.ReadLine()
            filter_backupset65 = kopie_einlesen.ReadLine()
            filter_backupset66 = kopie_einlesen.ReadLine()
            filter_backupset67 = kopie_einlesen.ReadLine()
            filter_backupset68 = kopie_einlesen.ReadLine()
            filter_backupset69 = kopie_einlesen.ReadLine()
            filter_backupset70 = kopie_einlesen.ReadLine()
            filter_backupset71 = kopie_einlesen.ReadLine()
            filter_backupset72 = kopie_einlesen.ReadLine()
            filter_backupset73 = kopie_einlesen.ReadLine()
            filter_backupset74 = kopie_einlesen.ReadLine()
            filter_backupset75 = kopie_einlesen.ReadLine()
            filter_backupset76 = kopie_einlesen.ReadLine()
            filter_backupset77 = kopie_einlesen.ReadLine()
            filter_backupset78 = kopie_einlesen.ReadLine()
            filter_backupset79 = kopie_einlesen.ReadLine()
            filter_backupset80 = kopie_einlesen.ReadLine()
            filter_backupset81 = kopie_einlesen.ReadLine()
            filter_backupset82 = kopie_einlesen.ReadLine()
            filter_backupset83 = kopie_einlesen.ReadLine()
            filter_backupset84 = kopie_einlesen.ReadLine()
            filter_backupset85 = kopie_einlesen.ReadLine()
            filter_backupset86 = kopie_einlesen.ReadLine()
            filter_backupset87 = kopie_einlesen.ReadLine()
            filter_backupset88 = kopie_einlesen.ReadLine()
            filter_backupset89 = kopie_einlesen.ReadLine()
            filter_backupset90 = kopie_einlesen.ReadLine()
            filter_backupset91 = kopie_einlesen.ReadLine()
            filter_backupset92 = kopie_einlesen.ReadLine()
            filter_backupset93 = kopie_einlesen.ReadLine()
            filter_backupset94 = kopie_einlesen.ReadLine()
            filter_backupset95 = kopie_einlesen.ReadLine()
            filter_backupset96 = kopie_einlesen.ReadLine()
            filter_backupset97 = kopie_einlesen.ReadLine()
            filter_backupset98 = kopie_einlesen.ReadLine()
            filter_backupset99 = kopie_einlesen.ReadLine()
            filter_backupset100 = kopie_einlesen.ReadLine()
            filter_backupset101 = kopie_einlesen.ReadLine()
            filter_backupset102 = kopie_einlesen.ReadLine()
            filter_backupset103 = kopie_einlesen.ReadLine()
            filter_backupset104 = kopie_einlesen.ReadLine()
            filter_backupset105 = kopie_einlesen.ReadLine()
            filter_backupset106 = kopie_einlesen.ReadLine()
            filter_backupset107 = kopie_einlesen.ReadLine()
            filter_backupset108 = kopie_einlesen.ReadLine()
            filter_backupset109 = kopie_einlesen.ReadLine()
            filter_backupset110 = kopie_einlesen.ReadLine()
            filter_backupset111 = kopie_einlesen.ReadLine()
            filter_backupset112 = kopie_einlesen.ReadLine()
            filter_backupset113 = kopie_einlesen.ReadLine()
            kopie_einlesen.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the 33 lines of "Config_" plus the set name into config_backupset1 to 33, with line n
    ''' going into variable n.
    ''' </summary>
    Public Sub ConfigBackupRead(Optional ByVal Backupsetname As String = Nothing)
        If Backupsetname Is Nothing Then Backupsetname = Label6.Text
        If Not File.Exists(Application.StartupPath + "\Config_" + Backupsetname) Then
            ' A missing file is created with 33 default lines: 1 "False", 4 "Normal", 25 and 30
            ' "True", 26 to 29 and 31 to 33 "False", and all others empty. They are then read
            ' like an existing file, so no value of the set read before stays in place.
            Dim ConfigBackup_auslesen As StreamWriter = File.CreateText(Application.StartupPath + "\Config_" + Backupsetname)
            ConfigBackup_auslesen.WriteLine("False")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("Normal")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("")
            ConfigBackup_auslesen.WriteLine("True")
            ConfigBackup_auslesen.WriteLine("False")
            ConfigBackup_auslesen.WriteLine("False")
            ConfigBackup_auslesen.WriteLine("False")
            ConfigBackup_auslesen.WriteLine("False")
            ConfigBackup_auslesen.WriteLine("True")
            ConfigBackup_auslesen.WriteLine("False")
            ConfigBackup_auslesen.WriteLine("False")
            ConfigBackup_auslesen.WriteLine("False")
            ' The writer is closed before the recursive call so the new lines reach the disk and
            ' the file can be opened again for reading.
            ConfigBackup_auslesen.Close()
            ' Passes the name on, so the second call reads the file just written and does not look
            ' at Label6 again.
            ConfigBackupRead(Backupsetname)
        Else
            Dim ConfigBackup_auslesen As StreamReader = New StreamReader(Application.StartupPath + "\Config_" + Backupsetname)
            ' A config file shorter than 33 lines leaves the remaining variables Nothing.
            config_backupset1 = ConfigBackup_auslesen.ReadLine()
            config_backupset2 = ConfigBackup_auslesen.ReadLine()
            config_backupset3 = ConfigBackup_auslesen.ReadLine()
            config_backupset4 = ConfigBackup_auslesen.ReadLine()
            config_backupset5 = ConfigBackup_auslesen.ReadLine()
            config_backupset6 = ConfigBackup_auslesen.ReadLine()
            config_backupset7 = ConfigBackup_auslesen.ReadLine()
            config_backupset8 = ConfigBackup_auslesen.ReadLine()
            config_backupset9 = ConfigBackup_auslesen.ReadLine()
            config_backupset10 = ConfigBackup_auslesen.ReadLine()
            config_backupset11 = ConfigBackup_auslesen.ReadLine()
            config_backupset12 = ConfigBackup_auslesen.ReadLine()
            config_backupset13 = ConfigBackup_auslesen.ReadLine()
            config_backupset14 = ConfigBackup_auslesen.ReadLine()
            config_backupset15 = ConfigBackup_auslesen.ReadLine()
            config_backupset16 = ConfigBackup_auslesen.ReadLine()
            config_backupset17 = ConfigBackup_auslesen.ReadLine()
            config_backupset18 = ConfigBackup_auslesen.ReadLine()
            config_backupset19 = ConfigBackup_auslesen.ReadLine()
            config_backupset20 = ConfigBackup_auslesen.ReadLine()
            config_backupset21 = ConfigBackup_auslesen.ReadLine()
            config_backupset22 = ConfigBackup_auslesen.ReadLine()
            config_backupset23 = ConfigBackup_auslesen.ReadLine()
            config_backupset24 = ConfigBackup_auslesen.ReadLine()
            config_backupset25 = ConfigBackup_auslesen.ReadLine()
            config_backupset26 = ConfigBackup_auslesen.ReadLine()
            config_backupset27 = ConfigBackup_auslesen.ReadLine()
            config_backupset28 = ConfigBackup_auslesen.ReadLine()
            config_backupset29 = ConfigBackup_auslesen.ReadLine()
            config_backupset30 = ConfigBackup_auslesen.ReadLine()
            config_backupset31 = ConfigBackup_auslesen.ReadLine()
            config_backupset32 = ConfigBackup_auslesen.ReadLine()
            config_backupset33 = ConfigBackup_auslesen.ReadLine()
            ConfigBackup_auslesen.Close()
        End If
    End Sub

    ''' <summary>
    ''' The dialog result is not checked: after a cancel, SelectedPath still holds the earlier
    ''' choice or is empty. Only the text decides the box's state.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FolderBrowserDialog1.Description = "Wählen Sie für das aktuelle Backupset das Quell - Laufwerk oder den Ordner aus."
        FolderBrowserDialog1.ShowDialog()
        QuellTextBox1.Text = FolderBrowserDialog1.SelectedPath
        If QuellTextBox1.Text = "" Then
            QuellTextBox1.BackColor = Color.LightGray
            QuellTextBox1.Enabled = False
        Else
            QuellTextBox1.BackColor = Color.White
            QuellTextBox1.Enabled = True
            ' The tooltip shows the full path, which may not fit in the box.
            ToolTip1.SetToolTip(QuellTextBox1, QuellTextBox1.Text)
        End If
    End Sub

    ''' <summary>
    ''' Works like Button1_Click for the target path, using FolderBrowserDialog2 and ZielTextBox2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FolderBrowserDialog2.Description = "Wählen Sie für den Synchronisationsauftrag das Ziel - Laufwerk oder den Ordner aus."
        FolderBrowserDialog2.ShowDialog()
        ZielTextBox2.Text = FolderBrowserDialog2.SelectedPath
        If ZielTextBox2.Text = "" Then
            ZielTextBox2.BackColor = Color.LightGray
            ZielTextBox2.Enabled = False
        Else
            ZielTextBox2.BackColor = Color.White
            ZielTextBox2.Enabled = True
            ToolTip1.SetToolTip(ZielTextBox2, ZielTextBox2.Text)
        End If
    End Sub

    ''' <summary>
    ''' Updates the selected row's icon to match its check state and rewrites its line in the job
    ''' file. The icon stays in its pair: 2 or 3 stays in 2/3 (checked 2, unchecked 3), and anything
    ''' else goes to 0/1 (checked 0, unchecked 1).
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        On Error Resume Next

        Dim index As Integer
        Dim linecount As Integer
        Dim item As String
        Dim results() As String
        ' The count becomes a string, and an empty list is caught by comparing it with "0".
        Dim listitemcount As String = ListView1.Items.Count()
        If listitemcount = "0" Then
            Label9.Text = ""
            Exit Sub
        End If

        If (ListView1.SelectedItems(0).ImageIndex = 2) Or (ListView1.SelectedItems(0).ImageIndex = 3) Then
            If ListView1.SelectedItems(0).Checked = False Then
                ListView1.SelectedItems(0).ImageIndex = 3
            Else
                ListView1.SelectedItems(0).ImageIndex = 2
            End If
        Else
            If ListView1.SelectedItems(0).Checked = False Then
                ListView1.SelectedItems(0).ImageIndex = 1
            Else
                ListView1.SelectedItems(0).ImageIndex = 0
            End If
        End If

        index = ListView1.SelectedItems(0).Index
        linecount = index + 1
        Dim auslesen_3 As StreamReader = New StreamReader(Label8.Text)
        ' Reads forward until line linecount is in item. Selecting row 2 reads three lines and
        ' keeps the third.
        For index = 1 To linecount
            item = auslesen_3.ReadLine()
        Next
        auslesen_3.Close()
        results = Split(item, ";")
        Dim NewText = ListView1.SelectedItems(0).Checked
        ' Writes back only the first three fields plus the check state. For example "A;B;C;False"
        ' on a newly checked row becomes "A;B;C;True", and any field after the third is dropped.
        ChangeLine(Label8.Text, linecount, results(0) + ";" + results(1) + ";" + results(2) + ";" & NewText)
        Label9.Text = results(0) + ";" + results(1) + ";" + results(2) + ";" + ListView1.SelectedItems(0).Checked.ToString
    End Sub

    ''' <summary>
    ''' Repeats the icon update and line rewrite of ListView1_Click for the selected row when the
    ''' list's cursor changes.
    ''' </summary>
    Private Sub ListView1_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.CursorChanged
        On Error Resume Next

        Dim index As Integer
        Dim linecount As Integer
        Dim item As String
        Dim results() As String
        Dim listitemcount As String = ListView1.Items.Count()
        If listitemcount = "0" Then
            Label9.Text = ""
            Exit Sub
        End If

        If (ListView1.SelectedItems(0).ImageIndex = 2) Or (ListView1.SelectedItems(0).ImageIndex = 3) Then
            If ListView1.SelectedItems(0).Checked = False Then
                ListView1.SelectedItems(0).ImageIndex = 3
            Else
                ListView1.SelectedItems(0).ImageIndex = 2
            End If
        Else
            If ListView1.SelectedItems(0).Checked = False Then
                ListView1.SelectedItems(0).ImageIndex = 1
            Else
                ListView1.SelectedItems(0).ImageIndex = 0
            End If
        End If

        index = ListView1.SelectedItems(0).Index
        linecount = index + 1
        Dim auslesen_3 As StreamReader = New StreamReader(Label8.Text)
        For index = 1 To linecount
            item = auslesen_3.ReadLine()
        Next
        auslesen_3.Close()
        results = Split(item, ";")
        Dim NewText = ListView1.SelectedItems(0).Checked
        ChangeLine(Label8.Text, linecount, results(0) + ";" + results(1) + ";" + results(2) + ";" & NewText)
        Label9.Text = results(0) + ";" + results(1) + ";" + results(2) + ";" + ListView1.SelectedItems(0).Checked.ToString
    End Sub

    ''' <summary>
    ''' Works from e.Item and not from the selection, so a row whose box is toggled without being
    ''' selected still gets its icon and file line updated.
    ''' </summary>
    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        On Error Resume Next

        Dim index As Integer
        Dim linecount As Integer
        Dim item As String
        Dim results() As String
        Dim listitemcount As String = ListView1.Items.Count()
        ' Unlike the click handler, an empty list leaves Label9 unchanged here.
        If listitemcount = "0" Then
            Exit Sub
        End If

        If (e.Item.ImageIndex = 2) Or (e.Item.ImageIndex = 3) Then
            If e.Item.Checked = False Then
                e.Item.ImageIndex = 3
            Else
                e.Item.ImageIndex = 2
            End If
        Else
            If e.Item.Checked = False Then
                e.Item.ImageIndex = 1
            Else
                e.Item.ImageIndex = 0
            End If
        End If

        index = e.Item.Index
        linecount = index + 1
        Dim auslesen_3 As StreamReader = New StreamReader(Label8.Text)
        For index = 1 To linecount
            item = auslesen_3.ReadLine()
        Next
        auslesen_3.Close()
        results = Split(item, ";")
        Dim NewText = e.Item.Checked
        ChangeLine(Label8.Text, linecount, results(0) + ";" + results(1) + ";" + results(2) + ";" & NewText)
        Label9.Text = results(0) + ";" + results(1) + ";" + results(2) + ";" + e.Item.Checked.ToString
    End Sub

    ''' <summary>
    ''' Exits first when nothing is selected, because a change of selection can also fire while no
    ''' row is selected. The line is written back before the icon and Label10 are set.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next

        Dim listitemcount As String = ListView1.Items.Count()

        Dim index As Integer
        Dim linecount As Integer
        Dim item As String
        Dim results() As String
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        index = ListView1.SelectedItems(0).Index
        linecount = index + 1
        Dim auslesen_3 As StreamReader = New StreamReader(Label8.Text)
        For index = 1 To linecount
            item = auslesen_3.ReadLine()
        Next
        auslesen_3.Close()
        results = Split(item, ";")
        Dim NewText = ListView1.SelectedItems(0).Checked
        ChangeLine(Label8.Text, linecount, results(0) + ";" + results(1) + ";" + results(2) + ";" & NewText)
        Label9.Text = results(0) + ";" + results(1) + ";" + results(2) + ";" + ListView1.SelectedItems(0).Checked.ToString
        If listitemcount = "0" Then
            Exit Sub
        End If

        If (ListView1.SelectedItems(0).ImageIndex = 2) Or (ListView1.SelectedItems(0).ImageIndex = 3) Then
            If ListView1.SelectedItems(0).Checked = False Then
                ListView1.SelectedItems(0).ImageIndex = 3
                Label10.Enabled = False
                ' For "A;B;C;False" Label10 reads "B A C" and is disabled. A checked row gives the
                ' same text, but enabled.
                Label10.Text = results(1) + " " + results(0) + " " + results(2)
            Else
                ListView1.SelectedItems(0).ImageIndex = 2
                Label10.Enabled = True
                Label10.Text = results(1) + " " + results(0) + " " + results(2)
            End If
        Else
            If ListView1.SelectedItems(0).Checked = False Then
                ListView1.SelectedItems(0).ImageIndex = 1
                Label10.Enabled = False
                Label10.Text = results(1) + " " + results(0) + " " + results(2)
            Else
                ListView1.SelectedItems(0).ImageIndex = 0
                Label10.Enabled = True
                Label10.Text = results(1) + " " + results(0) + " " + results(2)
            End If
        End If
        ' Refreshes the tooltip so the full Label10 text can be read on hover.
        ToolTip1.SetToolTip(Label10, Label10.Text)
    End Sub

    ''' <summary>
    ''' Clears both paths and both info labels before showing frmStartmenu and closing this form.
    ''' </summary>
    Private Sub ZurückZumStartmenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückZumStartmenuToolStripMenuItem.Click
        QuellTextBox1.Enabled = False
        ZielTextBox2.Enabled = False
        QuellTextBox1.BackColor = Color.LightGray
        ZielTextBox2.BackColor = Color.LightGray
        QuellTextBox1.Text = ""
        ZielTextBox2.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        frmStartmenu.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the closing events of any open form.
    ''' </summary>
    Private Sub ProgrammBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Resets the paths and labels as the start-menu command does. It then sets frmProgress up as a
    ''' borderless, centred, topmost window with a fixed height of 190 and the frmBackup_bild1
    ''' background. This form is hidden rather than closed, and frmAbout is shown with "frmBackup"
    ''' written into its Label1.
    ''' </summary>
    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        QuellTextBox1.Enabled = False
        ZielTextBox2.Enabled = False
        QuellTextBox1.BackColor = Color.LightGray
        ZielTextBox2.BackColor = Color.LightGray
        QuellTextBox1.Text = ""
        ZielTextBox2.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        frmProgress.Show()
        frmProgress.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = Windows.Forms.BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Programm-Information wird gestartet, bitte warten..."
        frmProgress.Text = "Programm-Information wird gestartet..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        Me.Visible = False
        frmAbout.Show()
        frmAbout.Label1.Text = "frmBackup"
    End Sub

    ''' <summary>
    ''' Empties the list and truncates the Label8 file to zero length, so list and file stay
    ''' row-for-line aligned.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ListView1.Items.Clear()
        Dim kopie_einlesen As StreamWriter = File.CreateText(Label8.Text)
        kopie_einlesen.Close()
    End Sub

    ''' <summary>
    ''' Does the same as Button4_Click from the menu: it clears both the list and the job file.
    ''' </summary>
    Private Sub AlleEinträgeLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleEinträgeLöschenToolStripMenuItem.Click
        ListView1.Items.Clear()
        Dim kopie_einlesen As StreamWriter = File.CreateText(Label8.Text)
        kopie_einlesen.Close()
    End Sub
End Class
