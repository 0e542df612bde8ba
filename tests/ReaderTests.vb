' Tests für Module1s Leser (Archiv_, Config_, Filter_, set_planer.set), wie das Programm sie aufruft.
Imports System.IO
Imports System.Globalization
Imports System.Threading

''' <summary>
''' The shared helpers ConfigSchreiben, FilterSchreiben and DeutscheKultur are Friend Shared, and
''' FensterTests also calls ConfigSchreiben. The tests read the module's public fields right after
''' each reader or run.
''' </summary>
Public Class ReaderTests

    ' Config_ mit den Standardwerten (wie frmBackup.ConfigBackupRead sie anlegt); einzelne Zeilen überschreibbar.
    Friend Shared Sub ConfigSchreiben(ByVal setname As String, ByVal ParamArray zeilen() As Object)
        Dim werte() As String = {"False", "", "", "Normal", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "True", "False", "False", "False", "False", "True", "False", "False", "False"}
        ' zeilen is read in pairs of a one-based line number and a value. For example, (29,
        ' "True", 30, "True") sets indexes 28 and 29. An odd count leaves the last number without
        ' a value, and zeilen(i + 1) is then out of range.
        For i As Integer = 0 To zeilen.Length - 1 Step 2
            werte(CInt(zeilen(i)) - 1) = CStr(zeilen(i + 1))
        Next
        File.WriteAllLines(Path.Combine(Ordner, "Config_" & setname), werte)
    End Sub

    ' Filter_ mit 113 leeren Zeilen; einzelne Zeilen überschreibbar.
    Friend Shared Sub FilterSchreiben(ByVal setname As String, ByVal ParamArray zeilen() As Object)
        ' Dim werte(112) holds 113 elements, indexes 0 to 112. The loop sets each to "" before the
        ' pairs are applied, using the same pair rule as ConfigSchreiben.
        Dim werte(112) As String
        For i As Integer = 0 To 112
            werte(i) = ""
        Next
        For i As Integer = 0 To zeilen.Length - 1 Step 2
            werte(CInt(zeilen(i)) - 1) = CStr(zeilen(i + 1))
        Next
        File.WriteAllLines(Path.Combine(Ordner, "Filter_" & setname), werte)
    End Sub

    ' Die Läufe rechnen die Dauer aus "dd.MM.yyyy HH:mm:ss"-Texten in der Kultur des Programms (deutsch).
    Friend Shared Function DeutscheKultur() As CultureInfo
        ' Only CurrentCulture changes. The previous culture is returned so the caller can restore
        ' it in Finally; the two callers set the culture before their Try.
        Dim alt As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Return alt
    End Function

    <Fact>
    Public Sub ArchivDateiLiestNurDasEigeneSet()
        ' The first line is read as a Boolean into archiv_backupset1. The second and third lines
        ' are kept as strings.
        File.WriteAllLines(Path.Combine(Ordner, "Archiv_Backupset_LeserA.set"), {"True", "geheim", "True"})
        Try
            Global.GarvaVio.Module1.ArchivDateiRead("Backupset_LeserA.set")
            Assert.True(Global.GarvaVio.Module1.archiv_backupset1)
            Assert.Equal("geheim", Global.GarvaVio.Module1.archiv_backupset2)
            Assert.Equal("True", Global.GarvaVio.Module1.archiv_backupset3)

            ' Ein Set ohne Archiv_-Datei und ein leerer Name erben das Passwort nicht.
            For Each name As String In {"Backupset_LeserB.set", ""}
                ' The same module fields are reused. For a set without an Archiv_ file, and for an
                ' empty name, reading resets them to False, "" and "False" instead of keeping A's
                ' values.
                Global.GarvaVio.Module1.ArchivDateiRead(name)
                Assert.False(Global.GarvaVio.Module1.archiv_backupset1)
                Assert.Equal("", Global.GarvaVio.Module1.archiv_backupset2)
                Assert.Equal("False", Global.GarvaVio.Module1.archiv_backupset3)
            Next
        Finally
            Loeschen("*Backupset_Leser*")
        End Try
    End Sub

    ' Öffnet das Set im Startfenster (wie "Backupset starten...") und dann das Archivfenster, wie es
    ' frmBackups Menü "Archiveinstellung (ZIP)" tut (das Menü ist in der Demo verborgen).
    Private Shared Function ArchivfensterOeffnen(ByVal setname As String) As frmArchiv
        Dim backup As frmBackup = SetOeffnen(setname)
        Dim archiv As frmArchiv = Global.GarvaVio.My.MyProject.Forms.frmArchiv
        archiv.Show()
        ' frmBackup is hidden after frmArchiv is shown, in the same order as FilterTests opens
        ' frmFilter.
        backup.Visible = False
        Application.DoEvents()
        Return archiv
    End Function

    <Fact>
    Public Sub ArchivfensterZeigtUndSpeichertJeSetEigeneWerte()
        File.WriteAllText(Path.Combine(Ordner, "Backupset_LeserA.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_LeserB.set"), "")
        File.WriteAllLines(Path.Combine(Ordner, "Archiv_Backupset_LeserA.set"), {"True", "geheim", "False"})
        Try
            Using m As New MeldungsFaenger
                Dim archiv As frmArchiv = ArchivfensterOeffnen("Backupset_LeserA.set")
                Assert.True(archiv.CheckBoxArchiv.Checked)
                Assert.Equal("geheim", archiv.TextBoxPasswort.Text)
                archiv.TextBoxPasswort.Text = "neu"
                ' Closing the window writes the Archiv_ file. DoEvents lets the close finish
                ' before the file is read.
                archiv.Close()
                Application.DoEvents()
                Assert.Equal({"True", "neu", "False"}, File.ReadAllLines(Path.Combine(Ordner, "Archiv_Backupset_LeserA.set")))

                ' Das zweite Set hat noch keine Archiv_-Datei: es zeigt die Standardwerte, nicht die von A.
                archiv = ArchivfensterOeffnen("Backupset_LeserB.set")
                Assert.False(archiv.CheckBoxArchiv.Checked)
                Assert.Equal("", archiv.TextBoxPasswort.Text)
                archiv.Close()
                Application.DoEvents()
                ' Set B had no Archiv_ file. Closing the window creates one with the default three
                ' lines.
                Assert.Equal({"False", "", "False"}, File.ReadAllLines(Path.Combine(Ordner, "Archiv_Backupset_LeserB.set")))
            End Using
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Leser*")
        End Try
    End Sub

    <Fact>
    Public Sub KommandozeileLiestConfigUndFilterDesSets()
        Dim quelle As String = Path.Combine(Path.GetTempPath(), "LeserQuelle")
        Dim ziel As String = Path.Combine(Path.GetTempPath(), "LeserZiel")
        Directory.CreateDirectory(quelle)
        File.WriteAllText(Path.Combine(quelle, "a.txt"), "a")
        File.WriteAllText(Path.Combine(quelle, "b.tmp"), "b")
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_LeserK.set"), {"---->;" & quelle & ";" & ziel & ";True"})
        ' Filter ein (29) und Dateierweiterungs-Filter (30) mit ".tmp" in Zeile 18.
        ConfigSchreiben("Backupset_LeserK.set", 29, "True", 30, "True")
        FilterSchreiben("Backupset_LeserK.set", 17, "True", 18, ".tmp")
        Dim kultur As CultureInfo = DeutscheKultur()
        Try
            Using m As New MeldungsFaenger
                ' Parameter1 is a shared module field that StartmenuTests reads too, so it is
                ' reset to Nothing in Finally.
                Global.GarvaVio.Module1.Parameter1 = "Backupset_LeserK.set"
                Global.GarvaVio.Module1.SyncGoParameterSilent()
            End Using
            ' The module fields show what the silent command-line run read from Config_ and
            ' Filter_.
            Assert.Equal("True", Global.GarvaVio.Module1.config_backupset30)
            Assert.Equal(".tmp", Global.GarvaVio.Module1.filter_backupset18)
            Assert.True(File.Exists(Path.Combine(ziel, "a.txt")))
            Assert.False(File.Exists(Path.Combine(ziel, "b.tmp")))
            ' In the log, the command-line run writes "Datei nicht kopiert:" with a colon. The
            ' window sync in FilterTests writes "Datei nicht kopiert;".
            Assert.Contains("Datei nicht kopiert: Entspricht dem Datei-Dateierweiterung-Filter", File.ReadAllText(Path.Combine(Ordner, "log_Backupset_LeserK.txt")))
        Finally
            Thread.CurrentThread.CurrentCulture = kultur
            Global.GarvaVio.Module1.Parameter1 = Nothing
            FensterSchliessen()
            Loeschen("*Backupset_LeserK*")
            Directory.Delete(quelle, True)
            If Directory.Exists(ziel) Then Directory.Delete(ziel, True)
        End Try
    End Sub

    <Fact>
    Public Sub AufgabenplanerLiestPlanerSetConfigUndFilter()
        Dim quelle As String = Path.Combine(Path.GetTempPath(), "LeserPQuelle")
        Dim ziel As String = Path.Combine(Path.GetTempPath(), "LeserPZiel")
        Directory.CreateDirectory(quelle)
        File.WriteAllText(Path.Combine(quelle, "a.txt"), "a")
        File.WriteAllText(Path.Combine(quelle, "b.tmp"), "b")
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_LeserP.set"), {"---->;" & quelle & ";" & ziel & ";True"})
        ConfigSchreiben("Backupset_LeserP.set", 29, "True", 30, "True")
        FilterSchreiben("Backupset_LeserP.set", 17, "True", 18, ".tmp")
        File.WriteAllLines(Path.Combine(Ordner, "set_planer.set"), {"Backupset_LeserP.set", "01.01.2020", "Ohne End-Datum", "True", "22:00", "False", "", "False", "", "False", "", "False", "", "False", "", "False", "", "", "", "", "", "", "", ""})
        Dim kultur As CultureInfo = DeutscheKultur()
        Try
            Using m As New MeldungsFaenger
                ' SyncGoPlaner reads set_planer.set, then the named set's Config_ and Filter_,
                ' then syncs. The asserts cover each of these steps.
                Global.GarvaVio.Module1.SyncGoPlaner()
            End Using
            Assert.Equal("True", Global.GarvaVio.Module1.line_4_planer)
            Assert.Equal("22:00", Global.GarvaVio.Module1.line_5_planer)
            Assert.Equal("True", Global.GarvaVio.Module1.config_backupset30)
            Assert.Equal(".tmp", Global.GarvaVio.Module1.filter_backupset18)
            Assert.True(File.Exists(Path.Combine(ziel, "a.txt")))
            Assert.False(File.Exists(Path.Combine(ziel, "b.tmp")))
            Assert.True(File.Exists(Path.Combine(Ordner, "log_Backupset_LeserP.txt")))
        Finally
            Thread.CurrentThread.CurrentCulture = kultur
            FensterSchliessen()
            Loeschen("*Backupset_LeserP*", "set_planer.set")
            Directory.Delete(quelle, True)
            If Directory.Exists(ziel) Then Directory.Delete(ziel, True)
        End Try
    End Sub

    <Fact>
    Public Sub AufgabenplanungOhnePlanerSetZeigtLeereWochentage()
        ' The file is deleted first, so the window has to create it when it opens.
        Loeschen("set_planer.set")
        Try
            Dim planer As frmAufgabenplanung = Global.GarvaVio.My.MyProject.Forms.frmAufgabenplanung
            planer.Show()
            Application.DoEvents()
            ' Opening the window writes a fresh 24-line set_planer.set. Its weekday boxes come up
            ' unchecked and the end date reads "Ohne End-Datum".
            Assert.Equal(24, File.ReadAllLines(Path.Combine(Ordner, "set_planer.set")).Length)
            Assert.False(planer.CheckBoxMo.Checked)
            Assert.False(planer.CheckBoxSo.Checked)
            Assert.Equal("Ohne End-Datum", planer.LabelEndDatum.Text)
        Finally
            FensterSchliessen()
            Loeschen("set_planer.set")
        End Try
    End Sub

End Class
