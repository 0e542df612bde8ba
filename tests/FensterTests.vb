' Fenster ohne eigenen Test: Backupset löschen, Verlaufsprotokoll, Versions- und Hilfebilder.
Imports System.IO

''' <summary>
''' Each test drives the application's default form instances from My.MyProject.Forms as a user
''' would, asserts on files in Ordner and on control state, and in Finally closes the windows and
''' deletes its files by wildcard so a failed assertion leaves nothing behind for the next test.
''' </summary>
Public Class FensterTests

    ' "Backupset löschen" im Startfenster: zuerst das im Tray des Setfensters gewählte Set, dann das markierte;
    ' .set, Config_, log_, Archiv_ und Filter_ gehen, die Liste zeigt es nicht mehr.
    <Fact>
    Public Sub BackupsetLoeschenEntferntSeineDateien()
        ' set1 has all five files (set, Filter_, log_, Archiv_, Config_), while set2 has only set,
        ' log_ and Config_. Deleting set2 therefore has to work when Filter_ and Archiv_ do not
        ' exist.
        Dim set1 As String() = {"Backupset_Loeschen1.set", "Filter_Backupset_Loeschen1.set", "log_Backupset_Loeschen1.txt", "Archiv_Backupset_Loeschen1.set", "Config_Backupset_Loeschen1.set"}
        Dim set2 As String() = {"Backupset_Loeschen2.set", "log_Backupset_Loeschen2.txt", "Config_Backupset_Loeschen2.set"}
        ' Only the set, Filter_ and log_ files are written empty here. The Archiv_ file gets
        ' content below, and both Config_ files come from ConfigSchreiben.
        For Each n As String In {set1(0), set1(1), set1(2), set2(0), set2(1)}
            File.WriteAllText(Path.Combine(Ordner, n), "")
        Next
        ' The Archiv_ file uses the three-line shape that ReaderTests also writes: a Boolean flag,
        ' a password line and a second flag.
        File.WriteAllLines(Path.Combine(Ordner, set1(3)), {"False", "", "False"})
        ReaderTests.ConfigSchreiben(set1(0))
        ReaderTests.ConfigSchreiben(set2(0))
        Try
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            ' After set1 is opened, choosing set2 in the tray combo makes set2 the current set.
            ' Label4 on the start window has to show set2 once the window is shown.
            SetOeffnen(set1(0)).ToolStripComboBox1.SelectedItem = set2(0)
            start.Show()
            Assert.Equal(set2(0), start.Label4.Text)
            ' The first click deletes the tray choice set2, not set1. The next two asserts confirm
            ' this: set2's three files are gone and all five of set1's files remain.
            start.Button3.PerformClick()
            Assert.Equal({False, False, False}, set2.Select(Function(n) File.Exists(Path.Combine(Ordner, n))))
            Assert.Equal({True, True, True, True, True}, set1.Select(Function(n) File.Exists(Path.Combine(Ordner, n))))
            ' Once set1 is marked in the start list, the same button deletes set1.
            start.FileListBox1.SelectedItem = set1(0)
            start.Button3.PerformClick()
            ' DoEvents lets the start list refresh before the test checks that the deleted set has
            ' left it.
            Application.DoEvents()
            Assert.Equal({False, False, False, False, False}, set1.Select(Function(n) File.Exists(Path.Combine(Ordner, n))))
            Assert.DoesNotContain("Backupset_Loeschen1.set", start.FileListBox1.Items.Cast(Of String)())
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Loeschen*")
        End Try
    End Sub

    ' Nach einer Synchronisation zeigt Datei > Verlaufsprotokoll die Zeilen von sync_verlauf.txt; "Verlaufsdatei leeren" leert Datei und Liste.
    <Fact>
    Public Sub VerlaufZeigtSynchronisationUndWirdGeleert()
        ' sync_verlauf.txt is shared in Ordner and is not deleted here. FilterTests deletes it
        ' after its own sync.
        Dim verlauf As String = Path.Combine(Ordner, "sync_verlauf.txt")
        Dim q As String = Path.Combine(Path.GetTempPath(), "VerlaufQ"), z As String = Path.Combine(Path.GetTempPath(), "VerlaufZ")
        Directory.CreateDirectory(q)
        Directory.CreateDirectory(z)
        File.WriteAllText(Path.Combine(q, "neu.txt"), "1")
        ' A job line has the form "---->;source;target;True": the direction marker, the source,
        ' the target and the checked flag, separated by semicolons.
        File.WriteAllLines(Path.Combine(Ordner, "Backupset_Verlauf1.set"), {"---->;" & q & ";" & z & ";True"})
        ReaderTests.ConfigSchreiben("Backupset_Verlauf1.set")
        Try
            With Global.GarvaVio.My.MyProject.Forms
                Using m As New MeldungsFaenger
                    ' The sync, the Activated handler and the menu click all run while m exists.
                    ' The ListView is only asserted after m is disposed.
                    SetOeffnen("Backupset_Verlauf1.set").SyncButton.PerformClick()
                    ' Raising OnActivated runs frmBackup's Activated handler as if the window came
                    ' back to the front after the sync.
                    Ausloesen(.frmBackup, "OnActivated")
                    .frmBackup.VerlaufsprotokollToolStripMenuItem.PerformClick()
                    Application.DoEvents()
                End Using
                Dim liste As ListView = .frmVerlauf.ListView1
                ' The list holds one item per line of sync_verlauf.txt. The expected count is read
                ' from the file at this moment, so lines left there by earlier tests do not break
                ' the assertion.
                Assert.Equal(File.ReadAllLines(verlauf).Length, liste.Items.Count)
                ' The newest entry is the last item. Its second column holds "Backupsetname ("
                ' plus the set file name plus ")".
                Assert.Equal("Backupsetname (Backupset_Verlauf1.set)", liste.Items(liste.Items.Count - 1).SubItems(1).Text)
                .frmVerlauf.VerlaufsdateiLeerenToolStripMenuItem.PerformClick()
                ' Clearing empties the file rather than deleting it. The same ListView reference,
                ' liste, must then have no items.
                Assert.Equal("", File.ReadAllText(verlauf))
                Assert.Equal(0, liste.Items.Count)
            End With
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Verlauf1*")
            ' Both directories exist because they were created at the start, so they can be
            ' removed unconditionally.
            Directory.Delete(q, True)
            Directory.Delete(z, True)
        End Try
    End Sub

    ' Das Bild im Infofenster öffnet "Ihre Version"; ein Hilfebild dort öffnet frmImage mit dessen Titel und Text, "Zurück" wieder die Version.
    <Fact>
    Public Sub VersionsbildUndHilfebild()
        Try
            With Global.GarvaVio.My.MyProject.Forms
                .frmStartmenu.Show()
                Application.DoEvents()
                .frmStartmenu.InfoToolStripMenuItem.PerformClick()
                Application.DoEvents()
                ' A PictureBox has no PerformClick, so its click goes through Ausloesen with
                ' "OnClick". Klick in FilterTests does the same through reflection.
                Ausloesen(.frmAbout.PictureBox1, "OnClick")
                Dim version As frmMyVersion = .frmMyVersion
                ' The version window replaces the about window: the version window must be visible
                ' and frmAbout hidden.
                Assert.True(version.Visible)
                Assert.False(.frmAbout.Visible)
                Assert.Equal("Ihre Version", version.Text)
                Assert.Equal("Aktivierte Funktionen in ihrer installierte Version.", version.Label1.Text)
                ' PictureBox3 is the help picture for the filter settings. frmImage takes its
                ' window title, Label1 and Label2 from that picture, and the version window hides.
                Ausloesen(version.PictureBox3, "OnClick")
                Assert.True(.frmImage.Visible)
                Assert.False(version.Visible)
                Assert.Equal("Filtereinstellung", .frmImage.Text)
                Assert.Equal("Filtereinstellung", .frmImage.Label1.Text)
                Assert.StartsWith("In den Filtereinstellung haben Sie", .frmImage.Label2.Text)
                ' OKButton on frmImage acts as "Zurück". DoEvents runs before the version window's
                ' visibility is checked.
                .frmImage.OKButton.PerformClick()
                Application.DoEvents()
                Assert.True(version.Visible)
            End With
        Finally
            FensterSchliessen()
        End Try
    End Sub

End Class
