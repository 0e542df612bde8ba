' Das Einstellungsfenster (frmEinstellung), geöffnet wie im Programm: Startfenster, Extra/Einstellung.
Imports System.IO
Imports netDumbster.smtp

Public Class EinstellungTests

    Private ReadOnly Property SetApp() As String
        Get
            ' Zeile reads this file from disk on every call, so the asserts check what was saved,
            ' not what the window shows.
            Return Path.Combine(Ordner, "set_app.set")
        End Get
    End Property

    ' Startfenster zeigen und Extra/Einstellung wählen; gibt das Einstellungsfenster zurück.
    Private Function Oeffnen() As frmEinstellung
        Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
        start.Show()
        Application.DoEvents()
        start.EinstellungToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Return Global.GarvaVio.My.MyProject.Forms.frmEinstellung
    End Function

    ' Ein Mausklick auf ein Steuerelement (CheckBox, ListBox), das kein PerformClick hat.
    Private Sub Klicken(ByVal c As Control)
        ' OnClick is protected on Control, so it is called through reflection with NonPublic and
        ' Instance; this raises Click exactly as a mouse click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Function Zeile(ByVal nummer As Integer) As String
        ' nummer is one-based: Zeile(1) returns the first line. A file shorter than nummer lines
        ' makes the array index throw.
        Return File.ReadAllLines(SetApp)(nummer - 1)
    End Function

    <Fact>
    Public Sub HilfeSymboleAusblendenWirktImBackupfenster()
        ' Deleting set_app.set first makes the window start from its defaults, where CheckBox1 is
        ' expected to be checked.
        Loeschen("set_app.set")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Einst1.set"), "")
        Try
            Dim einst As frmEinstellung = Oeffnen()
            Assert.True(einst.CheckBox1.Checked)
            Klicken(einst.CheckBox1)
            Assert.Equal("False", Zeile(1))
            ' Schließen zeigt das aufrufende Fenster wieder; von dort wird das Backupset geöffnet.
            einst.Close()
            Application.DoEvents()
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            Assert.True(start.Visible)
            start.FileListBox1.SelectedItem = "Backupset_Einst1.set"
            Using m As New MeldungsFaenger
                start.Button2.PerformClick()
                Application.DoEvents()
            End Using
            Dim backup As frmBackup = Global.GarvaVio.My.MyProject.Forms.frmBackup
            Assert.True(backup.Visible)
            ' The option cleared above must hide PictureBox3 in the backup window opened
            ' afterwards.
            Assert.False(backup.PictureBox3.Visible)
        Finally
            FensterSchliessen()
            Loeschen("set_app.set", "*Backupset_Einst1*")
        End Try
    End Sub

    <Fact>
    Public Sub StandardBackupsetWaehlen()
        Loeschen("set_app.set")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Einst2.set"), "")
        Try
            Dim einst As frmEinstellung = Oeffnen()
            ' Fresh settings show the placeholder text instead of a set name.
            Assert.Equal("Standard-Backupset auswählen...", einst.ComboBox1.Text)
            einst.ComboBox1.SelectedItem = "Backupset_Einst2.set"
            Assert.Equal("Backupset_Einst2.set", Zeile(39))
            einst.Close()
            Assert.Equal("Backupset_Einst2.set", Oeffnen().ComboBox1.Text)
        Finally
            FensterSchliessen()
            Loeschen("set_app.set", "*Backupset_Einst2*")
        End Try
    End Sub

    <Fact>
    Public Sub EmpfaengerHinzufuegenLoeschenAlleLoeschen()
        Loeschen("set_app.set")
        Try
            Dim einst As frmEinstellung = Oeffnen()
            For Each adresse As String In New String() {"eins@example.test", "zwei@example.test"}
                einst.TextBox6.Text = adresse
                einst.Button1.PerformClick()
            Next
            Assert.Equal("eins@example.test", Zeile(19))
            Assert.Equal("zwei@example.test", Zeile(20))
            ' Ohne Auswahl kommt die Meldung und nichts wird gelöscht.
            Using m As New MeldungsFaenger
                einst.Button3.PerformClick()
                Assert.Contains("Sie müssen zuerst einen Empfänger", m.Texte(0))
            End Using
            einst.ListBox1.SelectedIndex = 0
            ' Setting SelectedIndex is followed by a click so the window handles it the same way
            ' as a user selection.
            Klicken(einst.ListBox1)
            einst.Button3.PerformClick()
            Assert.Equal("", Zeile(19))
            Assert.Equal("zwei@example.test", Zeile(20))
            ' Der nächste neue Empfänger kommt in den frei gewordenen ersten Platz.
            einst.TextBox6.Text = "drei@example.test"
            einst.Button1.PerformClick()
            Assert.Equal("drei@example.test", Zeile(19))
            einst.Button4.PerformClick()
            Assert.All(File.ReadAllLines(SetApp).Skip(18).Take(20), Sub(z) Assert.Equal("", z))
            Assert.All(einst.ListBox1.Items.Cast(Of Object), Sub(z) Assert.Equal("", z))
        Finally
            FensterSchliessen()
            Loeschen("set_app.set")
        End Try
    End Sub

    <Fact>
    Public Sub TestemailAnAusgewaehltenEmpfaenger()
        Loeschen("set_app.set")
        ' Das Programm nimmt nur Ports bis 32767 (Convert.ToInt16 in Email).
        Dim server As SimpleSmtpServer = SimpleSmtpServer.Start(2642)
        Try
            Dim einst As frmEinstellung = Oeffnen()
            einst.TextBox1.Text = "127.0.0.1"
            einst.NumericUpDown1.Value = 2642
            einst.TextBox6.Text = "empfaenger@example.test"
            einst.Button1.PerformClick()
            einst.ListBox1.SelectedIndex = 0
            Klicken(einst.ListBox1)
            ' Button5 sends the test email to the selected recipient; success sets ImageIndex 1
            ' and failure sets 2, as the later asserts show.
            einst.Button5.PerformClick()
            Assert.Equal(1, server.ReceivedEmailCount)
            Assert.Equal("empfaenger@example.test", server.ReceivedEmail(0).ToAddresses(0).Address)
            Assert.Equal(1, einst.Button5.ImageIndex)
            ' Ohne Server: Fehlermeldung und Bild 2.
            server.Stop()
            Using m As New MeldungsFaenger
                einst.Button5.PerformClick()
                Assert.Contains("Testemail konnte nicht an ----> empfaenger@example.test", m.Texte(0))
            End Using
            Assert.Equal(2, einst.Button5.ImageIndex)
            ' Neu geöffnet zeigt das Fenster den gespeicherten Server.
            einst.Close()
            einst = Oeffnen()
            Assert.Equal("127.0.0.1", einst.TextBox1.Text)
            ' NumericUpDown.Value is Decimal, so the expected value is written 2642D to match its
            ' type.
            Assert.Equal(2642D, einst.NumericUpDown1.Value)
        Finally
            server.Stop()
            FensterSchliessen()
            Loeschen("set_app.set")
        End Try
    End Sub

    <Fact>
    Public Sub WebseitenUndWebserver()
        Loeschen("set_app.set")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Einst5.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "Config_Backupset_Einst5.set"), "True")
        File.WriteAllText(Path.Combine(Ordner, "log_Backupset_Einst5.txt"), "Eintrag im Protokoll")
        ' Port 0 lets the system pick a free port; keeping the listener running holds that port,
        ' so the first web server start cannot bind to it.
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Dim port As Integer = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        Try
            Dim einst As frmEinstellung = Oeffnen()
            einst.TextBox8.Text = "127.0.0.1"
            einst.NumericUpDown3.Value = port
            ' Solange der Port belegt ist, startet der Server nicht; das Programm läuft weiter, und das Fenster lädt.
            AppSetRead()
            Dim web As frmWebserver = Global.GarvaVio.My.MyProject.Forms.frmWebserver
            Dim geladen As Boolean = False
            ' The Load handler records that the window opened even though its server could not
            ' start.
            AddHandler web.Load, Sub() geladen = True
            einst.Button6.PerformClick()
            Application.DoEvents()
            Assert.True(geladen)
            ' The private mainThread field is read through reflection to wait up to 10 seconds for
            ' the failed server thread to end before the retry.
            CType(GetType(frmWebserver).GetField("mainThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(web), Threading.Thread).Join(10000)
            web.Close()
            ' Freeing the port lets the second start bind to it.
            frei.Stop()
            einst.Button6.PerformClick()
            Application.DoEvents()
            Dim basis As String = "http://127.0.0.1:" & port & "/garvavio/"
            Assert.Contains("Backupset_Einst5.html", Holen(basis & "index.html"))
            Assert.Contains("Emailbenachrichtigung", Holen(basis & "Backupset_Einst5.html"))
            Assert.Contains("Eintrag im Protokoll", Holen(basis & "log_Backupset_Einst5.html"))
            ' The info page is named after the machine name and must link back to index.html.
            Assert.Contains(basis & "index.html", Holen(basis & "info_" & Environment.MachineName & ".html"))
        Finally
            frei.Stop()
            Global.GarvaVio.My.MyProject.Forms.frmWebserver.Close()
            FensterSchliessen()
            Loeschen("set_app.set", "*Backupset_Einst5*", "index.html", "info_*.html")
        End Try
    End Sub

    ' Holt eine Seite; der Server meldet jede Anfrage im Fenster (Invoke), daher laufen hier die Meldungen weiter.
    Private Function Holen(ByVal url As String) As String
        Dim anfrage As Threading.Tasks.Task(Of String) = New Net.WebClient().DownloadStringTaskAsync(url)
        ' The loop stops when the download completes or after 20 seconds, whichever comes first;
        ' Result then returns the page text.
        Dim bis As Date = Now.AddSeconds(20)
        While Not anfrage.IsCompleted And Now < bis
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return anfrage.Result
    End Function

End Class
