''' <summary>
''' Shows which license edition applies and offers previews of individual features. On load it sets
''' demoprogramm to "1" for demo or "0" for the full version, and swaps the banner image to match. A
''' failed local license-file check means demo mode. Otherwise an online check decides when the test
''' host answers, and stored registry settings decide when it doesn't. Each feature picture hides
''' this form and fills the shared frmImage with a title, a description and a screenshot. Closing
''' this form brings frmAbout back to the front and hides frmImage.
''' </summary>
Public Class frmMyVersion
    ''' <summary>
    ''' Public so other forms can read the mode. "1" means demo, "0" means full version, and the
    ''' field stays Nothing until Load has run.
    ''' </summary>
    Public demoprogramm As String
    Private Sub frmMyVersion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing always restores frmAbout on top and visible, and hides any open feature preview
        ' so it doesn't stay on screen after this form is gone.
        frmAbout.TopMost = True
        frmAbout.Visible = True
        frmImage.Visible = False
    End Sub
    Private Sub frmMyVersion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'LizenzDatei abfrage
        Dim myResult As Boolean
        ' The online and offline checks below run only when myResult comes back True. A False
        ' result goes straight to demo mode.
        LizenzDateiAbfrage(myResult)
        If myResult = False Then
            demoprogramm = "1"
            PictureBox1.BackgroundImage = My.Resources.free_voll_ihre_free
        Else
            'Internet Connection abfragen
            Dim [boolean] As Boolean
            Dim Testhost As String
            Testhost = "http://www.vendor-host.example"
            ' Whether this host is reachable decides if the license is verified online or against
            ' the locally stored activation settings.
            [boolean] = IsURLAvail(Testhost)
            If [boolean] = True Then

                'Anschliessend Lizenz online abfragen
                LizenzOnlineAbfrage(Lizenz_Username, ComputerID, Lizenz_Email, Lizenz_Lizenznummer, LizenzOnlineAbfrageBoolean)

                ' LizenzOnlineAbfrageBoolean is read right after the online call, so that call's
                ' outcome alone sets the mode here.
                If LizenzOnlineAbfrageBoolean = False Then
                    demoprogramm = "1"
                    PictureBox1.BackgroundImage = My.Resources.free_voll_ihre_free
                Else
                    demoprogramm = "0"
                    PictureBox1.BackgroundImage = My.Resources.free_voll_ihre
                End If
            Else
                ' Offline fallback: GetSetting reads the application's stored settings and returns
                ' "" when an entry is missing, so a missing aktiv entry fails the "1" test. Full
                ' mode needs all three matches. For example, settings whose id differs from the
                ' current ComputerID fall through to demo mode.
                If GetSetting("lzmode", "Einstellungen", "aktiv", "") = "1" And GetSetting("lzmode", "Einstellungen", "id", "") = ComputerID And GetSetting("lzmode", "Einstellungen", "liz", "") = Lizenz_Lizenznummer Then
                    demoprogramm = "0"
                    PictureBox1.BackgroundImage = My.Resources.free_voll_ihre
                Else
                    demoprogramm = "1"
                    PictureBox1.BackgroundImage = My.Resources.free_voll_ihre_free
                End If
            End If


        End If

        ' Once the license state is known, the progress form is set to a fixed border, its picture
        ' and panel are hidden, it is given a height of 165, and it is then closed.
        frmProgress.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        frmProgress.PictureBox1.Visible = False
        frmProgress.Panel2.Visible = False
        frmProgress.Height = 165
        frmProgress.Close()

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' The form is hidden rather than closed, so FormClosing doesn't run and frmAbout stays
        ' where it is. frmImage is shown first and then filled in, so its title, text and picture
        ' change while it is already visible.
        Me.Visible = False
        frmImage.Show()
        frmImage.Text = "Filtereinstellung"
        frmImage.Label1.Text = "Filtereinstellung"
        frmImage.Label2.Text = "In den Filtereinstellung haben Sie die Möglichkeit bestimmte Dateien oder alle Dateien mit bestimmter Dateierweiterung oder Verzeichnisse von der Synchronisation auszuschliessen. Achtung: Die Filtereinstellungen werden dem Backupset zugewiesen. Wenn Sie für bestimmte Synchronisationsaufträge im Backupset die Filtereinstellungen nicht zuweisen wollen müssen Sie diese Aufträge im Backupset deaktivieren."
        frmImage.PictureBox1.BackgroundImage = My.Resources.filter_image
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' Same pattern as the filter preview, here filled with the advanced synchronisation
        ' options.
        Me.Visible = False
        frmImage.Show()
        frmImage.Text = "Erweiterte Synchronisationsoptionen"
        frmImage.Label1.Text = "Synchronisationsoptionen"
        frmImage.Label2.Text = "In den Erweiterten Synchronisationsoptionen haben Sie die Möglichkeit zum Beispiel alle Dateien zu überschreiben oder nur ältere Dateien usw."
        frmImage.PictureBox1.BackgroundImage = My.Resources.sync_setting_image
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' Same pattern, here for the per-backup-set email notification.
        Me.Visible = False
        frmImage.Show()
        frmImage.Text = "Emailbenachrichtigung"
        frmImage.Label1.Text = "Emailbenachrichtigung"
        frmImage.Label2.Text = "Definieren Sie für jedes Backupset Emailbenachrichtigung mit unterschiedlichen Betreff und Nachrichtentext.Nach einer Synchronisation können Sie an einen bestimmten Emailempfänger einen Synchronisationsrapport senden."
        frmImage.PictureBox1.BackgroundImage = My.Resources.email_image
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Same pattern, here for starting the default backup set from the command line.
        Me.Visible = False
        frmImage.Show()
        frmImage.Text = "Parameter"
        frmImage.Label1.Text = "Parameter"
        frmImage.Label2.Text = "Ab Version 1.0.0.8 von GarvaVio haben Sie die Möglichkeit das Programm über einen Syntax im DosFenster mit dem standard Backupset zu starten und zu synchronisieren."
        frmImage.PictureBox1.BackgroundImage = My.Resources.parameter_image
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ' Same pattern, here for scheduled synchronisation on chosen weekdays and times.
        Me.Visible = False
        frmImage.Show()
        frmImage.Text = "Aufgabenplanung"
        frmImage.Label1.Text = "Aufgabenplanung"
        frmImage.Label2.Text = "Ab Version 1.0.1.0 von GarvaVio haben Sie die Möglichkeit ein Zeitgesteuerte Synchronisation an bestimmten Wochentagen und bestimmten Zeiten vom Programm starten zu lassen."
        frmImage.PictureBox1.BackgroundImage = My.Resources.aufgabenplanung_image
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Closing raises FormClosing, which brings frmAbout back and hides frmImage.
        Me.Close()
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

    End Sub
End Class
