Imports System.IO

Public Class UpdateTests

    ' "Auf neue Version prüfen..." im Startfenster, die Adressen des Updateservers aus set_update.set.
    Private Function VersionPruefen() As frmUpdate
        ' Writes set_update.set with two addresses on local port 18089, the port the test server
        ' listens on, for the version file and the info file.
        File.WriteAllLines(Path.Combine(Ordner, "set_update.set"), New String() {"http://127.0.0.1:18089/version.txt", "http://127.0.0.1:18089/info.txt"})
        Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
        start.Show()
        Application.DoEvents()
        start.AufNeueVersionPrüfenToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Return Global.GarvaVio.My.MyProject.Forms.frmUpdate
    End Function

    <Fact>
    Public Sub ServerMeldetNeuereVersion()
        Dim server As New Global.GarvaVio.Updateserver(18089, "99.0.0.0", "Neue Filter")
        server.Starten()
        Try
            Using m As New MeldungsFaenger
                Dim fenster As frmUpdate = VersionPruefen()
                Assert.Equal("99.0.0.0", fenster.NetVersion.Text)
                Assert.Equal("Neue Filter", fenster.LabelInfo.Text)
                Assert.StartsWith("Eine neue Version ist verfügbar", fenster.LabelErgebnis.Text)
                Assert.Equal(Color.PaleGreen, fenster.Button1.BackColor)
                ' A successful check must raise no message box.
                Assert.Empty(m.Texte)
            End Using
        Finally
            ' Stopping the server in Finally frees port 18089. OhneServerKeineVerbindung relies on
            ' nothing listening there.
            server.Beenden()
            FensterSchliessen()
            Loeschen("set_update.set")
        End Try
    End Sub

    <Fact>
    Public Sub OhneServerKeineVerbindung()
        Try
            Using m As New MeldungsFaenger
                Dim fenster As frmUpdate = VersionPruefen()
                Assert.Contains(m.Texte, Function(t) t.StartsWith("Es konnte keine Verbindung mit dem Internet hergestellt werden"))
                Assert.Equal(Color.Bisque, fenster.Button1.BackColor)
                Assert.False(fenster.GroupBox2.Enabled)
            End Using
        Finally
            FensterSchliessen()
            Loeschen("set_update.set")
        End Try
    End Sub

End Class
