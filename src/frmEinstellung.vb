Imports System.Net.Mail
Imports System.Windows.FORMS
Imports System.Drawing
Imports System.Security.Cryptography

Partial Public Class frmEinstellung
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Holds the name of the window that opened this form, which FormClosed uses to decide which
    ''' window to show again.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds exactly 20 recipient slots, indexes 0 to 19, each tied to settings line index + 19;
    ''' empty strings mark free slots.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Holds either the marker "leer" or the selected list index as text, carrying the selection
    ''' from ListBox1_Click to Button3_Click.
    ''' </summary>
    Friend WithEvents LabelSelectIndex As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Holds the text of the last clicked entry, which Button5_Click uses as the test mail
    ''' recipient.
    ''' </summary>
    Friend WithEvents LabelSelectText As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Used only by Button7_Click to pick the local web directory.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog


    ''' <summary>
    ''' Clears all 20 recipient slots in the list and in the settings file.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button4.Click
        ' Entries are blanked, not removed, so each list index stays tied to its file line.
        ' ListBox1 must hold at least 20 items, or these assignments throw.
        ListBox1.Items(0) = ""
        ListBox1.Items(1) = ""
        ListBox1.Items(2) = ""
        ListBox1.Items(3) = ""
        ListBox1.Items(4) = ""
        ListBox1.Items(5) = ""
        ListBox1.Items(6) = ""
        ListBox1.Items(7) = ""

        ListBox1.Items(8) = ""
        ListBox1.Items(9) = ""
        ListBox1.Items(10) = ""
        ListBox1.Items(11) = ""
        ListBox1.Items(12) = ""
        ListBox1.Items(13) = ""
        ListBox1.Items(14) = ""
        ListBox1.Items(15) = ""

        ListBox1.Items(16) = ""
        ListBox1.Items(17) = ""
        ListBox1.Items(18) = ""
        ListBox1.Items(19) = ""

        ChangeLine(Application.StartupPath & "\set_app.set", 19, "")

        ChangeLine(Application.StartupPath & "\set_app.set", 20, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 21, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 22, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 23, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 24, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 25, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 26, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 27, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 28, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 29, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 30, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 31, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 32, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 33, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 34, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 35, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 36, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 37, "")
        ChangeLine(Application.StartupPath & "\set_app.set", 38, "")

    End Sub


    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.Click
        ' The index is kept as label text because Button3_Click reads it back with CInt.
        LabelSelectIndex.Text = ListBox1.SelectedIndex
        LabelSelectText.Text = ListBox1.Text

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Deletes only the selected recipient, both in the list and on its settings line.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click

        ' "leer" marks that no recipient is selected. ListBox1_Click replaces it with the selected
        ' index.
        If LabelSelectIndex.Text = "leer" Then
            MsgBox("Sie müssen zuerst einen Empfänger in der Liste auswählen um einen Eintrag löschen zu können.", MsgBoxStyle.Information, "Empfänger löschen")
        Else
            ListBox1.Items(CInt(LabelSelectIndex.Text)) = ""
            ChangeLine(Application.StartupPath & "\set_app.set", CDbl(LabelSelectIndex.Text) + 19, "")
        End If
        ' The marker is reset on both paths, so a second click needs a fresh selection before
        ' anything is cleared.
        LabelSelectIndex.Text = "leer"

    End Sub

    ''' <summary>
    ''' Sends a test mail with the stored server settings, so the user can check the mail
    ''' configuration before it is used elsewhere.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click

        ' This reloads the line_ values from the settings file first, so the test mail uses the
        ' stored settings and not values from an earlier read.
        AppSetRead()
        ' The recipient is the last clicked list entry.
        Email(line_17, line_18, LabelSelectText.Text, "Testemail - SolviRel", "Emaileinstellung Erfolgreich", "Normal", line_11, line_12, line_13, line_14, line_15, False)
    End Sub

    ''' <summary>
    ''' Help icon that only shows a fixed message and changes no settings.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles PictureBox3.Click
        MsgBox("Globale Email und Web-Server konfiguration. Email: Hier geben Sie sämtliche Informationen zum Emailserver inkl. Empfänger für die Emailbenachrichtigung ein. Betreff, Nachrichtentext können Sie in das Backupset eingeben. Das hat den Vorteil, dass Sie für jedes Backupset einen anderen Nachrichtentext und Betreff wählen können. Web-Server: Über den Internet Explorer den Status von überall abrufen. Hier konfigurieren (Port, Webstartname, Lokales Webverzeichnis) Sie den Webserver und starten den Dienst.", MsgBoxStyle.OkOnly, "Globale Email und Web-Server Einstellungen")

    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles PictureBox8.Click
        MsgBox("Achtung: Wenn es eine unbeaufsichtigte Synchronisation ist,  sollten Sie die Warnmeldung nicht aktivieren, da bei einer Warnmeldung die Synchronisation angehalten wird, bis Sie die Meldung bestätigt haben. Warnmeldungen werden auch in der Synchronisations Logdatei eingetragen.", MsgBoxStyle.OkOnly, "Wichtiger Hinweis")
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "" Or ComboBox1.Text = "Standard-Backupset auswählen..." Then

        Else
            ChangeLine(Application.StartupPath & "\set_app.set", 39, ComboBox1.Text)
        End If
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles PictureBox4.Click
        MsgBox("Wählen Sie das standard Backupset aus. Sie haben dann die Möglichkeit über das Dosfenster den Befehl (c:\Programme\GarvaVio.exe /d) einzugeben um GarvaVio mit dem standard Backupset eine Synchronisation zu starten. Der Parameter /d steht für default Backupset. Wenn Sie zusätzlich den Parameter /s benutzen wird die Synchronisation im silent Modus gestartet, also ohne Bestätigung und Meldungen. Der Syntax würde dann so lauten: c:\Programme\GarvaVio.exe /d/s Wichtiger Hinweis: Parameterfunktion steht nur in der Vollversion zu verfügung.", MsgBoxStyle.OkOnly, "Standard Backupset")
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    ''' <summary>
    ''' Opens the licence window with frmProgress styled as a borderless splash, hides this form,
    ''' and tells frmAbout which window opened it.
    ''' </summary>
    Private Sub LizenznummerEintragenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles LizenznummerEintragenToolStripMenuItem.Click
        ' frmProgress is shown first and styled afterwards, so the border, image, size and text
        ' changes apply to a window that is already visible.
        My.Forms.frmProgress.Show()
        My.Forms.frmProgress.FormBorderStyle = FormBorderStyle.None
        My.Forms.frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        My.Forms.frmProgress.Panel1.BorderStyle = BorderStyle.None
        My.Forms.frmProgress.Label1.ForeColor = Color.White
        My.Forms.frmProgress.Label1.Text = "Lizenzinformation wird gestartet, bitte warten..."
        My.Forms.frmProgress.Text = "Lizenzinformation wird gestartet..."
        My.Forms.frmProgress.Height = 190
        My.Forms.frmProgress.PictureBox1.Visible = True
        My.Forms.frmProgress.Panel2.Visible = True
        My.Forms.frmProgress.StartPosition = FormStartPosition.CenterScreen
        My.Forms.frmProgress.TopMost = True
        ' This form is hidden while the licence window is open.
        Me.Visible = False

        My.Forms.frmAbout.Show()
        ' This form's name is passed to frmAbout through its Label1.
        My.Forms.frmAbout.Label1.Text = "frmEinstellung"
        My.Forms.frmAbout.Panel1.Visible = True
        My.Forms.frmAbout.Button1.Visible = False
        ' The icon comes from image 1, so ImageList1 on frmAbout needs at least two images.
        My.Forms.frmAbout.SetzeIcon(1)
    End Sub

    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.Click
        ChangeLine(Application.StartupPath & "\set_app.set", 1, CStr(CheckBox1.Checked))
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles PictureBox10.Click
        ' This form is hidden before the recipient help image is shown.
        Me.Visible = False
        My.Forms.frmImage.Show()
        My.Forms.frmImage.Text = "Empfänger für Emailbenachrichtigung"
        My.Forms.frmImage.Label1.Text = "Emailempfänger"
        My.Forms.frmImage.Label2.Text = "Im Backupset in den Emailbenachrichtigungseinstellung wählen Sie Emailempfänger aus die Sie in den Programmeinstellung unter Emailempfänger definiert haben."
        My.Forms.frmImage.PictureBox1.BackgroundImage = My.Resources.empfänger
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button7.Click
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Wählen Sie das lokale Webverzeichnis aus, in dem GarvaVio die HTML Dateien für den Web-Server erstellt."
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Label7.Text = FolderBrowserDialog1.SelectedPath
        ChangeLine(Application.StartupPath & "\set_app.set", 43, Label7.Text)
        ' The tooltip shows the full path in case the label cuts it off.
        ToolTip1.SetToolTip(Label7, Label7.Text)
        ' Clearing the path makes the next dialog open without the previous folder.
        FolderBrowserDialog1.SelectedPath = ""
    End Sub

    ''' <summary>
    ''' Loads every stored setting into the controls when the form opens.
    ''' </summary>
    Private Sub frmEinstellung_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Gespeicherte Einstellungen anzeigen (legt set_app.set an, wenn sie fehlt)
        Call AppSetRead()
        CheckBox1.Checked = (line_1 = "True")
        'Empfänger: Zeile 19-38 gehört zum Listenindex 0-19
        Dim zeilen() As String = System.IO.File.ReadAllLines(Application.StartupPath & "\set_app.set")
        For i As Integer = 0 To 19
            ' This replaces existing items and does not add new ones, so ListBox1 must already
            ' hold 20 items.
            ListBox1.Items(i) = zeilen(i + 18)
        Next
        ComboBox1.Items.Clear()
        ' The backup sets come from the file list on the default frmStartmenu instance, so the
        ' choices depend on what that list holds when this form loads.
        For Each backupset As Object In frmStartmenu.FileListBox1.Items
            ComboBox1.Items.Add(backupset)
        Next
        If line_39 = "" Then ComboBox1.Text = "Standard-Backupset auswählen..." Else ComboBox1.Text = line_39
        'Emailserver (Zeile 11-15, 17-18) und Web-Server (Zeile 41-44)
        TextBox1.Text = line_11
        NumericUpDown1.Value = CInt(line_12)
        NumericUpDown2.Value = CInt(line_13)
        TextBox2.Text = line_14
        TextBox3.Text = line_15
        TextBox4.Text = line_17
        TextBox5.Text = line_18
        TextBox7.Text = line_41
        NumericUpDown3.Value = line_42
        Label7.Text = line_43
        ToolTip1.SetToolTip(Label7, Label7.Text)
        TextBox8.Text = line_44
    End Sub

    ''' <summary>
    ''' Shows the opening window again when this form closes.
    ''' </summary>
    Private Sub frmEinstellung_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        'Label1 enthält den Namen des aufrufenden Fensters, das wieder angezeigt wird
        If Label1.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        ' Any other value in Label1 leaves every other window as it is.
        If Label1.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button1.Click
        'Neuer Empfänger kommt in den ersten leeren Platz der Liste und in dessen Zeile (Index + 19)
        Dim platz As Integer = ListBox1.Items.IndexOf("")
        ' Nothing is stored when the input is empty or all 20 slots are in use, because then
        ' IndexOf returns -1.
        If TextBox6.Text = "" Or platz < 0 Then Exit Sub
        ListBox1.Items(platz) = TextBox6.Text
        ChangeLine(Application.StartupPath & "\set_app.set", platz + 19, TextBox6.Text)
        ' The input box is cleared after a successful add, so a second click with no new text does
        ' nothing.
        TextBox6.Text = ""
    End Sub

    'Jedes Feld wird gespeichert, sobald es sich ändert
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 11, TextBox1.Text)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        ' CStr of the Decimal value is stored; Load reads it back with CInt, so a whole number
        ' keeps its value.
        ChangeLine(Application.StartupPath & "\set_app.set", 12, CStr(NumericUpDown1.Value))
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown2.ValueChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 13, CStr(NumericUpDown2.Value))
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.TextChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 14, TextBox2.Text)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox3.TextChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 15, TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox4.TextChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 17, TextBox4.Text)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox5.TextChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 18, TextBox5.Text)
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox7.TextChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 41, TextBox7.Text)
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown3.ValueChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 42, CStr(NumericUpDown3.Value))
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox8.TextChanged
        ChangeLine(Application.StartupPath & "\set_app.set", 44, TextBox8.Text)
    End Sub

End Class
