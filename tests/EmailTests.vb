' Tests der Emaileinstellung je Backupset (frmEmail), der Testemail und der Email nach einer Synchronisation.
Imports System.IO
Imports netDumbster.smtp

Public Class EmailTests

    ' Der Port des SMTP-Servers auf diesem Rechner; das Programm nimmt nur Ports bis 32767 (Convert.ToInt16).
    Private Const SmtpPort As Integer = 2641

    ' set_app.set mit dem Emailserver auf diesem Rechner (Zeilen 11-18, Zeitlimit eine Minute) und drei Adressen im
    ' Adressbuch (Zeilen 19-21).
    Private Sub ProgrammEinstellung(ByVal port As Integer)
        Loeschen("set_app.set")
        Global.GarvaVio.Module1.AppSetRead()
        Dim datei As String = Path.Combine(Ordner, "set_app.set")
        ' The fields are host, port, a 60000 ms timeout, two empty fields, False, sender address,
        ' sender name, then the three address-book entries.
        Dim werte() As String = {"127.0.0.1", CStr(port), "60000", "", "", "False", "absender@test.ch", "GarvaVio Test", "anna@test.ch", "beat@test.ch", "carla@test.ch"}
        For i As Integer = 0 To werte.Length - 1
            Global.GarvaVio.Module1.ChangeLine(datei, 11 + i, werte(i))
        Next
    End Sub

    ' Backupset im Startfenster auswählen und öffnen, dann frmEmail so öffnen wie der Menüeintrag
    ' "Emaileinstellung für aktuelles Backupset" (der Menüeintrag liegt hinter der Lizenzprüfung).
    Private Function EmailFenster(ByVal backupset As String) As frmEmail
        Dim backup As frmBackup = SetOeffnen(backupset)
        backup.ConfigBackupRead()
        ' The backup window is hidden while frmEmail is shown; ZurückButton later shows it again,
        ' which the first test checks.
        backup.Visible = False
        Dim email As frmEmail = Global.GarvaVio.My.MyProject.Forms.frmEmail
        email.Show()
        Application.DoEvents()
        Return email
    End Function

    Private Sub Hinzufuegen(ByVal email As frmEmail, ByVal adresse As String)
        ' An address is picked from the address book in ComboBox2, and Button1 copies it into the
        ' recipient list ListBox1.
        email.ComboBox2.SelectedItem = adresse
        email.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub EinstellungWirdJeBackupsetGespeichert()
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Email1.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Email2.set"), "")
        ' Port 25 is only stored here; this test sends nothing.
        ProgrammEinstellung(25)
        Try
            Dim email As frmEmail = EmailFenster("Backupset_Email1.set")
            Assert.Equal("Backupset_Email1.set", email.LabelBackupsetname.Text)
            email.CheckBox1.Checked = True
            email.TextBox1.Text = "Betreff Eins"
            email.TextBox2.Text = "Text Eins"
            email.ComboBox1.Text = "Hoch"
            Hinzufuegen(email, "anna@test.ch")
            Hinzufuegen(email, "beat@test.ch")
            ' The first entry is removed and a third address added; the reopened window shows the
            ' third address in the freed slot 0 and the second address still at index 1.
            email.ListBox1.SelectedIndex = 0
            email.Button3.PerformClick()
            Hinzufuegen(email, "carla@test.ch")
            ' OK saves the settings to the set's Config_ file; ZurückButton then returns to the
            ' backup window.
            email.OKButton.PerformClick()
            email.ZurückButton.PerformClick()
            Application.DoEvents()
            Assert.True(Global.GarvaVio.My.MyProject.Forms.frmBackup.Visible)
            FensterSchliessen()

            email = EmailFenster("Backupset_Email1.set")
            Assert.True(email.CheckBox1.Checked)
            Assert.Equal("Betreff Eins", email.TextBox1.Text)
            Assert.Equal("Text Eins", email.TextBox2.Text)
            Assert.Equal("Hoch", email.ComboBox1.Text)
            Assert.Equal("carla@test.ch", CStr(email.ListBox1.Items(0)))
            Assert.Equal("beat@test.ch", CStr(email.ListBox1.Items(1)))
            Assert.Equal("", CStr(email.ListBox1.Items(2)))
            FensterSchliessen()

            ' Backupset 2 hat noch keine Config_-Datei: es zeigt seine eigenen (leeren) Werte, nicht die von Backupset 1.
            email = EmailFenster("Backupset_Email2.set")
            Assert.False(email.CheckBox1.Checked)
            Assert.Equal("", email.TextBox1.Text)
            ' A set without saved settings still shows twenty empty recipient slots.
            Assert.Equal(20, email.ListBox1.Items.Count)
            Assert.Equal("", CStr(email.ListBox1.Items(0)))
            Hinzufuegen(email, "beat@test.ch")
            email.Button4.PerformClick()
            ' After Button4, the fifth line (index 4) of the set's config file is empty, even
            ' though an address was just added.
            Assert.Equal("", File.ReadAllLines(Path.Combine(Ordner, "Config_Backupset_Email2.set"))(4))
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Email*", "set_app.set")
        End Try
    End Sub

    <Fact>
    Public Sub TestemailErreichtDenServer()
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Email3.set"), "")
        ' The server is started before the settings are written, so the first send reaches it.
        Dim server As SimpleSmtpServer = SimpleSmtpServer.Start(SmtpPort)
        ProgrammEinstellung(SmtpPort)
        Try
            Dim email As frmEmail = EmailFenster("Backupset_Email3.set")
            Hinzufuegen(email, "anna@test.ch")
            email.TextBox1.Text = "Betreff Test"
            Using m As New MeldungsFaenger
                email.Button5.PerformClick()
                ' A successful send shows no message box.
                Assert.Empty(m.Texte)
            End Using
            Assert.Equal(1, server.ReceivedEmailCount)
            Assert.Equal("anna@test.ch", server.ReceivedEmail(0).ToAddresses(0).Address)
            Assert.Equal("Betreff Test", server.ReceivedEmail(0).Subject)
            Assert.Equal(1, email.Button5.ImageIndex)
        Finally
            server.Stop()
            FensterSchliessen()
            Loeschen("*Backupset_Email3*", "set_app.set")
        End Try
    End Sub

    <Fact>
    Public Sub SynchronisationSendetJedemEmpfaengerEineEmail()
        Dim quelle As String = Path.Combine(Ordner, "EmailQuelle")
        Dim ziel As String = Path.Combine(Ordner, "EmailZiel")
        Directory.CreateDirectory(quelle)
        Directory.CreateDirectory(ziel)
        File.WriteAllText(Path.Combine(quelle, "a.txt"), "a")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Email4.set"), "---->;" & quelle & ";" & ziel & ";True" & vbCrLf)
        Dim server As SimpleSmtpServer = SimpleSmtpServer.Start(SmtpPort)
        ProgrammEinstellung(SmtpPort)
        Try
            Dim email As frmEmail = EmailFenster("Backupset_Email4.set")
            email.CheckBox1.Checked = True
            email.TextBox1.Text = "Sync fertig"
            Hinzufuegen(email, "anna@test.ch")
            Hinzufuegen(email, "beat@test.ch")
            email.OKButton.PerformClick()
            ' The window is closed directly instead of through ZurückButton; DoEvents lets the
            ' close finish before the sync starts.
            email.Close()
            Application.DoEvents()
            Using m As New MeldungsFaenger
                Global.GarvaVio.My.MyProject.Forms.frmBackup.SyncButton.PerformClick()
            End Using
            ' The sync sends one email per listed recipient: two recipients, two emails.
            Assert.Equal(2, server.ReceivedEmailCount)
            Dim log As String = File.ReadAllText(Path.Combine(Ordner, "log_Backupset_Email4.txt"), System.Text.Encoding.Default)
            Assert.Contains("Email wurde erfolgreich gesendet; anna@test.ch", log)
            ' Each recipient gets its own success line in the set's log.
            Assert.Contains("Email wurde erfolgreich gesendet; beat@test.ch", log)
        Finally
            server.Stop()
            FensterSchliessen()
            ' The sync also writes sync_verlauf.txt, so it is removed along with the set files.
            Loeschen("*Backupset_Email4*", "set_app.set", "sync_verlauf.txt")
            Directory.Delete(quelle, True)
            Directory.Delete(ziel, True)
        End Try
    End Sub

End Class
