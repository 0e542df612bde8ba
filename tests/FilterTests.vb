Imports System.IO

' Filtereinstellung eines Backupsets (frmFilter) und die Synchronisation, die ihre Filter anwendet.
Public Class FilterTests

    ' Legt ein Backupset mit einem Auftrag Quelle ----> Ziel und der Config_ eines neuen Backupsets an
    ' (Zeile 29 = Filter aktiv) und öffnet es aus dem Startfenster wie der Benutzer.
    Private Function SetOeffnen(ByVal name As String, ByVal quelle As String, ByVal ziel As String, ByVal filterAktiv As String) As frmBackup
        ' The set file gets one job line ending in CRLF. The final ";True" is the job's checked
        ' flag, which SetfensterTests sees turn to False when the row is unchecked.
        File.WriteAllText(Path.Combine(Ordner, name), "---->;" & quelle & ";" & ziel & ";True" & vbCrLf)
        Dim config As New List(Of String) From {"False", "", "", "Normal"}
        For i As Integer = 5 To 24
            config.Add("")
        Next
        config.AddRange(New String() {"True", "False", "False", "False", filterAktiv, "True", "False", "False", "False"})
        File.WriteAllLines(Path.Combine(Ordner, "Config_" & name), config.ToArray())
        Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
        start.Show()
        Application.DoEvents()
        start.FileListBox1.SelectedIndex = start.FileListBox1.Items.IndexOf(name)
        ' Button2 is the start window's "Backupset starten..." button. It opens the marked set in
        ' frmBackup, and this function returns that default instance.
        start.Button2.PerformClick()
        Application.DoEvents()
        Return Global.GarvaVio.My.MyProject.Forms.frmBackup
    End Function

    ' Öffnet die Filtereinstellung wie FiltereinstellungToolStripMenuItem_Click (das Menü ist nur mit Lizenz sichtbar).
    Private Function FilterOeffnen(ByVal backup As frmBackup) As frmFilter
        ' The helper follows the menu handler's order: read the config, show frmFilter, then hide
        ' frmBackup. The second call reuses the same frmBackup.
        backup.ConfigBackupRead()
        Global.GarvaVio.My.MyProject.Forms.frmFilter.Show()
        backup.Visible = False
        Application.DoEvents()
        Return Global.GarvaVio.My.MyProject.Forms.frmFilter
    End Function

    ' Ein Mausklick auf ein Steuerelement ohne PerformClick (CheckBox, PictureBox).
    Private Sub Klick(ByVal c As Control)
        ' OnClick is protected on Control, so it is looked up with NonPublic or Instance and
        ' invoked with EventArgs.Empty. Because the reflected call dispatches virtually, a
        ' CheckBox's own OnClick runs and toggles Checked.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub FilterWerdenGespeichertUndWiederAngezeigt()
        Dim quelle As String = Path.Combine(Path.GetTempPath(), "FilterTest1_Quelle")
        Directory.CreateDirectory(Path.Combine(quelle, "privat"))
        Try
            Dim f As frmFilter = FilterOeffnen(SetOeffnen("Backupset_Filter1.set", quelle, quelle & "_Ziel", "False"))
            Assert.Equal("Backupset_Filter1.set", f.LabelBackupsetname.Text)
            ' Checking the filter box enables GroupBox2, which holds the extension, file name and
            ' folder inputs.
            Klick(f.CheckBoxFilter)
            Assert.True(f.GroupBox2.Enabled)
            f.ComboBoxDateierweiterung.Text = ".xyz"
            ' Each value is typed into its field and then added by clicking the picture box next
            ' to it: PictureBox3 for extensions, PictureBox4 for file names and PictureBox11 for
            ' excluded folders.
            Klick(f.PictureBox3)
            f.ComboBoxDateiname.Text = "geheim.dat"
            Klick(f.PictureBox4)
            f.LabelVerz_ausschliessen.Text = Path.Combine(quelle, "privat")
            Klick(f.PictureBox11)
            f.OKButton.PerformClick()

            Dim zeilen() As String = File.ReadAllLines(Path.Combine(Ordner, "Filter_Backupset_Filter1.set"))
            Assert.Equal(".xyz", zeilen(52))
            Assert.Equal("geheim.dat", zeilen(72))
            Assert.Equal(Path.Combine(quelle, "privat"), zeilen(93))
            Assert.Equal("True", File.ReadAllLines(Path.Combine(Ordner, "Config_Backupset_Filter1.set"))(28))

            ' The window is closed with Zurück and reopened through the same frmBackup, so the
            ' assertions below check what frmFilter reads back from the files.
            f.ZurückButton.PerformClick()
            f = FilterOeffnen(Global.GarvaVio.My.MyProject.Forms.frmBackup)
            Assert.True(f.CheckBoxFilter.Checked)
            Assert.Equal(".xyz", f.ListBox1.Items(0))
            Assert.Equal("geheim.dat", f.ListBox2.Items(0))
            Assert.Equal(Path.Combine(quelle, "privat"), f.ListBox3.Items(0))
            ' Filter_ has 113 lines, and indexes 93 to 112 give 20 folder entries. ListBox3
            ' therefore holds 20 items even though only one folder was added.
            Assert.Equal(20, f.ListBox3.Items.Count)
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Filter1*")
            Directory.Delete(quelle, True)
        End Try
    End Sub

    <Fact>
    Public Sub SynchronisationUeberspringtGefilterteDatei()
        Dim quelle As String = Path.Combine(Path.GetTempPath(), "FilterTest2_Quelle")
        Dim ziel As String = quelle & "_Ziel"
        Directory.CreateDirectory(quelle)
        File.WriteAllText(Path.Combine(quelle, "a.txt"), "a")
        File.WriteAllText(Path.Combine(quelle, "geheim.dat"), "g")
        ' Ein ausgeschlossener Ordner, dessen Name eckige Klammern enthält, entspricht sich selbst.
        Directory.CreateDirectory(Path.Combine(quelle, "Fotos [2020]"))
        File.WriteAllText(Path.Combine(quelle, "Fotos [2020]", "bild.jpg"), "b")
        ' Filter_ wie frmFilter sie schreibt: 113 Zeilen, Zeile 73 = erster Dateiname.
        Dim filter(112) As String
        ' "False" goes into each even index below 52 (0, 2, ..., 50, which is 26 lines). Every
        ' other line stays empty.
        For i As Integer = 0 To 112
            filter(i) = If(i < 52 AndAlso i Mod 2 = 0, "False", "")
        Next
        filter(72) = "geheim.dat"
        ' The bracketed folder goes at index 93, the first excluded-folder line, as the previous
        ' test saw frmFilter write it.
        filter(93) = Path.Combine(quelle, "Fotos [2020]")
        File.WriteAllLines(Path.Combine(Ordner, "Filter_Backupset_Filter2.set"), filter)
        Try
            Dim backup As frmBackup = SetOeffnen("Backupset_Filter2.set", quelle, ziel, "True")
            Using m As New MeldungsFaenger
                backup.SyncButton.PerformClick()
                Application.DoEvents()
            End Using

            Assert.True(File.Exists(Path.Combine(ziel, "a.txt")))
            Assert.False(File.Exists(Path.Combine(ziel, "geheim.dat")))
            ' The target does not even get the excluded folder itself, not just its file.
            Assert.False(Directory.Exists(Path.Combine(ziel, "Fotos [2020]")))
            Dim status As frmStatus = Global.GarvaVio.My.MyProject.Forms.frmStatus
            ' The status window's ListBox4 and the set's log file both report the skipped file.
            ' The log line uses "; " separators and the full source path.
            Assert.Contains(status.ListBox4.Items.Cast(Of String)(), Function(z) z.StartsWith("Datei nicht kopiert") AndAlso z.Contains("geheim.dat"))
            Assert.Contains("Datei nicht kopiert; Datei entspricht dem Datei-Dateierweiterung-Filter; " & Path.Combine(quelle, "geheim.dat"), File.ReadAllText(Path.Combine(Ordner, "log_Backupset_Filter2.txt")))
        Finally
            FensterSchliessen()
            ' sync_verlauf.txt is deleted together with the set's files because this sync appended
            ' to it.
            Loeschen("*Backupset_Filter2*", "sync_verlauf.txt")
            Directory.Delete(quelle, True)
            ' The target is deleted only if it exists, since the sync may fail before creating it.
            If Directory.Exists(ziel) Then Directory.Delete(ziel, True)
        End Try
    End Sub

End Class
