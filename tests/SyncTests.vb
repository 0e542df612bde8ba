' Synchronisation aus dem Fenster frmBackup, mit Bereinigung ("----> x").
Imports System.IO
Imports System.Globalization

Public Class SyncTests

    <Fact>
    Public Sub FenstersyncMitBereinigungSchreibtInsEigeneLog()
        ' The test builds two source-target pairs under one temporary base folder: the first set
        ' line (plain "---->") copies q1 to z1, and the second ("----> x") copies q2 to z2 and
        ' cleans z2.
        Dim basis As String = Path.Combine(Path.GetTempPath(), "SyncFenster")
        Dim q1 As String = Path.Combine(basis, "q1"), z1 As String = Path.Combine(basis, "z1")
        Dim q2 As String = Path.Combine(basis, "q2"), z2 As String = Path.Combine(basis, "z2")
        ' z2/alt has no counterpart in q2, so cleanup removes it. z2/fest does have one in
        ' q2/fest, so that folder stays and only its contents are cleaned.
        For Each d As String In {q1, z1, q2, z2, Path.Combine(z2, "alt"), Path.Combine(q2, "fest"), Path.Combine(z2, "fest")}
            Directory.CreateDirectory(d)
        Next
        ' Eine Datei, die sich nicht löschen lässt (chattr +i, wo das geht), steht als Fehler im Log.
        Dim gesperrt As String = Path.Combine(z2, "fest", "gesperrt.txt")
        File.WriteAllText(gesperrt, "x")
        ' sperre is True only when chattr exits with 0. Otherwise gesperrt.txt stays deletable,
        ' and the test then expects no error line at all.
        Dim sperre As Boolean = Chattr("+i", gesperrt)
        File.WriteAllText(Path.Combine(q1, "neu1.txt"), "1")
        File.WriteAllText(Path.Combine(q2, "neu2.txt"), "2")
        File.WriteAllText(Path.Combine(z2, "weg.txt"), "x")
        File.WriteAllText(Path.Combine(z2, "alt", "alt.txt"), "x")
        File.WriteAllText(Path.Combine(z2, "bleibt.log"), "x")
        ' bleibt.log has no source file, so it is an orphan. The ".log" filter must keep it, and
        ' its read-only flag must come through untouched.
        File.SetAttributes(Path.Combine(z2, "bleibt.log"), FileAttributes.ReadOnly)
        ' Die Leerzeile am Ende der Set-Datei wird übersprungen.
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_Sync1.set"), {"---->;" & q1 & ";" & z1 & ";True", "----> x;" & q2 & ";" & z2 & ";True", ""})
        ' Filter ein (29, Verzeichnis-Filter 33): Dateien mit ".log" bleiben bei der Bereinigung stehen.
        ReaderTests.ConfigSchreiben("Backupset_Sync1.set", 29, "True", 33, "True")
        ReaderTests.FilterSchreiben("Backupset_Sync1.set", 17, "True", 18, ".log")
        Dim kultur As CultureInfo = ReaderTests.DeutscheKultur()
        Try
            ' Any message box the sync raises would block this thread while it waits modally, so
            ' MeldungsFaenger closes it.
            Using m As New MeldungsFaenger
                Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
                start.Show()
                Application.DoEvents()
                ' Selecting the set and clicking Button2 opens frmBackup for that set, the same
                ' steps SetOeffnen performs.
                start.FileListBox1.SelectedItem = "Backupset_Sync1.set"
                start.Button2.PerformClick()
                Application.DoEvents()
                ' Each DoEvents lets the forms process the queued click before the next step or
                ' the asserts run.
                Global.GarvaVio.My.MyProject.Forms.frmBackup.SyncButton.PerformClick()
                Application.DoEvents()
            End Using
            Assert.True(File.Exists(Path.Combine(z1, "neu1.txt")))
            Assert.True(File.Exists(Path.Combine(z2, "neu2.txt")))
            ' weg.txt and the folder alt exist only in the target, so they must be gone. neu1.txt
            ' and neu2.txt must have been copied.
            Assert.False(File.Exists(Path.Combine(z2, "weg.txt")))
            Assert.False(Directory.Exists(Path.Combine(z2, "alt")))
            Assert.True(File.Exists(Path.Combine(z2, "bleibt.log")))
            Assert.True(File.GetAttributes(Path.Combine(z2, "bleibt.log")).HasFlag(FileAttributes.ReadOnly))
            Dim log As String = File.ReadAllText(Path.Combine(Ordner, "log_Backupset_Sync1.txt"))
            Assert.Contains("Datei kopiert; " & Path.Combine(q2, "neu2.txt"), log)
            Assert.Contains("Bereinigung; Datei gelöscht (Bereinigung); " & Path.Combine(z2, "weg.txt"), log)
            Assert.Contains("Bereinigung; Verzeichnis gelöscht; " & Path.Combine(z2, "alt"), log)
            Assert.Contains("Datei nicht gelöscht (Keine Bereinigung); Datei entspricht dem Datei-Dateierweiterung-Filter; " & Path.Combine(z2, "bleibt.log"), log)
            Assert.Contains("Synchronisationsbericht ende", log)
            ' The sync must log only to the set's own log file. A "log_.txt" would mean a log name
            ' was built without the set name.
            Assert.False(File.Exists(Path.Combine(Ordner, "log_.txt")))
            ' Der entfernte Ordner "alt" ist kein Fehler.
            Dim fehler = log.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(z) z.StartsWith("Bereinigung; Fehler; ")).ToList()
            ' With the lock, exactly one error is expected, and it names the folder z2/fest.
            ' Without the lock, zero errors are expected.
            Assert.Equal(If(sperre, 1, 0), fehler.Count)
            If sperre Then Assert.EndsWith("; " & Path.Combine(z2, "fest"), fehler(0))
        Finally
            ' The immutable flag must be removed first, or Directory.Delete(basis, True) below
            ' would fail on gesperrt.txt.
            Chattr("-i", gesperrt)
            Threading.Thread.CurrentThread.CurrentCulture = kultur
            FensterSchliessen()
            ' This deletes the set, its log and the other files whose names contain
            ' Backupset_Sync1, so the next run starts without them.
            Loeschen("*Backupset_Sync1*", "log_.txt")
            Directory.Delete(basis, True)
        End Try
    End Sub

    ''' <summary>
    ''' Runs chattr with the given switch and path and waits for it to finish. The result is True
    ''' only for exit code 0. Any exception while starting it, for example because the tool is
    ''' missing, gives False.
    ''' </summary>
    Private Shared Function Chattr(ByVal schalter As String, ByVal datei As String) As Boolean
        Try
            Dim p As Process = Process.Start(New ProcessStartInfo("chattr", schalter & " " & datei) With {.UseShellExecute = False, .RedirectStandardError = True})
            p.WaitForExit()
            Return p.ExitCode = 0
        Catch
            Return False
        End Try
    End Function

    ' Öffnet das Set im Startfenster ("Backupset starten...") und klickt in frmBackup auf Synchronisieren.
    Private Shared Sub Synchronisieren(ByVal setname As String)
        Using m As New MeldungsFaenger
            ' SetOeffnen returns frmBackup for the set, and the click on it starts the sync while
            ' MeldungsFaenger dismisses dialogs.
            SetOeffnen(setname).SyncButton.PerformClick()
            Application.DoEvents()
        End Using
    End Sub

    ' Ein gelöschter Ordner (mit einem Unterordner) zählt zwei bereinigte Verzeichnisse.
    <Fact>
    Public Sub BereinigterOrdnerWirdGezaehlt()
        Dim q As String = Path.Combine(Path.GetTempPath(), "Gezaehlt_q"), z As String = Path.Combine(Path.GetTempPath(), "Gezaehlt_z")
        Directory.CreateDirectory(q)
        ' The source q stays empty, so the orphan folder alt and its subfolder unter are both
        ' cleaned. That gives the count of 2 directories.
        Directory.CreateDirectory(Path.Combine(z, "alt", "unter"))
        File.WriteAllText(Path.Combine(z, "alt", "unter", "a.txt"), "x")
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_Gezaehlt.set"), {"----> x;" & q & ";" & z & ";True"})
        ReaderTests.ConfigSchreiben("Backupset_Gezaehlt.set")
        Dim kultur As CultureInfo = ReaderTests.DeutscheKultur()
        Try
            Synchronisieren("Backupset_Gezaehlt.set")
            Assert.False(Directory.Exists(Path.Combine(z, "alt")))
            ' The same count 2 must show up in three places: the frmStatus caption, the set's log
            ' and a line of sync_verlauf.txt that names the set.
            Assert.Contains(" 2 Verz. bereinigt.", Global.GarvaVio.My.MyProject.Forms.frmStatus.Text)
            Assert.Contains("Anzahl Verzeichnisse bereinigt; 2", File.ReadAllText(Path.Combine(Ordner, "log_Backupset_Gezaehlt.txt")))
            Assert.Contains(File.ReadAllLines(Path.Combine(Ordner, "sync_verlauf.txt")), Function(l) l.Contains("(Backupset_Gezaehlt.set)") AndAlso l.Contains("Gelöscht-Bereinigt (0 / 2)"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = kultur
            FensterSchliessen()
            Loeschen("*Backupset_Gezaehlt*", "sync_verlauf.txt")
            Directory.Delete(q, True)
            Directory.Delete(z, True)
        End Try
    End Sub

    ' Bereinigung mit Papierkorb (Config_ Zeile 28): die verwaisten Dateien landen im Papierkorb
    ' nach freedesktop.org, der zweite gleiche Name als weg.2.txt.
    <Fact>
    Public Sub BereinigungVerschiebtInDenPapierkorb()
        Dim basis As String = Path.Combine(Path.GetTempPath(), "Papierkorb")
        Dim q As String = Path.Combine(basis, "q"), z As String = Path.Combine(basis, "z"), korb As String = Path.Combine(basis, "Trash")
        Directory.CreateDirectory(Path.Combine(q, "unter"))
        Directory.CreateDirectory(Path.Combine(z, "unter"))
        File.WriteAllText(Path.Combine(z, "weg.txt"), "1")
        File.WriteAllText(Path.Combine(z, "unter", "weg.txt"), "2")
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_Papierkorb.set"), {"----> x;" & q & ";" & z & ";True"})
        ReaderTests.ConfigSchreiben("Backupset_Papierkorb.set", 28, "True")
        Dim kultur As CultureInfo = ReaderTests.DeutscheKultur()
        Dim xdg As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        ' Under the freedesktop.org trash layout the trash lives in $XDG_DATA_HOME/Trash. Pointing
        ' the variable at basis therefore sends trashed files to korb. The old value is kept in
        ' xdg.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", basis)
        Try
            Synchronisieren("Backupset_Papierkorb.set")
            Dim log As String = File.ReadAllText(Path.Combine(Ordner, "log_Backupset_Papierkorb.txt"))
            ' Each entry holds the original path, the expected name in the trash and the content.
            ' The second weg.txt collides with the first, so it must be stored as weg.2.txt.
            For Each paar As String() In {New String() {Path.Combine(z, "weg.txt"), "weg.txt", "1"}, New String() {Path.Combine(z, "unter", "weg.txt"), "weg.2.txt", "2"}}
                Assert.False(File.Exists(paar(0)))
                Assert.Equal(paar(2), File.ReadAllText(Path.Combine(korb, "files", paar(1))))
                ' The .trashinfo must be exactly three LF-terminated lines: the header, the
                ' absolute original path and a deletion time to the second with nothing after it.
                Assert.Matches("^\[Trash Info\]\nPath=" & Text.RegularExpressions.Regex.Escape(paar(0)) & "\nDeletionDate=\d{4}-\d\d-\d\dT\d\d:\d\d:\d\d\n$", File.ReadAllText(Path.Combine(korb, "info", paar(1) & ".trashinfo")))
                Assert.Contains("Bereinigung; Datei in den Papierkorb verschoben; " & paar(0), log)
            Next
        Finally
            ' Restores the saved value. If xdg was Nothing, SetEnvironmentVariable removes the
            ' variable again.
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", xdg)
            Threading.Thread.CurrentThread.CurrentCulture = kultur
            FensterSchliessen()
            Loeschen("*Backupset_Papierkorb*", "sync_verlauf.txt")
            Directory.Delete(basis, True)
        End Try
    End Sub

End Class
