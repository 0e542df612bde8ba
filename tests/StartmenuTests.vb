' Tests für das Startfenster: Befehlszeile (hinter der Lizenzprüfung) und Lizenzansicht.
Imports System.IO

''' <summary>
''' The tests run with the start window shown and, where messages are expected, inside a
''' MeldungsFaenger whose Texte and Eingabe the assertions use.
''' </summary>
Public Class StartmenuTests

    <Fact>
    Public Sub BefehlszeileMeldetUnbekanntesBackupset()
        ' Der Runner gibt die Argumente: Parameter1 ist "GarvaVio.Tests.dll", kein Backupset.
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Befehlszeile.set"), "")
        Try
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            start.Show()
            Application.DoEvents()
            Using m As New MeldungsFaenger
                ' ParameterAusfuehren is called directly and must produce exactly one message.
                start.ParameterAusfuehren()
                Assert.Equal(1, m.Texte.Count)
                ' The message places Parameter1 between "-" characters, so the expected start is
                ' built from its current value.
                Assert.StartsWith("Backupsetname -" & Global.GarvaVio.Module1.Parameter1 & "- existiert nicht oder", m.Texte(0))
            End Using
        Finally
            ' Both parameter fields are shared module state and are reset for the tests that
            ' follow.
            Global.GarvaVio.Module1.Parameter1 = Nothing
            Global.GarvaVio.Module1.Parameter2 = Nothing
            FensterSchliessen()
            Loeschen("*Backupset_Befehlszeile*")
        End Try
    End Sub

    <Fact>
    Public Sub LizenzfelderLiegenVorn()
        Try
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            start.Show()
            Application.DoEvents()
            start.LizenznummerEintragenToolStripMenuItem.PerformClick()
            Application.DoEvents()
            ' Panel1.Location plus TextBox1.Location gives a point in frmAbout's client
            ' coordinates when TextBox1 sits in Panel1. GetChildAtPoint returns the top-most child
            ' at that point.
            Dim about As frmAbout = Global.GarvaVio.My.MyProject.Forms.frmAbout
            ' Oben am Punkt des E-Mail-Felds liegt das Lizenzpanel, nicht das Bestellpanel.
            Assert.Same(about.Panel1, about.GetChildAtPoint(about.Panel1.Location + CType(about.TextBox1.Location, Size)))
        Finally
            FensterSchliessen()
        End Try
    End Sub

    ' "Neues Backupset...": der Name aus der InputBox gibt Set- und Config-Datei, die Liste zeigt das Set, frmBackup öffnet es;
    ' ohne Namen oder mit einem in Dateinamen verbotenen Zeichen entsteht nichts.
    <Fact>
    Public Sub NeuesBackupsetWirdAngelegtUndGeoeffnet()
        Try
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            start.Show()
            Application.DoEvents()
            Using m As New MeldungsFaenger With {.Eingabe = "NeuesSet"}
                start.Button1.PerformClick()
                Application.DoEvents()
                ' The file name has the pattern Backupset_ + name + _..._Uhr_... + .set. Single
                ' fails on zero matches or on more than one, so leftovers from a run whose Finally
                ' did not complete would break this line.
                Dim name As String = Path.GetFileName(Directory.GetFiles(Ordner, "Backupset_NeuesSet_*_Uhr_*.set").Single())
                Assert.Equal("", File.ReadAllText(Path.Combine(Ordner, name)))
                ' The new Config_ has 33 lines, the same count ConfigSchreiben and
                ' FilterTests.SetOeffnen write.
                Assert.Equal(33, File.ReadAllLines(Path.Combine(Ordner, "Config_" & name)).Length)
                Assert.StartsWith("Dateien wurden an diesem Ort erfolgreich gespeichert.", m.Texte.Single())
                Assert.Contains(name, start.FileListBox1.Items.Cast(Of String)())
                Dim fenster As frmBackup = Global.GarvaVio.My.MyProject.Forms.frmBackup
                Assert.True(fenster.Visible)
                Assert.Equal(name, fenster.Label6.Text)
                ' The file count is taken here so that the two rejected names below can be checked
                ' to create nothing.
                Dim dateien As Integer = Directory.GetFiles(Ordner).Length
                m.Eingabe = ""
                ' The start window is shown again before the second click, since the new set has
                ' been opened in frmBackup.
                start.Show()
                start.Button1.PerformClick()
                Application.DoEvents()
                Assert.StartsWith("Sie haben keinen Backupsetnamen eingegeben", m.Texte.Last())
                Assert.Equal(dateien, Directory.GetFiles(Ordner).Length)
                ' "/" is not allowed in file names, so this input must produce the character
                ' message and no new file.
                m.Eingabe = "Neues/Set"
                start.Button1.PerformClick()
                Application.DoEvents()
                Assert.StartsWith("Der Backupsetname enthält ein Zeichen", m.Texte.Last())
                Assert.Equal(dateien, Directory.GetFiles(Ordner).Length)
            End Using
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_NeuesSet*")
        End Try
    End Sub

End Class
