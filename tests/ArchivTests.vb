' Synchronisation mit Archivierung (Archiv_<Set>): das Ziel wird danach mit Passwort gepackt.
Imports System.IO

Public Class ArchivTests

    <Fact>
    Public Sub FenstersyncPacktZielMitPasswort()
        Dim basis As String = Path.Combine(Path.GetTempPath(), "SyncArchiv")
        Dim q As String = Path.Combine(basis, "q"), z As String = Path.Combine(basis, "z")
        Directory.CreateDirectory(q)
        Directory.CreateDirectory(z)
        File.WriteAllText(Path.Combine(q, "neu.txt"), "1")
        ' The job line has four semicolon-separated fields: direction, source, target and enabled
        ' flag; this one-way job is active, so the sync copies neu.txt into the target.
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_Archiv1.set"), {"---->;" & q & ";" & z & ";True"})
        ReaderTests.ConfigSchreiben("Backupset_Archiv1.set")
        ' The set's archive settings file has three lines: archiving on, the password, and a third
        ' flag left off.
        File.WriteAllLines(Path.Combine(Ordner, "Archiv_Backupset_Archiv1.set"), {"True", "geheim", "False"})
        Try
            Using m As New MeldungsFaenger
                Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
                start.Show()
                Application.DoEvents()
                start.FileListBox1.SelectedItem = "Backupset_Archiv1.set"
                start.Button2.PerformClick()
                Application.DoEvents()
                Global.GarvaVio.My.MyProject.Forms.frmBackup.SyncButton.PerformClick()
                Application.DoEvents()
            End Using
            ' Im Ziel bleibt nur das Archiv; es hält die kopierte Datei, verschlüsselt.
            Assert.Equal({Path.Combine(z, "z.zip")}, Directory.GetFiles(z))
            ' Opening the zip with the Ionic library and checking UsesEncryption on the copied
            ' entry shows the password was applied, not just that the target was packed.
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Path.Combine(z, "z.zip"))
                Assert.True(zip("neu.txt").UsesEncryption)
            End Using
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Archiv1*")
            ' The Finally block closes the forms and removes the set files and temp folders even
            ' when an assertion fails, so later tests start clean.
            Directory.Delete(basis, True)
        End Try
    End Sub

End Class
