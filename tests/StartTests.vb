Imports System.IO

''' <summary>
''' The start window's list must show only the Backupset_ files out of everything in Ordner.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartfensterZeigtNurBackupsets()
        ' One set plus its Config_, Filter_ and Archiv_ companions. The list has to show the first
        ' file and none of the other three.
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Test1.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "Config_Backupset_Test1.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "Filter_Backupset_Test1.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "Archiv_Backupset_Test1.set"), "")
        Try
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            start.Show()
            Application.DoEvents()
            Dim namen As New List(Of String)
            For Each eintrag As Object In start.FileListBox1.Items
                namen.Add(CStr(eintrag))
            Next
            Assert.Contains("Backupset_Test1.set", namen)
            ' Every entry, not just the new ones, must start with "Backupset". This keeps Config_,
            ' Filter_, Archiv_ and any other file in Ordner out of the list.
            Assert.DoesNotContain(namen, Function(n) Not n.StartsWith("Backupset"))
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Test1*")
        End Try
    End Sub

End Class
