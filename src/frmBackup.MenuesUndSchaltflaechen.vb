' Handles the menus, buttons and help icons of the backup-set window: opening the current set's
' log file, adding one-way or two-way synchronisation jobs, switching to other forms and
' minimizing to the notification area. The set's file path in Label6.Text drives both the log file
' name and the tray menu caption. New jobs are shown in ListView1 and appended as
' semicolon-separated lines to the file whose path is in Label8.Text. Navigation handlers hide or
' close this form around showing another form, and several write "frmBackup" into the target
' form's Label1. Option Compare Text makes the string comparisons here, such as the empty-text
' checks, case-insensitive.
Option Compare Text

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents because the Handles clauses below can only bind to
    ''' WithEvents fields.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LogDateiÖffnenSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LogDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    'Log öffnen
    Private Sub LogDateiÖffnenSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogDateiÖffnenSpeichernToolStripMenuItem.Click
        Dim backupname As String 'Backupsetname ohne Endung (.set) als String definieren
        backupname = System.IO.Path.GetFileNameWithoutExtension(Label6.Text) 'Dateiname ohne Endung (.set) auslesen.
        If System.IO.File.Exists(Application.StartupPath & "\log_" & backupname & ".txt") Then  'Prüfen ob es eine Log-Datei mit dem Backupset-Namen und vorangestelltem log_ gibt
            Call CallUrl(Application.StartupPath & "\log_" & backupname & ".txt") 'Log-Datei Öffnen
        Else
            MsgBox("Für dieses Backupset existiert noch keine Log-Datei. Warscheinlich wurde für dieses Backupset noch nie eine synchronisation gestartet.", MsgBoxStyle.Information, "Log - Datei")
        End If
    End Sub
    ''' <summary>
    ''' Same lookup and fallback as the log menu item above, bound to Button3, so all three log
    ''' entry points behave identically and must be changed together.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim backupname As String 'Backupsetname ohne Endung (.set) als String definieren
        backupname = System.IO.Path.GetFileNameWithoutExtension(Label6.Text) 'Dateiname ohne Endung (.set) auslesen.
        If System.IO.File.Exists(Application.StartupPath & "\log_" & backupname & ".txt") Then  'Prüfen ob es eine Log-Datei mit dem Backupset-Namen und vorangestelltem log_ gibt
            Call CallUrl(Application.StartupPath & "\log_" & backupname & ".txt") 'Log-Datei Öffnen
        Else
            MsgBox("Für dieses Backupset existiert noch keine Log-Datei. Warscheinlich wurde für dieses Backupset noch nie eine synchronisation gestartet.", MsgBoxStyle.Information, "Log - Datei")
        End If
    End Sub
    Private Sub LogDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogDToolStripMenuItem.Click
        Dim backupname As String 'Backupsetname ohne Endung (.set) als String definieren
        backupname = System.IO.Path.GetFileNameWithoutExtension(Label6.Text) 'Dateiname ohne Endung (.set) auslesen.
        If System.IO.File.Exists(Application.StartupPath & "\log_" & backupname & ".txt") Then  'Prüfen ob es eine Log-Datei mit dem Backupset-Namen und vorangestelltem log_ gibt
            Call CallUrl(Application.StartupPath & "\log_" & backupname & ".txt") 'Log-Datei Öffnen
        Else
            MsgBox("Für dieses Backupset existiert noch keine Log-Datei. Warscheinlich wurde für dieses Backupset noch nie eine synchronisation gestartet.", MsgBoxStyle.Information, "Log - Datei")
        End If
    End Sub
    ''' <summary>
    ''' Opening this menu enables Button3 and both log menu items only when the log file for the
    ''' current set exists. Their enabled state is refreshed only here, so it can be stale until
    ''' this menu is clicked again.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        Dim backupname As String 'Backupsetname ohne Endung (.set) als String definieren
        backupname = System.IO.Path.GetFileNameWithoutExtension(Label6.Text) 'Dateiname ohne Endung (.set) auslesen.
        If System.IO.File.Exists(Application.StartupPath & "\log_" & backupname & ".txt") Then  'Prüfen ob es eine Log-Datei mit dem Backupset-Namen und vorangestelltem log_ gibt
            Button3.Enabled = True
            LogDToolStripMenuItem.Enabled = True
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = True
        Else
            Button3.Enabled = False
            LogDToolStripMenuItem.Enabled = False
            LogDateiÖffnenSpeichernToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Label1 of the settings form is set after Show, so that form's Load handler, which runs
    ''' during the first Show, does not see the value yet.
    ''' </summary>
    Private Sub EinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungenToolStripMenuItem.Click
        Me.Visible = False
        frmEinstellung.Show()
        frmEinstellung.Label1.Text = "frmBackup"
    End Sub
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        MsgBox("Quell-Laufwerk oder Quell-Verzeichnis. Sie können auch ein UNC Pfad eingeben.", MsgBoxStyle.OkOnly, "Quell - Ort")
    End Sub
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        MsgBox("Ziel-Laufwerk, Ziel-Verzeichnis.Sie können auch ein UNC Pfad eingeben. Wird meistens als Backup Ort verwendet.", MsgBoxStyle.OkOnly, "Ziel - Ort")
    End Sub

    'Synchronisation in einer Richtung machen.
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        If QuellTextBox1.Text = "" Or ZielTextBox2.Text = "" Then 'Prüfen ob in QuellTextBox1 und/oder ZielTextBox2 ein Eintrag existiert.
            MsgBox("Bevor Sie den Synchronisationsauftrag erstellen können müssen sie ein Quell - Laufwerk oder Verzeichnis und Ziel - Laufwerk oder Verzeichnis auswählen.", MsgBoxStyle.Information, "--> Synchronisationsauftrag in einer Richtung erstellen.")
            QuellTextBox1.BackColor = Color.LightGray 'Hintergrundfarbe ändern
            ZielTextBox2.BackColor = Color.LightGray
        Else
            If CheckBox_bereinigen.Checked = False Then
                ' Image index 0 of the ListView's image list is used, and the item starts checked,
                ' matching the trailing "True" written to the job file.
                ListView1.Items.Add(QuellTextBox1.Text & " ----> " & ZielTextBox2.Text, 0).Checked = True
            Else
                ListView1.Items.Add(QuellTextBox1.Text & " ----> x " & ZielTextBox2.Text, 0).Checked = True
            End If
            Dim w As System.IO.StreamWriter
            Dim file As String = Label8.Text
            ' FileMode.Append creates the job file if it is missing and positions at its end, so
            ' existing jobs are kept and the new one becomes the last line.
            Dim f As New System.IO.FileStream(file, System.IO.FileMode.Append)
            ' Encoding.Default is the system ANSI code page, so whatever reads this file back has
            ' to use the same encoding for paths with umlauts to survive.
            w = New System.IO.StreamWriter(f, System.Text.Encoding.Default)
            If CheckBox_bereinigen.Checked = False Then
                ' Stored format is marker;source;target;enabled. For example, with "D:\Daten",
                ' "E:\Backup" and clean-up checked, the line is "----> x;D:\Daten;E:\Backup;True".
                w.WriteLine("---->;" & QuellTextBox1.Text & ";" & ZielTextBox2.Text & ";" & "True")
            Else
                w.WriteLine("----> x;" & QuellTextBox1.Text & ";" & ZielTextBox2.Text & ";" & "True")
            End If
            ' Closing the writer flushes the buffered line and releases the file stream, so the
            ' job file is not left locked for the next append.
            w.Close()
        End If
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        MsgBox("Standard Synchronisation: Wenn Sie lediglich eine Sicherung vom Quellort machen wollen, ist die Synchronisation in einer Richtung inkl. Bereinigung das Richtige. Das heisst, das Zielort wird meistens als Backupablage (Backuplaufwerk oder Backupverzeichnis) verwendet. Es werden Daten vom Quellort nach Zielort gesichert, die im Zielort noch nicht existieren, also neue Daten. Zusätzlich werden existierende Dateien vom Quellort mit Dateien vom Zielort anhand vom Änderungsdatum verglichen. Das heisst, wenn eine Datei im Quellort verändert wurde, also ein neueres Änderungsdatum aufweist als die gleiche Datei im Zielort, wird die Datei im Zielort von der neueren Datei im Quellort überschrieben. Wenn Sie zusätzlich Bereinigung aktivieren, werden Daten die im Zielort existieren aber nicht mehr im Quellort vorhanden sind bereinigt (gelöscht). So wird sichergestellt das Quelle und Ziel immer gleich sind.", MsgBoxStyle.OkOnly, "----> Synchronisation in einer Richtung")
    End Sub

    'Synchronisation in beiden Richtung machen.
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If QuellTextBox1.Text = "" Or ZielTextBox2.Text = "" Then 'Prüfen ob in QuellTextBox1 und/oder ZielTextBox2 ein Eintrag existiert.
            MsgBox("Bevor Sie den Synchronisationsauftrag erstellen können müssen sie ein Quell - Laufwerk oder Verzeichnis und Ziel - Laufwerk oder Verzeichnis auswählen.", MsgBoxStyle.Information, "<--> Synchronisationsauftrag in beiden Richtungen erstellen.")
            QuellTextBox1.BackColor = Color.LightGray 'Hintergrundfarbe ändern
            ZielTextBox2.BackColor = Color.LightGray
        Else
            ListView1.Items.Add(QuellTextBox1.Text & " <----> " & ZielTextBox2.Text, 0).Checked = True
            Dim w As System.IO.StreamWriter
            Dim file As String = Label8.Text
            Dim f As New System.IO.FileStream(file, System.IO.FileMode.Append)
            w = New System.IO.StreamWriter(f, System.Text.Encoding.Default)
            ' The "<---->;source;target;True" layout matches the one-way lines, so both kinds can
            ' be told apart by the first field alone.
            w.WriteLine("<---->;" & QuellTextBox1.Text & ";" & ZielTextBox2.Text & ";" & "True")
            w.Close()
        End If
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        MsgBox("Wenn Sie zwei Laufwerke oder Verzeichnisse abgleichen wollen, ist die Synchronisation in beiden Richtungen das Richtige. Das heisst, es werden keine Daten gelöscht, es werden nur neue Daten (Verzeichnisse und Dateien) hinzugefügt oder ältere Dateien überschrieben. Wenn im Quellort Daten vorhanden sind, die im Zielort nicht existieren, werden diese im Zielort bei der Synchronisation hinzugefügt. Dasselbe gilt für das Zielort. Wenn im Zielort Daten vorhanden sind, die im Quellort nicht existieren, werden diese im Quellort hinzugefügt. Wichtig: Wenn Sie Daten löschen wollen, müssen Sie die Daten auf beiden Seiten löschen, ansonsten werden diese bei der nächsten Synchronisation wieder hinzugefügt. Dateien die gleich sind, werden anhand von Änderungsdaten verglichen und mit der neueren Datei überschrieben.", MsgBoxStyle.OkOnly, "<----> Synchronisation in beiden Richtungen")
    End Sub

    Private Sub CheckBox_bereinigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_bereinigen.CheckedChanged

    End Sub

    '-->x Icon einblenden, oder entfernen
    Private Sub CheckBox_bereinigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_bereinigen.Click
        If CheckBox_bereinigen.Checked = True Then
            TabControl1.TabPages(0).Text = "----> x"
            Label11.Visible = True
        Else
            TabControl1.TabPages(0).Text = "---->"
            Label11.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each of these product or website handlers passes a fixed web address to CallUrl.
    ''' </summary>
    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Call CallUrl("https://www.vendor.example/pages/startseite/produkte/garvavio.php")
    End Sub
    Private Sub AlvoTiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlvoTiaToolStripMenuItem.Click
        Call CallUrl("http://vendor.example")
    End Sub
    ''' <summary>
    ''' The progress form is turned into a borderless, centred, top-most window with white text on
    ''' the background resource before this form hides and the update form opens.
    ''' </summary>
    Private Sub AufNeueVersionPrüfenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufNeueVersionPrüfenToolStripMenuItem.Click
        frmProgress.Show()
        frmProgress.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = Windows.Forms.BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Auf neue Version prüfen, wird gestartet, bitte warten..."
        frmProgress.Text = "Auf neue Version prüfen, wird gestartet..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        Me.Visible = False
        frmUpdate.Show()
        frmUpdate.Label1.Text = "frmBackup"
    End Sub
    Private Sub ACSysmon2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ACSysmon2ToolStripMenuItem.Click
        Call CallUrl("https://www.vendor.example/pages/startseite/produkte/acsysmon2.php")
    End Sub
    ''' <summary>
    ''' Uses the same progress-form styling as the version check. It then opens the about form with
    ''' Panel1 shown, Button1 hidden and SetzeIcon called with 1.
    ''' </summary>
    Private Sub LizenznummerEintragenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LizenznummerEintragenToolStripMenuItem.Click
        frmProgress.Show()
        frmProgress.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = Windows.Forms.BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Lizenzinformation wird gestartet, bitte warten..."
        frmProgress.Text = "Lizenzinformation wird gestartet..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        Me.Visible = False
        frmAbout.Show()
        frmAbout.Label1.Text = "frmBackup"
        frmAbout.Panel1.Visible = True
        frmAbout.Button1.Visible = False
        frmAbout.SetzeIcon(1)
    End Sub
    ''' <summary>
    ''' Before returning to the start menu, the source and target boxes are disabled, greyed and
    ''' emptied, and Label9 and Label10 are cleared, so no paths from this set remain on the form.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        QuellTextBox1.Enabled = False
        ZielTextBox2.Enabled = False
        QuellTextBox1.BackColor = Color.LightGray
        ZielTextBox2.BackColor = Color.LightGray
        QuellTextBox1.Text = ""
        ZielTextBox2.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        frmStartmenu.Show()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The End statement stops the whole application at once. It does not run Dispose, Finalize or
    ''' pending Finally blocks.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        End
    End Sub
    Private Sub SynchronisationseinstellungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynchronisationseinstellungToolStripMenuItem.Click
        ' ConfigBackupRead runs to completion before the extended settings form is shown, so that
        ' form opens after the set data has been read.
        Call ConfigBackupRead() 'Backupsetdaten einlesen und in frmBackup anzeigen
        frmExtendedSetting.Show()
        Me.Visible = False
    End Sub
    Private Sub EmaileinstellungFürAktuellesBackupsetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmaileinstellungFürAktuellesBackupsetToolStripMenuItem.Click
        ' Same order as the synchronisation settings entry: the set data is read first, then this
        ' form hides and the e-mail form opens.
        Call ConfigBackupRead() 'Backupsetdaten einlesen und in frmBackup anzeigen
        Me.Visible = False
        frmEmail.Show()
    End Sub
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        MsgBox("Hinweis zur Synchronisation: Wenn Sie NTFS Laufwerk als Quelle mit Fat oder Fat32 Laufwerke als Ziel synchronisieren und sich auf dem NTFS Laufwerk eine Datei befindet, welche grösser ist als 4 GB, werden diese grossen Dateien nicht kopiert. Fat32 unterstützt keine Dateien, welche grösser sind als 4 GB.", MsgBoxStyle.OkOnly, "Fat32 und grosse Dateien")
    End Sub

    'Synchronisation in Benachrichtigunsleiste
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The tray menu caption embeds the current set path, for example "Synchronisation von
        ' (C:\Sets\Daily.set) starten...".
        SynchronisationVonStartenToolStripMenuItem.Text = "Synchronisation von (" & Label6.Text & ") starten..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ContextMenuStrip = ContextMenuStripNotify

        'für ToolStripComboBox1 Combobox vorbereiten.
        ToolStripComboBox1.ComboBox.Items.Clear()

        'für ToolStripComboBox2 Combobox vorbereiten.
        ToolStripComboBox2.ComboBox.Items.Clear()

        'ToolStripComboBox1

        ' For Schleife initialisieren
        Dim irc As Int32
        irc = -1 'defaultwert
        Dim imc As Int32
        ' Both combo boxes are cleared first, so repeated minimizing does not duplicate entries.
        ' The placeholder then takes index 0, which makes each set's combo index its FileListBox1
        ' index plus one. For example, the set at list index 1 appears at combo index 2.
        imc = frmStartmenu.FileListBox1.Items.Count ' anzahl Einträge
        'Backupsetname in ToolStripComboBox1 eintragen.
        ToolStripComboBox1.ComboBox.Items.Add("Backupset auswählen...")
        ToolStripComboBox1.ComboBox.Text = "Backupset auswählen..."

        ' For Schleife starten
        Try
            ' Any exception inside the loop is caught and discarded, and items already copied stay
            ' in the combo box.
            For irc = 0 To imc
                ToolStripComboBox1.ComboBox.Items.Add(frmStartmenu.FileListBox1.Items(irc))
            Next
        Catch
        End Try

        'ToolStripComboBox2

        ' For Schleife initialisieren
        Dim irc2 As Int32
        irc2 = -1 'defaultwert
        Dim imc2 As Int32
        ' The second combo box receives the same placeholder and the same entries, in the same
        ' order, as the first.
        imc2 = frmStartmenu.FileListBox1.Items.Count ' anzahl Einträge
        'Backupsetname in ToolStripComboBox2 eintragen.
        ToolStripComboBox2.ComboBox.Items.Add("Backupset auswählen...")
        ToolStripComboBox2.ComboBox.Text = "Backupset auswählen..."

        ' For Schleife starten
        Try
            For irc2 = 0 To imc2
                ToolStripComboBox2.ComboBox.Items.Add(frmStartmenu.FileListBox1.Items(irc2))
            Next
        Catch
        End Try

        ' The form is only hidden, not closed, so the tray menu handlers can show it again with
        ' its current contents.
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Double-clicking the tray icon removes the icon and restores this form, so the icon and the
    ''' form are not visible at the same time.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        NotifyIcon1.Visible = False
        Me.Visible = True
    End Sub
    ''' <summary>
    ''' Same reset and return to the start menu as Button8. The tray icon is also hidden first, so
    ''' no icon remains once this form closes.
    ''' </summary>
    Private Sub GarvaVioÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GarvaVioÖffnenToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        QuellTextBox1.Enabled = False
        ZielTextBox2.Enabled = False
        QuellTextBox1.BackColor = Color.LightGray
        ZielTextBox2.BackColor = Color.LightGray
        QuellTextBox1.Text = ""
        ZielTextBox2.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        frmStartmenu.Show()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opening settings from the tray removes the icon, keeps this form hidden and writes
    ''' "frmBackup" into the settings form's Label1 after showing it.
    ''' </summary>
    Private Sub EinstellungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        Me.Visible = False
        frmEinstellung.Show()
        frmEinstellung.Label1.Text = "frmBackup"
    End Sub
    ''' <summary>
    ''' Me.Show sets Visible to True, so this behaves like the tray double-click.
    ''' </summary>
    Private Sub AktuellesBackupsetÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktuellesBackupsetÖffnenToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        Me.Show()
    End Sub
    ''' <summary>
    ''' Identical to Button10: the tray caption is set, both combo boxes are rebuilt from
    ''' frmStartmenu.FileListBox1, and this form is hidden. The two handlers must be changed
    ''' together.
    ''' </summary>
    Private Sub ImInfobereichMinimierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImInfobereichMinimierenToolStripMenuItem.Click
        SynchronisationVonStartenToolStripMenuItem.Text = "Synchronisation von (" & Label6.Text & ") starten..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ContextMenuStrip = ContextMenuStripNotify

        'für ToolStripComboBox1 Combobox vorbereiten.
        ToolStripComboBox1.ComboBox.Items.Clear()

        'für ToolStripComboBox2 Combobox vorbereiten.
        ToolStripComboBox2.ComboBox.Items.Clear()

        'ToolStripComboBox1

        ' For Schleife initialisieren
        Dim irc As Int32
        irc = -1 'defaultwert
        Dim imc As Int32
        imc = frmStartmenu.FileListBox1.Items.Count ' anzahl Einträge
        'Backupsetname in ToolStripComboBox1 eintragen.
        ToolStripComboBox1.ComboBox.Items.Add("Backupset auswählen...")
        ToolStripComboBox1.ComboBox.Text = "Backupset auswählen..."

        ' For Schleife starten
        Try
            For irc = 0 To imc
                ToolStripComboBox1.ComboBox.Items.Add(frmStartmenu.FileListBox1.Items(irc))
            Next
        Catch
        End Try

        'ToolStripComboBox2

        ' For Schleife initialisieren
        Dim irc2 As Int32
        irc2 = -1 'defaultwert
        Dim imc2 As Int32
        imc2 = frmStartmenu.FileListBox1.Items.Count ' anzahl Einträge
        'Backupsetname in ToolStripComboBox2 eintragen.
        ToolStripComboBox2.ComboBox.Items.Add("Backupset auswählen...")
        ToolStripComboBox2.ComboBox.Text = "Backupset auswählen..."

        ' For Schleife starten
        Try
            For irc2 = 0 To imc2
                ToolStripComboBox2.ComboBox.Items.Add(frmStartmenu.FileListBox1.Items(irc2))
            Next
        Catch
        End Try

        Me.Visible = False
    End Sub
End Class
