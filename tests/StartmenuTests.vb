' Tests für das Startfenster: Befehlszeile (hinter der Lizenzprüfung) und Lizenzansicht.
Imports System.IO

Public Class StartmenuTests

    <Fact>
    Public Sub BefehlszeileMeldetUnbekanntesBackupset()
        ' Der Runner gibt die Argumente: Parameter1 ist "GarvaVio.Tests.dll", kein Backupset.
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Issue17.set"), "")
        Try
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            start.Show()
            Application.DoEvents()
            Using m As New MeldungsFaenger
                start.ParameterAusfuehren()
                Assert.Equal(1, m.Texte.Count)
                Assert.StartsWith("Backupsetname -" & Global.GarvaVio.Module1.Parameter1 & "- existiert nicht oder", m.Texte(0))
            End Using
        Finally
            Global.GarvaVio.Module1.Parameter1 = Nothing
            Global.GarvaVio.Module1.Parameter2 = Nothing
            FensterSchliessen()
            Loeschen("*Backupset_Issue17*")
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
            Dim about As frmAbout = Global.GarvaVio.My.MyProject.Forms.frmAbout
            ' Oben am Punkt des E-Mail-Felds liegt das Lizenzpanel, nicht das Bestellpanel.
            Assert.Same(about.Panel1, about.GetChildAtPoint(about.Panel1.Location + CType(about.TextBox1.Location, Size)))
        Finally
            FensterSchliessen()
        End Try
    End Sub

End Class
