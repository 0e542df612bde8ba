' Stand-in für My.Computer.FileSystem (Microsoft.VisualBasic.MyServices.FileSystemProxy): in Monos
' Visual-Basic-Laufzeit wirft DeleteFile(Datei, UIOption, RecycleOption) für eine vorhandene Datei
' DirectoryNotFoundException, und einen Papierkorb kennt sie nicht. Die Bereinigung (Module1.OrdnerkopieBereinigung.vb,
' Module1.OrdnerkopieBereinigungPlaner.vb) ruft es mit RecycleOption.SendToRecycleBin auf. Nur die Teile, die das Programm
' aufruft: DeleteFile mit dieser Überladung, Drives, FileExists und SpecialDirectories.Desktop
' (die letzten drei reichen an Microsoft.VisualBasic.FileIO weiter). SendToRecycleBin verschiebt
' die Datei in den Papierkorb des Desktops nach freedesktop.org ($XDG_DATA_HOME/Trash, sonst
' ~/.local/share/Trash): files/<Name> und info/<Name>.trashinfo mit dem ursprünglichen Pfad und
' dem Datum, so lässt sie sich wiederherstellen. Ist der Name dort schon vergeben, heißt sie
' <Name>.2.<Erw>, .3 usw. DeletePermanently löscht die Datei.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Namespace My

    ' Ergänzt die vom Compiler erzeugte Klasse My.MyComputer: FileSystem ist der Stand-in.
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem() As FileSystemProxy
            Get
                Return New FileSystemProxy
            End Get
        End Property
    End Class

    Friend Class FileSystemProxy

        Public ReadOnly Property Drives() As ObjectModel.ReadOnlyCollection(Of DriveInfo)
            Get
                Return Microsoft.VisualBasic.FileIO.FileSystem.Drives
            End Get
        End Property

        Public ReadOnly Property SpecialDirectories() As SpecialDirectoriesProxy
            Get
                Return New SpecialDirectoriesProxy
            End Get
        End Property

        Public Function FileExists(ByVal file As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(file)
        End Function

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As UIOption, ByVal recycle As RecycleOption)
            If recycle = RecycleOption.DeletePermanently Then
                IO.File.Delete(file)
                Return
            End If
            Dim datei As New FileInfo(file)
            Dim korb As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
            If String.IsNullOrEmpty(korb) Then korb = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local", "share")
            korb = Path.Combine(korb, "Trash")
            Directory.CreateDirectory(Path.Combine(korb, "files"))
            Directory.CreateDirectory(Path.Combine(korb, "info"))
            Dim name As String = datei.Name
            Dim n As Integer = 1
            Do While IO.File.Exists(Path.Combine(korb, "info", name & ".trashinfo")) OrElse IO.File.Exists(Path.Combine(korb, "files", name)) OrElse Directory.Exists(Path.Combine(korb, "files", name))
                n = n + 1
                name = Path.GetFileNameWithoutExtension(datei.Name) & "." & n & datei.Extension
            Loop
            ' Path= ist der URL-kodierte absolute Pfad, DeletionDate die Ortszeit als yyyy-MM-ddTHH:mm:ss.
            Using info As New StreamWriter(New FileStream(Path.Combine(korb, "info", name & ".trashinfo"), FileMode.CreateNew))
                info.Write("[Trash Info]" & vbLf & "Path=" & String.Join("/", Array.ConvertAll(datei.FullName.Split("/"c), AddressOf Uri.EscapeDataString)) & vbLf & "DeletionDate=" & Date.Now.ToString("s") & vbLf)
            End Using
            IO.File.Move(datei.FullName, Path.Combine(korb, "files", name))
        End Sub

    End Class

    ' My.Computer.FileSystem.SpecialDirectories: nur Desktop, das frmScriptsetting.vb aufruft.
    Friend Class SpecialDirectoriesProxy
        Public ReadOnly Property Desktop() As String
            Get
                Return Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop
            End Get
        End Property
    End Class

End Namespace
