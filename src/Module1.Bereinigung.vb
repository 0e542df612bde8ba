Option Compare Text

Imports GarvaVio.Werkzeuge
Imports System.Management
Imports System.Net
Imports System.Xml
Imports System.Xml.XPath
Imports System.IO
Imports System.Reflection
Imports Ionic.Zip

Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.Security.Principal


Partial Module Module1


#Region "Bereinigung"
    ' löscht alle Dateien von einer Datei und geht gleich in die Unterverzeichnisse
    Public Sub deleteDirectory(ByVal directoryPath As String)

        ' Deletes the folder's own files first, then each subfolder tree through
        ' deletesubdirectory, and the folder itself last. dInfo.Delete is not recursive, so it
        ' succeeds only because the steps before it emptied the folder. The folder is kept when
        ' its path matches Backupverzeichnis_Ziel_modul after any trailing "\" or "/" is trimmed.
        ' Under Option Compare Text the test ignores case, so "E:\Backup\" and "e:\backup" match.
        ' Appending "" turns a Nothing setting into an empty string before TrimEnd. The test
        ' covers only directoryPath itself. No exception is caught, so a failing delete stops the
        ' walk and leaves the tree partly removed.
        Dim dInfo As New DirectoryInfo(directoryPath)

        'If the directory does exist.                             
        If (dInfo.Exists = True) Then

            'Delete all the files in the directory.              
            deleteAllFilesInDirectory(dInfo)

            'Go through the subdirectories on this folder.       
            For Each sDirectory As DirectoryInfo In dInfo.GetDirectories()

                ' The whole subtree is removed first. The counter and the log entry follow only
                ' when that call returns without an exception, so every logged folder is already
                ' gone.
                deletesubdirectory(sDirectory)
                ' Each direct subfolder is counted here, and deeper folders are counted inside
                ' deletesubdirectory. Every removed folder below directoryPath is therefore
                ' counted once, and directoryPath itself is never counted.
                zählerVerzeichnisBereinigung += 1
                ' The log is named after the backup set in Parameter1, without folder or
                ' extension. For example, "C:\Sets\Weekly.cfg" gives log_Weekly.txt next to the
                ' program.
                Dim DateinameOhneErweiterung As String = Path.GetFileNameWithoutExtension(Parameter1)
                datei_schreiben(Application.StartupPath & "\log_" & DateinameOhneErweiterung & ".txt", "Bereinigung: Verzeichnis gelöscht (Bereinigt); " & sDirectory.FullName.ToString)
            Next


            'Make sure that it doesn't delete the backup target folder
            If dInfo.FullName.TrimEnd("\"c, "/"c) = (Backupverzeichnis_Ziel_modul & "").TrimEnd("\"c, "/"c) Then

            Else


                'Delete the sub-directory folder

                dInfo.Delete()

            End If

        End If

        Return
    End Sub

    ''' <summary>
    ''' Same walk as deleteDirectory, for a scheduled run. It calls the Planer helpers and names the
    ''' log after line_1_planer, the backup set that PlanerSetRead loads from set_planer.set. Both
    ''' variants add to the same zählerVerzeichnisBereinigung and zählerDateienBereinigung counters
    ''' and the same frmStatus controls, and both keep the Backupverzeichnis_Ziel_modul folder.
    ''' </summary>
    Public Sub deleteDirectoryPlaner(ByVal directoryPath As String)

        Dim dInfo As New DirectoryInfo(directoryPath)

        'If the directory does exist.                             
        If (dInfo.Exists = True) Then

            'Delete all the files in the directory.              
            deleteAllFilesInDirectoryPlaner(dInfo)

            'Go through the subdirectories on this folder.       
            For Each sDirectory As DirectoryInfo In dInfo.GetDirectories()

                ' Recursing into the Planer variant keeps the whole subtree logging under
                ' line_1_planer.
                deletesubdirectoryPlaner(sDirectory)
                zählerVerzeichnisBereinigung += 1
                Dim DateinameOhneErweiterung As String = Path.GetFileNameWithoutExtension(line_1_planer)
                datei_schreiben(Application.StartupPath & "\log_" & DateinameOhneErweiterung & ".txt", "Bereinigung: Verzeichnis gelöscht (Bereinigt); " & sDirectory.FullName.ToString)
            Next


            'Make sure that it doesn't delete the backup target folder
            If dInfo.FullName.TrimEnd("\"c, "/"c) = (Backupverzeichnis_Ziel_modul & "").TrimEnd("\"c, "/"c) Then

            Else


                'Delete the sub-directory folder

                dInfo.Delete()

            End If

        End If

        Return
    End Sub
    ' Löscht alle Dateien in einem Ordner
    Private Sub deleteAllFilesInDirectory(ByVal dInfo As DirectoryInfo)
        'Define local variables.
        Dim fiArray() As FileInfo = dInfo.GetFiles()
        ' GetFiles takes one snapshot of the files directly in dInfo; subfolders are left to the
        ' caller. Each file is made writable, deleted and then reported through a ListBox8 entry,
        ' one step of ProgressBar2, zählerDateienBereinigung and a log line. Setting Value above
        ' ProgressBar2.Maximum throws, so Maximum must cover every file deleted in the whole
        ' cleanup. The first failure propagates, and the files after it stay.
        Dim finfo As FileInfo


        'Rescors through each file in the folder.
        For Each finfo In fiArray
            ' This runs before Delete because FileInfo.Delete refuses a read-only file.
            RemoveWriteProtection(finfo.FullName)
            'Delete the file.
            finfo.Delete()
            ' The report comes after Delete, so the list, the bar and the counter show only files
            ' that are really gone.
            frmStatus.ListBox8.Items.Add("Bereinigung - Datei gelöscht: " & finfo.FullName.ToString)
            frmStatus.ProgressBar2.Value += 1
            zählerDateienBereinigung += 1
            Dim DateinameOhneErweiterung As String = Path.GetFileNameWithoutExtension(Parameter1)
            datei_schreiben(Application.StartupPath & "\log_" & DateinameOhneErweiterung & ".txt", "Bereinigung: Datei gelöscht (Bereinigt); " & finfo.FullName.ToString)
        Next

        Return
    End Sub
    ' Löscht alle Dateien in einem Ordner
    Private Sub deleteAllFilesInDirectoryPlaner(ByVal dInfo As DirectoryInfo)
        'Define local variables.
        Dim fiArray() As FileInfo = dInfo.GetFiles()
        ' Planer twin of deleteAllFilesInDirectory. Only the log file differs: it is named from
        ' line_1_planer instead of Parameter1.
        Dim finfo As FileInfo


        'Rescors through each file in the folder.
        For Each finfo In fiArray
            RemoveWriteProtection(finfo.FullName)
            'Delete the file.
            finfo.Delete()
            frmStatus.ListBox8.Items.Add("Bereinigung - Datei gelöscht: " & finfo.FullName.ToString)
            frmStatus.ProgressBar2.Value += 1
            zählerDateienBereinigung += 1
            Dim DateinameOhneErweiterung As String = Path.GetFileNameWithoutExtension(line_1_planer)
            datei_schreiben(Application.StartupPath & "\log_" & DateinameOhneErweiterung & ".txt", "Bereinigung: Datei gelöscht (Bereinigt); " & finfo.FullName.ToString)
        Next

        Return
    End Sub

    ' Geht ins Unterverzeichnis und löscht es
    Private Sub deletesubdirectory(ByVal subDirectory As DirectoryInfo)

        'If the directory does exist.                             
        If (subDirectory.Exists = True) Then

            'Delete all files in the folder.                     
            deleteAllFilesInDirectory(subDirectory)

            'For each directory in the folder.                   
            For Each sDirectory As DirectoryInfo In subDirectory.GetDirectories()

                'First process all of the files inside of that directory.	    		
                deletesubdirectory(sDirectory)
                ' The folder's files go first, then each child subtree depth first, then the
                ' folder itself with a non-recursive Delete. That Delete works only because
                ' everything inside is already gone. A child is counted and logged only after its
                ' recursive call returns, and no level catches an exception.
                zählerVerzeichnisBereinigung += 1
                Dim DateinameOhneErweiterung As String = Path.GetFileNameWithoutExtension(Parameter1)
                datei_schreiben(Application.StartupPath & "\log_" & DateinameOhneErweiterung & ".txt", "Bereinigung: Verzeichnis gelöscht (Bereinigt); " & sDirectory.FullName.ToString)
            Next

            'Then delete the directory.
            subDirectory.Delete()

        End If

        Return
    End Sub

    ' Geht ins Unterverzeichnis und löscht es
    Private Sub deletesubdirectoryPlaner(ByVal subDirectory As DirectoryInfo)

        'If the directory does exist.                             
        If (subDirectory.Exists = True) Then

            'Delete all files in the folder.                     
            deleteAllFilesInDirectoryPlaner(subDirectory)

            'For each directory in the folder.                   
            For Each sDirectory As DirectoryInfo In subDirectory.GetDirectories()

                'First process all of the files inside of that directory.	    		
                deletesubdirectoryPlaner(sDirectory)
                ' Planer twin of deletesubdirectory. The recursion and the log names stay on
                ' line_1_planer.
                zählerVerzeichnisBereinigung += 1
                Dim DateinameOhneErweiterung As String = Path.GetFileNameWithoutExtension(line_1_planer)
                datei_schreiben(Application.StartupPath & "\log_" & DateinameOhneErweiterung & ".txt", "Bereinigung: Verzeichnis gelöscht (Bereinigt); " & sDirectory.FullName.ToString)
            Next

            'Then delete the directory.
            subDirectory.Delete()

        End If

        Return
    End Sub
    ''' <summary>
    ''' Reads one WMI property through System.Management. GetInstances lists every instance of the
    ''' class, and the first instance whose value converts to text wins. A property that is Nothing
    ''' makes ToString throw; the empty Catch then skips that instance and the loop tries the next.
    ''' With no instance or no usable value the result stays "". Errors from the class lookup or the
    ''' enumeration are not caught here.
    ''' </summary>
    Private Function Identifier(ByVal wmiClass As String, ByVal wmiProperty As String) As String
        Dim result As String = ""
        Dim mc as ManagementClass = New ManagementClass(wmiClass)
        Dim moc as ManagementObjectCollection = mc.GetInstances()
        For Each mo as ManagementObject in moc

            If result = "" Then
                Try
                    ' Exit For ends the search at the first successful read, even when the text it
                    ' gives is empty.
                    result = mo(wmiProperty).ToString()
                    Exit For
                Catch
                End Try
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Builds a machine key from WMI. It takes the processor UniqueId, or ProcessorId when that is
    ''' empty, then adds "-" and the Signature of the first disk drive that yields one. For example,
    ''' "ABC" and "123" give "ABC-123"; when nothing can be read, the result is "-".
    ''' </summary>
    Public Function GenerateUniqueComputerID() As String
        Dim uid As String = Identifier("Win32_Processor", "UniqueId")
        If uid = "" Then uid = Identifier("Win32_Processor", "ProcessorId")
        Return uid & "-" & Identifier("Win32_DiskDrive", "Signature")
    End Function

    ''' <summary>
    ''' Sends one request with the system proxy and the current user's credentials. It returns True
    ''' when any response arrives and reads nothing of the body. GetResponse throws for HTTP error
    ''' statuses such as 404, and a URI that is not http or https fails the implicit cast to
    ''' HttpWebRequest. Both cases end in False, as do timeouts and name-resolution errors.
    ''' </summary>
    Public Function IsURLAvail(ByVal sURL As String) As Boolean
        Dim objHttpRequest As HttpWebRequest
        Dim objHttpResponse As WebResponse

        Try
            objHttpRequest = WebRequest.Create(sURL)
            With objHttpRequest
                .Proxy = WebRequest.DefaultWebProxy
                .Credentials = CredentialCache.DefaultCredentials
            End With
            objHttpResponse = objHttpRequest.GetResponse()
            objHttpResponse.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Ergebnis [true, false]
    Public Function LizenzOnlineAbfrage(ByVal usernameText As String, ByVal passwordText As String, ByVal emailText As String, ByVal LizenznummerText As String, ByRef LizenzOnlineAbfrageOutput As Boolean) As String
        ' Waits until the page has loaded by pumping window messages with DoEvents, so other UI
        ' events can run in the meantime. LizenzOnlineAbfrageOutput becomes False when the page
        ' text holds any of the four "does not exist" markers, and True for any other text.
        ' String.Contains compares ordinally, so Option Compare Text does not make these checks
        ' case-insensitive.
        Dim wbPlayer As New WebBrowser()
        wbPlayer.Navigate("http://www.license-server.example/garvavio_login.php?username=" & usernameText & "&password=" & passwordText & "&email=" & emailText & "&Lizenznummer=" & LizenznummerText & "")
        While wbPlayer.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While

        If (wbPlayer.DocumentText.Contains("User does not exist") Or wbPlayer.DocumentText.Contains("password does not exist") Or wbPlayer.DocumentText.Contains("email does not exist") Or wbPlayer.DocumentText.Contains("Lizenznummer does not exist")) Then
            LizenzOnlineAbfrageOutput = False
        Else
            LizenzOnlineAbfrageOutput = True
        End If


    End Function

    ''' <summary>
    ''' ComputerID is refreshed on every call, even when no license file exists. lizenz.dat next to
    ''' the program holds four lines in this order: email, user name, license number, password. A
    ''' shorter file leaves the missing fields Nothing. The output flag is True whenever the file
    ''' exists, whatever it contains; the values themselves are not checked here.
    ''' </summary>
    Public Function LizenzDateiAbfrage(ByRef LizenzDateiAbfrageOutput As Boolean) As String
        ComputerID = GenerateUniqueComputerID()
        Dim FilePath As String = Application.StartupPath & "\lizenz.dat"
        If File.Exists(FilePath) = False Then
            LizenzDateiAbfrageOutput = False
            Exit Function
        End If
        Dim SR As New StreamReader(FilePath)
        LizenzDateiAbfrageOutput = True
        Lizenz_Email = SR.ReadLine()
        Lizenz_Username = SR.ReadLine()
        Lizenz_Lizenznummer = SR.ReadLine()
        Lizenz_Passwort = SR.ReadLine()
        SR.Close()
    End Function

    ''' <summary>
    ''' Packs DirectoryPath into a password-protected console self-extractor and then empties the
    ''' folder. AddDirectory stores the entries under a folder of the same name, so "D:\Data" is
    ''' stored under "Data". With a trailing separator, GetFileName gives "" and the entries land at
    ''' the archive root. The Using block ends before any deletion, so a failing save throws before
    ''' any source file is touched.
    ''' </summary>
    Public Sub ZipExePack(ByVal DirectoryPath As String, ByVal password As String, ByVal FileExeArchivPath As String)
        Using zip As ZipFile = New ZipFile()
            zip.Password = password
            zip.AddDirectory(DirectoryPath, Path.GetFileName(DirectoryPath))
            zip.Comment = "This will be embedded into a self-extracting console-based exe"
            zip.SaveSelfExtractor(FileExeArchivPath, SelfExtractorFlavor.ConsoleApplication)
        End Using

        Dim DeleteFile As String

        ' Top-level files are deleted, except the archive itself when it was saved inside
        ' DirectoryPath. Under Option Compare Text this path comparison also ignores case.
        For Each DeleteFile In Directory.GetFiles(DirectoryPath)
            If DeleteFile.Replace("\", "/") = FileExeArchivPath.Replace("\", "/") Then Continue For ' Pfade mit "\" oder "/" (Mono) gleich vergleichen
            System.IO.File.Delete(DeleteFile)
        Next

        For Each DeleteFile In Directory.GetFiles(DirectoryPath)
            If DeleteFile.Replace("\", "/") = FileExeArchivPath.Replace("\", "/") Then Continue For ' Pfade mit "\" oder "/" (Mono) gleich vergleichen
            System.IO.File.Delete(DeleteFile)
        Next
        ' Subfolders go last; the folder itself and the archive stay.
        DeleteAllSubfolders(DirectoryPath)
    End Sub

    ' Erstellt ZIP 
    Public Sub ZipPack()
        ' All inputs come from module fields: ZipPackDirectoryPath, ZipPackArchivPathName as the
        ' folder name inside the archive, ZipPackPasswort and ZipPackDestinationFile, which must
        ' be set first. A failure while packing is written to the standard error stream and the
        ' Sub returns before anything is deleted, so the sources survive a failed archive.
        Try
            Using zip As ZipFile = New ZipFile()
                zip.Password = ZipPackPasswort
                zip.AddDirectory(ZipPackDirectoryPath, ZipPackArchivPathName)
                zip.Save(ZipPackDestinationFile)
            End Using
        Catch exc1 As Exception
            Console.Error.WriteLine("exception: {0}", exc1.ToString())
            Exit Sub
        End Try

        Dim DeleteFile As String

        ' Same delete pass as in ZipExePack: the top-level files except the archive, then the
        ' subfolders.
        For Each DeleteFile In Directory.GetFiles(ZipPackDirectoryPath)
            If DeleteFile.Replace("\", "/") = ZipPackDestinationFile.Replace("\", "/") Then Continue For ' Pfade mit "\" oder "/" (Mono) gleich vergleichen
            System.IO.File.Delete(DeleteFile)
        Next
        DeleteAllSubfolders(ZipPackDirectoryPath)
    End Sub
    ' Extrahiert ZIP Archiv 
    Public Sub ZipExtract()
        ' Any runtime error, such as a wrong password or a missing or damaged archive, jumps to
        ' foundError2 and sets PasswortZipFalsch to "1". A complete run sets it to "", so the
        ' caller can test the flag. Existing files in ZipPackDirectoryPath are overwritten without
        ' asking, and the archive is deleted only after extraction and logging have finished.
        On Error GoTo foundError2


        ' Collects the library's status messages per entry. They are shown in TextBox1 and
        ' appended to log_<NoFilextendZipLogFile>.txt.
        Dim sw As New System.IO.StringWriter()

        Using zip As ZipFile = ZipFile.Read(ZipPackDestinationFile)
            zip.Password = ZipPackPasswort
            zip.StatusMessageTextWriter = sw
            zip.ExtractAll(ZipPackDirectoryPath, ExtractExistingFileAction.OverwriteSilently)
            frmStatus.TextBox1.Text = sw.ToString()
            datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", sw.ToString())
        End Using

        Dim DeleteFile As String

        If System.IO.File.Exists(ZipPackDestinationFile) Then
            System.IO.File.Delete(ZipPackDestinationFile)
        End If
        PasswortZipFalsch = ""
        Exit Sub

foundError2:
        PasswortZipFalsch = "1"
    End Sub
    ''' <summary>
    ''' Parameter form of ZipPack. The same failure handling keeps the sources when packing fails.
    ''' </summary>
    Public Sub ZipPack_module(ByVal DirectoryPath As String, ByVal passwort As String, ByVal ArchivPathName As String, ByVal ZipDestinationFile As String)
        Try
            Using zip As ZipFile = New ZipFile()
                zip.Password = passwort
                zip.AddDirectory(DirectoryPath, ArchivPathName)
                zip.Save(ZipDestinationFile)
            End Using
        Catch exc1 As Exception
            Console.Error.WriteLine("exception: {0}", exc1.ToString())
            Exit Sub
        End Try

        Dim DeleteFile As String

        For Each DeleteFile In Directory.GetFiles(DirectoryPath)
            If DeleteFile.Replace("\", "/") = ZipDestinationFile.Replace("\", "/") Then Continue For ' Pfade mit "\" oder "/" (Mono) gleich vergleichen
            System.IO.File.Delete(DeleteFile)
        Next
        DeleteAllSubfolders(DirectoryPath)
    End Sub
    ' Extrahiert ZIP Archiv 
    Public Sub ZipExtract_module(ByVal ZipFilePath As String, ByVal ExtractDestinationPath As String, ByVal passwort As String)
        ' Parameter form of ZipExtract. It still reports through the shared PasswortZipFalsch flag
        ' and the NoFilextendZipLogFile log, and it deletes ZipFilePath after a successful
        ' extraction.
        On Error GoTo foundError2


        Dim sw As New System.IO.StringWriter()

        Using zip As ZipFile = ZipFile.Read(ZipFilePath)
            zip.Password = passwort
            zip.StatusMessageTextWriter = sw
            zip.ExtractAll(ExtractDestinationPath, ExtractExistingFileAction.OverwriteSilently)
            frmStatus.TextBox1.Text = sw.ToString()
            datei_schreiben(Application.StartupPath & "\log_" & NoFilextendZipLogFile & ".txt", sw.ToString())
        End Using

        Dim DeleteFile As String

        If System.IO.File.Exists(ZipFilePath) Then
            System.IO.File.Delete(ZipFilePath)
        End If
        PasswortZipFalsch = ""
        Exit Sub

foundError2:
        PasswortZipFalsch = "1"
    End Sub

    ''' <summary>
    ''' Removes every subfolder of directoryPath with its contents. Files lying directly in
    ''' directoryPath and the folder itself stay. Each child is processed recursively first and then
    ''' removed with a recursive Directory.Delete. Delete errors are swallowed, so a locked file
    ''' leaves its branch in place without any report. A missing directoryPath throws from GetFiles.
    ''' </summary>
    Public Sub DeleteAllSubfolders(ByVal directoryPath As String)

        Dim file As String
        For Each file In Directory.GetFiles(directoryPath)
            Try

            Catch
            End Try
        Next


        Dim subdirectory As String
        For Each subdirectory In Directory.GetDirectories(directoryPath)

            DeleteAllSubfolders(subdirectory)

            Try
                Directory.Delete(subdirectory, True)
            Catch
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Creates an empty sync_verlauf.txt next to the program when none exists; an existing file is
    ''' left unchanged.
    ''' </summary>
    Public Sub sync_verlauf_Write()
        If Not File.Exists(Application.StartupPath & "\sync_verlauf.txt") Then
            Dim Uhrzeit = Format(Date.Now, "HH:mm:ss")
            Dim Datum = Format(Date.Now, "dd.MM.yyyy")
            Dim sw As StreamWriter = File.CreateText(Application.StartupPath & "\sync_verlauf.txt")
            sw.Close()
        End If

    End Sub


    ''' <summary>
    ''' Refills Lv from a semicolon-separated text file, one row per line: the zero-based line
    ''' number first, then eight fields. Seven ";" are appended before Split so every line yields at
    ''' least eight parts. For example, "a;b" becomes "a;b;;;;;;;", which splits into nine parts and
    ''' gives a, b and six empty columns. Parts beyond the eighth are dropped. An empty file makes
    ''' UBound -1, so the loop never runs. A missing file leaves Lv empty without a message, and
    ''' read errors show in a message box.
    ''' </summary>
    Public Sub Listview_TextRead(ByVal Lv As ListView, ByVal sDateiRead As String)
        Lv.Items.Clear()
        Dim strZeile() As String
        Dim sepZeile() As String

        Try

            If My.Computer.FileSystem.FileExists(sDateiRead) = True Then
                sepZeile = IO.File.ReadAllLines(sDateiRead)

                For X As Integer = 0 To UBound(sepZeile)
                    strZeile = Split(sepZeile(X) & ";;;;;;;", ";")

                    Lv.Items.Add(CStr(X))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(0))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(1))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(2))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(3))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(4))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(5))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(6))
                    Lv.Items(Lv.Items.Count - 1).SubItems.Add(strZeile(7))
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "Info")
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Returns one of the _operation* codes, and exactly one of the four flag blocks matches each
    ''' flag pair. With neither flag, the folder is removed only when it is empty. With recursiv
    ''' alone, the whole tree is deleted, files included. With both flags, DeleteAllSubfolders runs
    ''' and then the tree is deleted. With deleteFiles alone, top-level files are removed, ignoring
    ''' failures, then the folder if nothing is left. Success or DirNotEmpty is decided afterwards
    ''' by whether the folder still exists. Exceptions from Directory.Delete are not caught.
    ''' </summary>
    Public Function deleteDirectory(ByVal directoryPath As String, ByVal recursiv As Boolean, ByVal deleteFiles As Boolean) As String
        Dim errCode As String = _operationFailed

        If (System.IO.Directory.Exists(directoryPath) = True) Then

            If (recursiv = False And deleteFiles = False) Then
                ' GetFileSystemEntries counts both files and folders. Directory.Delete with False
                ' would throw on a non-empty folder, so the count check avoids that and leaves the
                ' verdict to the Exists test below.
                If System.IO.Directory.GetFileSystemEntries(directoryPath).Length = 0 Then System.IO.Directory.Delete(directoryPath, False)

                If (System.IO.Directory.Exists(directoryPath) = True) Then
                    errCode = _operationDirNotEmpty
                Else
                    errCode = _operationSuccess
                End If
            End If

            If (recursiv = True And deleteFiles = False) Then
                System.IO.Directory.Delete(directoryPath, True)

                If (System.IO.Directory.Exists(directoryPath) = True) Then
                    errCode = _operationDirNotEmpty
                Else
                    errCode = _operationSuccess
                End If
            End If

            If (recursiv = True) Then

                If (deleteFiles = True) Then
                    ' Delete tree with files and dirs
                    Dim mydirectory As New DirectoryInfo(directoryPath)

                    DeleteAllSubfolders(directoryPath)
                    System.IO.Directory.Delete(directoryPath, True)

                    If (System.IO.Directory.Exists(directoryPath) = True) Then
                        errCode = _operationDirNotEmpty
                    Else
                        errCode = _operationSuccess
                    End If
                End If
            End If

            If (recursiv = False) Then
                If (deleteFiles = True) Then
                    ' Delete files
                    Dim file As String
                    For Each file In Directory.GetFiles(directoryPath)
                        Try
                            System.IO.File.Delete(file)
                        Catch
                        End Try
                    Next

                    ' Delete only files and not dirs
                    If System.IO.Directory.GetFileSystemEntries(directoryPath).Length = 0 Then System.IO.Directory.Delete(directoryPath, False)

                    If (System.IO.Directory.Exists(directoryPath) = True) Then
                        errCode = _operationDirNotEmpty
                    Else
                        errCode = _operationSuccess
                    End If
                End If
            End If

        Else
            errCode = _operationDirNotExist
        End If

        Return errCode

    End Function


    ''' <summary>
    ''' Writes Ordner\Name.lnk through the late-bound WScript.Shell COM object, which needs Option
    ''' Strict Off. The shortcut opens Datei in a normal window and takes the first icon of Datei
    ''' itself through ",0". It uses Arbeitsordner as its working directory. The saved shortcut
    ''' object is returned to the caller.
    ''' </summary>
    Public Function VerknüpfungErstellen(ByVal Datei As String, ByVal Ordner As String, ByVal Name As String, ByVal Arbeitsordner As String) As Object

        Dim Ausgabe As Object

        Dim oShell As Object = CreateObject("WScript.Shell")
        Ausgabe = oShell.CreateShortcut(Ordner & "\" & Name & ".lnk")
        Ausgabe.TargetPath = Datei
        Ausgabe.WindowStyle = 1
        Ausgabe.IconLocation = Datei & ",0"
        Ausgabe.WorkingDirectory = Arbeitsordner
        Ausgabe.Save()
        Return Ausgabe

    End Function


End Module
