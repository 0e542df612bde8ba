' Handles the clicks on the filter form that maintain three fixed-size exclusion lists: file
' extensions in ListBox1, file names in ListBox2 and directories in ListBox3. Each list is
' expected to hold 20 slots in which an empty string marks a free slot. Adding therefore writes
' into the first empty slot, and deleting or clearing overwrites slots with "" instead of removing
' items. Selecting a row stores its index as text in Label7, Label8 or Label9, and the matching
' delete button reads that label back as the index to blank. Directories take two steps: Button7
' picks a folder into LabelVerz_ausschliessen, then PictureBox11 moves it into ListBox3.
Partial Public Class frmFilter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a help text for the extension in the combo box. The patterns contain no wildcard
    ''' characters, so each Like test acts as a whole-text comparison under the Option Compare
    ''' setting in effect, and ".GIF" and ".GIFF" can never match the same input.
    ''' </summary>
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If ComboBoxDateierweiterung.Text Like ".INF" Then
            MsgBox(".INF = Programmkonfigurationsdatei, alle INF Programmkonfigurationsdatei von der Synchronisation ausschliessen.", , "Zum Beispiel .INF Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".EXE" Then
            MsgBox(".EXE = Ausführbare Programmdatei, diese werden nicht immer benötigt, zum Beispiel wenn nur Benutzerdaten vom Programm synchronisiert werden soll.", , "Zum Beispiel .EXE Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".PST" Then
            MsgBox(".PST = Microsoft Outlookdatei Lokale Postfächer oder Archivdateien, alle Outlookarchivdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .PST Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".DAT" Then
            MsgBox(".DAT = Programmdateien, alle DAT Programmdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .DAT Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".DLL" Then
            MsgBox(".DLL = Programmdateien, alle DLL Programmdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .DLL Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".OCX" Then
            MsgBox(".OCX = Programmdateien, alle OCX Programmdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .OCX Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".RTF" Then
            MsgBox(".RTF = Dokumentdateien, alle RTF Dokumentdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .RTF Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".ZIP" Then
            MsgBox(".ZIP = Archivdatei, alle ZIP Archivdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .ZIP Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".RAR" Then
            MsgBox(".RAR = Archivdatei, alle RAR Archivdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .RAR Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".ISO" Then
            MsgBox(".ISO = Imagedateien, alle ISO Imagedateien von der Synchronisation ausschliessen.", , "Zum Beispiel .ISO Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".GZ" Then
            MsgBox(".GZ = Archivdatei, alle GZ Archivdateien von der Synchronisation ausschliessen.", , "Zum Beispiel .GZ Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".PDF" Then
            MsgBox(".PDF = Dokumentendatei, Adobe Dokumenten von der Synchronisation ausschliessen.", , "Zum Beispiel .PDF Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".JPE" Then
            MsgBox(".JPE = Bilddateien, alle JPE Bilddateien von der Synchronisation ausschliessen.", , "Zum Beispiel .JPE Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".TIFF" Then
            MsgBox(".TIFF = Bilddateien, alle TIFF Bilddateien von der Synchronisation ausschliessen.", , "Zum Beispiel .TIFF Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".PNG" Then
            MsgBox(".PNG = Bilddateien, alle PNG Bilddateien von der Synchronisation ausschliessen.", , "Zum Beispiel .PNG Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".BMP" Then
            MsgBox(".BMP = Bilddateien, alle BMP Bilddateien von der Synchronisation ausschliessen.", , "Zum Beispiel .BMP Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".GIF" Then
            MsgBox(".GIF = Bilddateien, alle GIF Bilddateien von der Synchronisation ausschliessen.", , "Zum Beispiel .GIF Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".GIFF" Then
            MsgBox(".GIFF = Bilddateien, alle GIFF Bilddateien von der Synchronisation ausschliessen.", , "Zum Beispiel .GIFF Dateien")
        ElseIf ComboBoxDateierweiterung.Text Like ".SYS" Then
            MsgBox(".SYS = Konfigurationsdateien, diese werden nicht immer benötigt weil diese immer wieder vom Betreffendem Programm erstellt werden.", , "Zum Beispiel .SYS Dateien")
        Else
            MsgBox("Wählen Sie eine Dateierweiterung aus oder geben Sie ein Benutzerdefinierter Dateierweiterung an um alle Dateien mit dieser Erweiterung von der Synchronisation auszuschliessen. Zum Beispiel .txt, dann werden alle Textdatei von der Synchronisation ausgeschlossen.", , "Dateierweiterung-Filter")
        End If
    End Sub

    ''' <summary>
    ''' Setzt die Dateierweiterung in den ersten leeren Platz von ListBox1, wie PictureBox11 die
    ''' Verzeichnisse. Die Synchronisation vergleicht sie mit Path.GetExtension, also mit Punkt (.pdf).
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' The combo text is stored exactly as typed, so an entry typed without the leading dot is
        ' stored without one.
        Call InErstenFreienPlatz(ListBox1, ComboBoxDateierweiterung.Text, "Es können nicht mehr als 20 Dateierweiterungen hinzugefügt werden. Wenn Sie jetzt eine neue Dateierweiterung hinzufügen wollen müssen Sie zuerst eine löschen.", "Dateierweiterung hinzufügen")
    End Sub

    ''' <summary>
    ''' Dasselbe für den Dateinamen in ListBox2. Die Synchronisation vergleicht den Dateinamen mit Like.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Call InErstenFreienPlatz(ListBox2, ComboBoxDateiname.Text, "Es können nicht mehr als 20 Dateinamen hinzugefügt werden. Wenn Sie jetzt einen neuen Namen hinzufügen wollen müssen Sie zuerst einen löschen.", "Dateiname hinzufügen")
    End Sub

    ''' <summary>
    ''' Setzt den Text in den ersten leeren der 20 Plätze der Liste; sind alle belegt, kommt die Meldung.
    ''' </summary>
    Private Sub InErstenFreienPlatz(ByVal Liste As ListBox, ByVal Eintrag As String, ByVal Meldung As String, ByVal Titel As String)
        ' An empty entry would look the same as a free slot, so it is ignored without any message.
        If Eintrag = "" Then Exit Sub
        ' IndexOf returns the first item equal to "", so slots fill from the top: with slots 0 and
        ' 1 taken and slot 2 blank, the entry lands at index 2 even if later slots are also free.
        ' No duplicate check is made, so the same text can occupy two slots.
        Dim Platz As Integer = Liste.Items.IndexOf("")
        ' A result of -1 means every item already holds text, so the list is left unchanged and
        ' only the message appears.
        If Platz < 0 Then
            MsgBox(Meldung, MsgBoxStyle.Information, Titel)
        Else
            ' Replacing the item in place keeps the slot count constant, which the clear and
            ' delete handlers rely on.
            Liste.Items(Platz) = Eintrag
        End If
    End Sub

    ''' <summary>
    ''' Hilfe zum gewählten Dateinamen, wie PictureBox6 für die Dateierweiterungen.
    ''' </summary>
    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        ' Uses the same whole-text Like tests as PictureBox6, here with mixed-case file names as
        ' patterns.
        If ComboBoxDateiname.Text Like "NTUSER.DAT" Then
            MsgBox("NTUSER.DAT = Benutzerprofil von Windows, diese Datei ist während der Anmeldung gesperrt und kann nicht synchronisiert werden.", , "Zum Beispiel NTUSER.DAT")
        ElseIf ComboBoxDateiname.Text Like "Uninst.exe" Then
            MsgBox("Uninst.exe = Deinstallationsprogramm, diese Datei wird nur zum Entfernen eines Programms benötigt.", , "Zum Beispiel Uninst.exe")
        ElseIf ComboBoxDateiname.Text Like "Setup.exe" Then
            MsgBox("Setup.exe = Installationsprogramm, diese Datei wird nur zum Installieren eines Programms benötigt.", , "Zum Beispiel Setup.exe")
        ElseIf ComboBoxDateiname.Text Like "Config.sys" Then
            MsgBox("Config.sys = Konfigurationsdatei, diese wird nicht immer benötigt weil diese immer wieder vom System erstellt wird.", , "Zum Beispiel Config.sys")
        ElseIf ComboBoxDateiname.Text Like "Hiberfil.sys" Then
            MsgBox("Hiberfil.sys = Ruhezustandsdatei von Windows, diese wird von Windows immer wieder erstellt und muss nicht synchronisiert werden.", , "Zum Beispiel Hiberfil.sys")
        Else
            MsgBox("Wählen Sie einen Dateinamen aus oder geben Sie einen Benutzerdefinierten Dateinamen an um alle Dateien mit diesem Namen von der Synchronisation auszuschliessen. Zum Beispiel Setup.exe, dann werden alle Dateien mit dem Namen Setup.exe von der Synchronisation ausgeschlossen.", , "Datei-Filter")
        End If
    End Sub

    ''' <summary>
    ''' Explains the three ways of applying the filter: to all files, only to new files, or only to
    ''' existing files. The "####" strings merely separate these paragraphs inside one message box.
    ''' </summary>
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        MsgBox("Option, auf alle Dateien anwenden(Standard Einstellung): Es werden neue Dateien oder bestehende Dateien, welche dem Filter entsprechen, von der Synchronisation ausgeschlossen. Das heisst, keine neuen Dateien noch bestehende Dateien werden kopiert oder überschrieben. " & "#### " & "Wenn der  Filter nur auf neue Dateien angewendet werden soll um sicher zu stellen, dass nur neue Dateien, welche dem Filter entsprechen, von der Synchronisation ausgeschlossen werden und alle bestehenden Dateien synchronisiert werden, muss die Option: nur auf neue Dateien anwenden gewählt werden. Das heisst, alle neuen Dateien, welche dem Filter entsprechen, werden nicht kopiert. Alle bestehenden Dateien, auch Dateien die dem Filter entsprechen, werden synchronisiert. So wird sichergestellt, dass alle bestehenden Dateien während der Synchronisation gegebenenfalls erneuert werden. " & "#### " & "Wenn der Filter nur auf bestehende Dateien angewendet werden soll, weil alle bestehenden Dateien, welche dem Filter entsprechen von der Synchronisation ausgeschlossen werden sollen, muss die Option: Filter nur auf bestehende Dateien anwenden, gewählt werden. Somit werden alle neuen Dateien, auch die neuen Dateien, welche dem Filter entsprechen, kopiert.", , "Filter anwenden")
    End Sub

    ''' <summary>
    ''' Blanks the extension slot whose index ListBox1_Click stored in Label7; an empty label means
    ''' no row has been picked since the last delete.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Label7.Text = "" Then
            MsgBox("Sie müssen zuerst einen Eintrag in der Liste auswählen um löschen zu können.", MsgBoxStyle.Information, "Eintrag löschen")
        Else
            ' The label text serves as the item index, so "3" blanks slot 3. The slot stays in the
            ' list as a free place for InErstenFreienPlatz.
            ListBox1.Items(Label7.Text) = ""
        End If
        ' Clearing the label after every attempt means a second click without a new selection only
        ' shows the message.
        Label7.Text = ""
    End Sub

    ''' <summary>
    ''' Clears every extension slot by writing "" into indexes 0 to 19. The list must already hold
    ''' at least 20 items, and the count stays at 20, so later adds still find free slots.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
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
    End Sub

    ''' <summary>
    ''' Same full clear for the file name slots of ListBox2, with the same precondition of at least
    ''' 20 items.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ListBox2.Items(0) = ""
        ListBox2.Items(1) = ""
        ListBox2.Items(2) = ""
        ListBox2.Items(3) = ""
        ListBox2.Items(4) = ""
        ListBox2.Items(5) = ""
        ListBox2.Items(6) = ""
        ListBox2.Items(7) = ""
        ListBox2.Items(8) = ""
        ListBox2.Items(9) = ""
        ListBox2.Items(10) = ""
        ListBox2.Items(11) = ""
        ListBox2.Items(12) = ""
        ListBox2.Items(13) = ""
        ListBox2.Items(14) = ""
        ListBox2.Items(15) = ""
        ListBox2.Items(16) = ""
        ListBox2.Items(17) = ""
        ListBox2.Items(18) = ""
        ListBox2.Items(19) = ""
    End Sub

    ''' <summary>
    ''' Stores the selected index as text for Button5, so the delete acts on the row last clicked
    ''' even after focus moves to the button.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Label7.Text = ListBox1.SelectedIndex
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Blanks the file name slot whose index ListBox2_Click stored in Label8, following the same
    ''' rules as the extension delete.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Label8.Text = "" Then
            MsgBox("Sie müssen zuerst einen Eintrag in der Liste auswählen um löschen zu können.", MsgBoxStyle.Information, "Eintrag löschen")
        Else
            ListBox2.Items(Label8.Text) = ""
        End If
        Label8.Text = ""
    End Sub

    ''' <summary>
    ''' Hands the selected index of ListBox2 to Button1 through Label8.
    ''' </summary>
    Private Sub ListBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Click
        Label8.Text = ListBox2.SelectedIndex
    End Sub

    ''' <summary>
    ''' Explains that the cleanup deletes target files that no longer exist in the source, and that
    ''' enabling the filter for the cleanup keeps matching files in the target.
    ''' </summary>
    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        MsgBox("Wenn Dateien im Ziel existieren aber in der Quelle nicht mehr vorhanden sind, werden diese durch die Bereinigung gelöscht. Wenn Sie Ihre Filtereinstellungen auch auf die Bereinigung aktiviert haben so haben Sie die Möglichkeit zum Beispiel alle Bilddateien die es im Quellort nicht mehr gibt trozdem im Zielort zu behalten und so von der Bereinigung auszuschliessen.", , "Filter auch auf für die Bereinigung aktivieren.")
    End Sub

    ''' <summary>
    ''' Help for a fixed group of files that a document archiving program keeps recreating, so they
    ''' need no synchronisation.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        MsgBox("Diese Dateien werden von PaperPort immer wieder erstellt und müssen nicht synchronisiert werden. PaperPort ist eine Dokumentenarchivierungssoftware.", , "PaperPort Dateien")
    End Sub

    ''' <summary>
    ''' Help stating that backup configuration files need no synchronisation.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        MsgBox("Backupkonfigurationsdateien müssen nicht synchronisiert werden.", , "Windows Backupkonfigurationsdateien")
    End Sub

    ''' <summary>
    ''' Warns that excluding a directory does not exclude its subdirectories; each one must be
    ''' picked separately.
    ''' </summary>
    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        MsgBox("Wählen Sie Verzeichnisse aus dem Quellort aus um bestimmte Verzeichnisse von der Synchronisation auszuschliessen. Wenn Unterverzeichnisse vorhanden sind müssen Sie diese auch auswählen, ansonsten werden diese Unterverzeichnisse nicht von der Synchronisation ausgeschlossen und evtl.durch die Synchronisation gelöscht, kopiert und überschreiben.", , "Verzeichnis-Filter")
    End Sub

    ''' <summary>
    ''' Second step of adding a directory: moves the path chosen through Button7 from
    ''' LabelVerz_ausschliessen into ListBox3.
    ''' </summary>
    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        ' When no folder has been picked, the empty Then branch leaves the form unchanged.
        If LabelVerz_ausschliessen.Text = "" Then
        Else
            ' Shows the folder picker again for the next directory.
            Button7.Visible = True
            ' Follows the same first-free-slot rule as InErstenFreienPlatz, written out for the 20
            ' slots of ListBox3, also without a duplicate check.
            If ListBox3.Items(0) = "" Then
                ListBox3.Items(0) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(1) = "" Then
                ListBox3.Items(1) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(2) = "" Then
                ListBox3.Items(2) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(3) = "" Then
                ListBox3.Items(3) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(4) = "" Then
                ListBox3.Items(4) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(5) = "" Then
                ListBox3.Items(5) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(6) = "" Then
                ListBox3.Items(6) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(7) = "" Then
                ListBox3.Items(7) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(8) = "" Then
                ListBox3.Items(8) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(9) = "" Then
                ListBox3.Items(9) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(10) = "" Then
                ListBox3.Items(10) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(11) = "" Then
                ListBox3.Items(11) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(12) = "" Then
                ListBox3.Items(12) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(13) = "" Then
                ListBox3.Items(13) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(14) = "" Then
                ListBox3.Items(14) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(15) = "" Then
                ListBox3.Items(15) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(16) = "" Then
                ListBox3.Items(16) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(17) = "" Then
                ListBox3.Items(17) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(18) = "" Then
                ListBox3.Items(18) = LabelVerz_ausschliessen.Text
            ElseIf ListBox3.Items(19) = "" Then
                ListBox3.Items(19) = LabelVerz_ausschliessen.Text
            Else
                MsgBox("Es können nicht mehr als 20 Verzeichnisnamen hinzugefügt werden. Wenn Sie jetzt eine neuen Namen hinzufügen wollen müssen Sie zuerst einen löschen.", MsgBoxStyle.Information, "Verzeichnisname hinzufügen")
            End If
            ' The picked path is cleared even when all slots are full, so it must be picked again
            ' after a slot has been deleted.
            LabelVerz_ausschliessen.Text = ""
            ' Keeps the tooltip in step with the now empty label.
            ToolTip1.SetToolTip(LabelVerz_ausschliessen, LabelVerz_ausschliessen.Text)
        End If
    End Sub

    ''' <summary>
    ''' Blanks the directory slot whose index ListBox3_Click stored in Label9, following the same
    ''' rules as the other deletes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Label9.Text = "" Then
            MsgBox("Sie müssen zuerst einen Eintrag in der Liste auswählen um löschen zu können.", MsgBoxStyle.Information, "Eintrag löschen")
        Else
            ListBox3.Items(Label9.Text) = ""
        End If
        Label9.Text = ""

    End Sub

    ''' <summary>
    ''' Clears all 20 directory slots; ListBox3 must already hold at least 20 items.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ListBox3.Items(0) = ""
        ListBox3.Items(1) = ""
        ListBox3.Items(2) = ""
        ListBox3.Items(3) = ""
        ListBox3.Items(4) = ""
        ListBox3.Items(5) = ""
        ListBox3.Items(6) = ""
        ListBox3.Items(7) = ""
        ListBox3.Items(8) = ""
        ListBox3.Items(9) = ""
        ListBox3.Items(10) = ""
        ListBox3.Items(11) = ""
        ListBox3.Items(12) = ""
        ListBox3.Items(13) = ""
        ListBox3.Items(14) = ""
        ListBox3.Items(15) = ""
        ListBox3.Items(16) = ""
        ListBox3.Items(17) = ""
        ListBox3.Items(18) = ""
        ListBox3.Items(19) = ""
    End Sub

    ''' <summary>
    ''' Hands the selected index of ListBox3 to Button3 through Label9.
    ''' </summary>
    Private Sub ListBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Click
        Label9.Text = ListBox3.SelectedIndex
    End Sub

    ''' <summary>
    ''' Hides this form and shows frmImage filled with a title, two labels and a picture about
    ''' deactivating synchronisation jobs. This handler does not make the form visible again.
    ''' </summary>
    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        Me.Visible = False
        frmImage.Show()
        frmImage.Text = "Synchronisationsauftrag deaktivieren"
        frmImage.Label1.Text = "Synchronisationsauftrag"
        frmImage.Label2.Text = "Deaktivieren Sie einen oder mehrere Synchronisationsaufträge um zum Beispiel diese von den Filtereinstellungen auszuschliessen."
        frmImage.PictureBox1.BackgroundImage = My.Resources.auftrag_deaktivieren
    End Sub

    ''' <summary>
    ''' Clicking the picked path brings Button7 back, so another folder can be chosen in its place.
    ''' </summary>
    Private Sub LabelVerz_ausschliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelVerz_ausschliessen.Click
        Button7.Visible = True
    End Sub

    ''' <summary>
    ''' Help stating that log files are recreated or overwritten by the program and need no backup.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MsgBox("Diese Dateien müssen nicht gesichert werden diese werden vom Programm immer wieder neu erstellt oder überschrieben.", , "LogDateien")
    End Sub

    ''' <summary>
    ''' First step of adding a directory: picks a folder into LabelVerz_ausschliessen, which
    ''' PictureBox11 then moves into ListBox3.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Wählen Sie für das aktuelle Backupset den Ordner aus den Sie von der Synchronisation ausschliessen wollen."
        ' The dialog result is not checked. On cancel, SelectedPath keeps its previous value,
        ' which the reset below leaves at "" after each use, so the label then ends up empty.
        FolderBrowserDialog1.ShowDialog()
        LabelVerz_ausschliessen.Text = (FolderBrowserDialog1.SelectedPath)
        ToolTip1.SetToolTip(LabelVerz_ausschliessen, LabelVerz_ausschliessen.Text)
        ' Resetting the path means the next dialog opens without a preset folder, and a cancel
        ' there yields an empty path instead of the last choice.
        FolderBrowserDialog1.SelectedPath = ""
        ' With a folder picked, Button7 stays hidden until PictureBox11 adds the path or the label
        ' is clicked. After a cancel it stays visible for another try.
        If LabelVerz_ausschliessen.Text = "" Then
            Button7.Visible = True
        Else
            Button7.Visible = False
        End If
    End Sub

End Class
