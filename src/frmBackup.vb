Option Compare Text

Imports System.IO

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents VerlaufsprotokollToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button

    Public Backupverzeichnis_Ziel As String

#Region "Backup (Bereinigung)"
    ' Rekursives Löschen des Ziels
    Public Sub deleteDirectory(ByVal directoryPath As String)

        '   First get a DirectoryInfo object for the root.
        Dim root As DirectoryInfo = New DirectoryInfo(directoryPath)

        If root.Exists Then

            ' Remove files at the root level of directoryPath.
            deleteAllFilesInDirectory(root)

            ' Iterate through subdirectories of directoryPath.
            Dim subDirectory As DirectoryInfo
            For Each subDirectory In root.GetDirectories
                deletesubdirectory(subDirectory)
                ' Counted and logged only after the whole subtree is gone; deeper levels are
                ' counted inside deletesubdirectory, so each directory counts once.
                zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1
                Dim filename As String = Path.GetFileNameWithoutExtension(Label6.Text)
                datei_schreiben(Application.StartupPath & "\" & "log_" & filename & ".txt", "Bereinigung; Verzeichnis gelöscht; " & subDirectory.FullName.ToString)
            Next

            ' Hauptverzeichnis löschen
            If root.FullName.TrimEnd("\"c, "/"c) = Backupverzeichnis_Ziel.TrimEnd("\"c, "/"c) Then
            Else
                ' Option Compare Text makes the check above ignore case, and a trailing separator
                ' on either path does not count.
                root.Delete()
            End If

        End If

    End Sub

    Private Sub deletesubdirectory(ByVal subDirectory As DirectoryInfo)

        If subDirectory.Exists Then

            ' Files go first because Delete without the recursive flag fails on a directory that
            ' is not empty.
            deleteAllFilesInDirectory(subDirectory)
            Dim subsubDirectory As DirectoryInfo
            For Each subsubDirectory In subDirectory.GetDirectories

                deletesubdirectory(subsubDirectory)
                zählerVerzeichnisBereinigung = zählerVerzeichnisBereinigung + 1
                Dim filename As String = Path.GetFileNameWithoutExtension(Label6.Text)
                datei_schreiben(Application.StartupPath & "\" & "log_" & filename & ".txt", "Bereinigung; Verzeichnis gelöscht; " & subsubDirectory.FullName.ToString)
            Next

            ' Delete the current directory.
            subDirectory.Delete()

        End If
    End Sub

    Private Sub deleteAllFilesInDirectory(ByVal dInfo As DirectoryInfo)

        '   Delete files from the root of the directory
        Dim fInfos As FileInfo() = dInfo.GetFiles

        ' Iterate through the files at the root of the passed-in 
        ' reference and delete each file.
        Dim fInfo As FileInfo
        For Each fInfo In fInfos
            ' FileInfo.Delete fails on read-only files.
            RemoveWriteProtection(fInfo.FullName)
            fInfo.Delete()
            frmStatus.ListBox8.Items.Add("Bereinigung - Datei gelöscht: " & fInfo.FullName.ToString)
            ' ProgressBar2.Maximum must cover every deleted file, or setting Value throws.
            frmStatus.ProgressBar2.Value = frmStatus.ProgressBar2.Value + 1
            zählerDateienBereinigung = zählerDateienBereinigung + 1
            ' For Label6.Text "D:\Jobs\Daily.cfg" this gives log_Daily.txt in the startup folder.
            Dim filename As String = Path.GetFileNameWithoutExtension(Label6.Text)
            datei_schreiben(Application.StartupPath & "\" & "log_" & filename & ".txt", "Bereinigung: Datei gelöscht; " & fInfo.FullName.ToString)
        Next fInfo

    End Sub
#End Region
End Class
