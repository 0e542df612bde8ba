Imports System.IO

Public Class BatchTests

    ' Vom Start aus: Backupset mit zwei Aufträgen (einer aktiv, einer deaktiviert) und eingeschaltetem Filter öffnen,
    ' dann wie Button6 (hinter der Lizenzprüfung) den Batch-Datei Generator mit Desktop-Verknüpfung laufen lassen.
    <Fact>
    Public Sub BatchMitFilterUndVerknuepfung()
        ' Desktop is used as the shortcut target folder: XDG_DESKTOP_DIR is pointed at it further
        ' down.
        Dim basis As String = Path.Combine(Path.GetTempPath(), "GarvaVio_Batch1")
        For Each ordnerName As String In {"Quelle1", "Quelle2", "Ziel1", "Ziel2", "Desktop"}
            Directory.CreateDirectory(Path.Combine(basis, ordnerName))
        Next
        ' The first job is active and one-way; the second is bidirectional but disabled (False),
        ' so nothing about Quelle2 may appear in the batch file.
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_Batch1.set"), {
            "---->;" & Path.Combine(basis, "Quelle1") & ";" & Path.Combine(basis, "Ziel1") & ";True",
            "<---->;" & Path.Combine(basis, "Quelle2") & ";" & Path.Combine(basis, "Ziel2") & ";False"})
        ' Dim config(32) makes 33 elements, all Nothing, which WriteAllLines writes as empty
        ' lines; only index 28, the 29th line, is set.
        Dim config(32) As String
        config(28) = "True" ' Zeile 29: Filter für die Synchronisation aktiviert
        File.WriteAllLines(Path.Combine(Ordner, "Config_Backupset_Batch1.set"), config)
        ' Line one turns the filter on and the later lines are exclusion patterns; the generator
        ' must copy .TMP into the sc_filter file used by /EXCLUDE.
        File.WriteAllLines(Path.Combine(Ordner, "Filter_Backupset_Batch1.set"), {"True", ".TMP"})
        ' The old value is kept so Finally can restore it; the environment is shared by every test
        ' in the process.
        Dim desktopVorher As String = Environment.GetEnvironmentVariable("XDG_DESKTOP_DIR")
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(basis, "Desktop"))
        Try
            Using m As New MeldungsFaenger
                Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
                start.Show()
                Application.DoEvents()
                start.FileListBox1.SelectedItem = "Backupset_Batch1.set"
                start.Button2.PerformClick()
                Application.DoEvents()
                Dim backup As frmBackup = Global.GarvaVio.My.MyProject.Forms.frmBackup
                ' The config and filter files written above are loaded explicitly into the backup
                ' window before the script dialog generates the batch file.
                backup.ConfigBackupRead()
                backup.FilterDateiRead()
                Dim skript As frmScriptsetting = Global.GarvaVio.My.MyProject.Forms.frmScriptsetting
                skript.Show()
                ' With CheckBox2 on, OK also creates the desktop shortcut; the captured message
                ' text and the .lnk file both confirm it.
                skript.CheckBox2.Checked = True
                skript.OK_Button.PerformClick()
                Assert.Contains("Verknüpfung", String.Join(" ", m.Texte))
            End Using

            ' Ganze Zeilen: datei_schreiben hängt an, ohne jeder Zeile eine Byte-Order-Mark voranzustellen.
            Dim batch() As String = File.ReadAllLines(Path.Combine(Ordner, "sc_Backupset_Batch1.bat"))
            ' The expected line for the single active job: quoted source and target, the xcopy
            ' switches, /EXCLUDE with the filter file, and output redirected to the log file
            ' numbered 1.
            Assert.Contains("xcopy """ & Path.Combine(basis, "Quelle1") & """ """ & Path.Combine(basis, "Ziel1") & """ /D /E /F /Y /I /EXCLUDE:" &
                Ordner & "\sc_filter_Backupset_Batch1.txt > """ & Ordner & "\sc_log_1_Backupset_Batch1.txt""", batch)
            Assert.DoesNotContain(batch, Function(z) z.Contains("Quelle2"))
            Assert.Equal(".TMP", File.ReadAllText(Path.Combine(Ordner, "sc_filter_Backupset_Batch1.txt")).Trim())
            ' WshShortcut.Save writes the .lnk as key=value text lines, so plain string checks on
            ' TargetPath and WorkingDirectory work.
            Dim verknuepfung As String = File.ReadAllText(Path.Combine(basis, "Desktop", "Batch_Backupset_Batch1.lnk"))
            Assert.Contains("TargetPath=" & Ordner & "\sc_Backupset_Batch1.bat", verknuepfung)
            Assert.Contains("WorkingDirectory=" & Ordner, verknuepfung)
        Finally
            ' This restores the variable, even when it was Nothing before, so other tests see the
            ' original desktop.
            Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desktopVorher)
            FensterSchliessen()
            Loeschen("*Backupset_Batch1*")
            Directory.Delete(basis, True)
        End Try
    End Sub

    ' Ohne Filter je aktivem Auftrag eine xcopy-Zeile (bei <----> je Richtung eine), mit /C nur wenn CheckBox5 an ist.
    <Fact>
    Public Sub BatchOhneFilterEineZeileJeAuftrag()
        Dim basis As String = Path.Combine(Path.GetTempPath(), "GarvaVio_Batch18")
        Directory.CreateDirectory(Path.Combine(basis, "Q1"))
        Directory.CreateDirectory(Path.Combine(basis, "Q2"))
        ' Both jobs are active: the one-way job gives one xcopy line and the bidirectional job
        ' gives one line per direction, so 1 + 2 = 3 lines are expected.
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_OhneFilter.set"), {
            "---->;" & Path.Combine(basis, "Q1") & ";" & Path.Combine(basis, "Z1") & ";True",
            "<---->;" & Path.Combine(basis, "Q2") & ";" & Path.Combine(basis, "Z2") & ";True"})
        File.WriteAllLines(Path.Combine(Ordner, "Config_Backupset_OhneFilter.set"), New String(32) {})
        Try
            Using m As New MeldungsFaenger
                SetOeffnen("Backupset_OhneFilter.set").ConfigBackupRead()
                ' The dialog runs twice over the same batch file; three lines after the second run
                ' (not six) show the file is rewritten each time, not appended to.
                For Each mitC As Boolean In {False, True}
                    Dim skript As frmScriptsetting = Global.GarvaVio.My.MyProject.Forms.frmScriptsetting
                    skript.Show()
                    skript.CheckBox2.Checked = False
                    skript.CheckBox5.Checked = mitC
                    skript.OK_Button.PerformClick()
                    Dim zeilen() As String = File.ReadAllLines(Path.Combine(Ordner, "sc_Backupset_OhneFilter.bat")).Where(Function(z) z.StartsWith("xcopy")).ToArray()
                    Assert.Equal(3, zeilen.Length)
                    ' With mitC True every xcopy line must contain /C before the other switches;
                    ' with False, none may.
                    Assert.All(zeilen, Sub(z) Assert.Equal(mitC, z.Contains(" /C /D /E /F /Y /I ")))
                Next
            End Using
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_OhneFilter*")
            Directory.Delete(basis, True)
        End Try
    End Sub

End Class
