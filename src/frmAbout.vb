Imports System.IO

Public NotInheritable Class frmAbout
    
    ''' <summary>
    ''' Holds the licence state as a string. "0" means licensed and "1" means demo. Load sets it on
    ''' every path, and OKButton_Click sets it again; FormClosed reads it to choose which menu items
    ''' on frmBackup and frmStartmenu are visible.
    ''' </summary>
    Public demoprogramm As String
    Public Line1_Lizenz As String
    Public Line2_Lizenz As String
    Public Line3_Lizenz As String
    Public Line4_Lizenz As String
   
    ''' <summary>
    ''' Label1.Text carries the name of the form that opened this dialog, and only that form is
    ''' shown again. OKButton_Click closes the form through Me.Close, so this handler also runs
    ''' after it; calling Show on a form that is already visible leaves it shown.
    ''' </summary>
    Private Sub frmAbout_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.Label1.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        If Me.Label1.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
        If Me.Label1.Text = "frmEinstellung" Then
            frmEinstellung.Show()
        End If
        If Me.Label1.Text = "frmStatus" Then
            frmStatus.Show()
        End If
        If Me.Label1.Text = "frmUpdate" Then
            frmUpdate.Show()
        End If
        If Me.Label1.Text = "frmVerlauf" Then
            frmVerlauf.Show()
        End If

        ' Only the exact string "0" counts as licensed. Any other value, including one never
        ' assigned, takes the demo branch and hides the backup-set and scheduling entries.
        If demoprogramm = "0" Then
            frmBackup.InteressanteLinksToolStripMenuItem.Visible = False
            frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = False

            'wenn Programm registriert wird die Backupsetverwaltung und Aufgabenplanung freigegeben
            frmBackup.BackupsetEinstellungToolStripMenuItem.Visible = True
            frmBackup.ToolStripSeparator6.Visible = True
            frmBackup.AufgabenplanungToolStripMenuItem.Visible = True
            frmStartmenu.AufgabenplanungToolStripMenuItem.Visible = True

        Else
            frmBackup.InteressanteLinksToolStripMenuItem.Visible = True
            frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = True

            'wenn Programm nicht registriert wurde oder nicht online lizenziert werden kann
            frmBackup.BackupsetEinstellungToolStripMenuItem.Visible = False
            frmBackup.ToolStripSeparator6.Visible = False
            frmBackup.AufgabenplanungToolStripMenuItem.Visible = False
            frmStartmenu.AufgabenplanungToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Load works in two stages. First, an existing lizenz.dat moves the UI past registration to
    ''' the licence-number step. Then the licence state is decided in up to three tiers: the
    ''' LizenzDateiAbfrage flag, an online check when the vendor site answers, and otherwise the
    ''' registry values that Button5_Click writes on activation.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ApplicationTitle As String
        Dim LizenzFalse As Boolean

        Dim LizenzDatei As String = Application.StartupPath & "\lizenz.dat"
        If (File.Exists(LizenzDatei)) Then
            ' ReadLine returns Nothing once the end of the file is reached, so a file with fewer
            ' lines leaves the later fields empty.
            Dim objReader4 As New System.IO.StreamReader(LizenzDatei)
            Line1_Lizenz = objReader4.ReadLine()
            Line2_Lizenz = objReader4.ReadLine()
            Line3_Lizenz = objReader4.ReadLine()
            objReader4.Close()
            Me.TextBox1.Text = Line1_Lizenz
            Me.TextBox2.Text = Line2_Lizenz
            Me.TextBox3.Text = Line3_Lizenz
            ' An existing file means registration has already been done. The register button is
            ' therefore disabled, the activate button and licence box are enabled, and Panel4
            ' replaces the registration panels.
            Me.Button6.Enabled = False
            Me.Button5.Enabled = True
            Me.TextBox3.Enabled = True
            Me.Panel2.Visible = False
            Me.Panel3.Visible = False
            Me.Panel4.Visible = True
        End If

        ' The flag is read after the call. False goes straight to the demo text, hides both status
        ' pictures and skips both the online and the registry checks.
        Call LizenzDateiAbfrage(LizenzFalse)
        If LizenzFalse = False Then
            Me.Label5.Visible = True
            TextBoxDescription.Text = My.Application.Info.Description & " Achtung: Diese Installation wurde nicht lizenziert und ist eine Demo-Version. Diese Version darf nur für private Zwecke eingesetzt werden."
            demoprogramm = "1"
            Me.PictureBox4.Visible = False
            Me.PictureBox5.Visible = False

        Else
            'Versuch 1 - Internetabfrage
            Dim internetURL As String
            Dim test_internet As Boolean
            internetURL = "http://www.vendor.example"
            ' Whether the vendor site is reachable decides between the online licence query and
            ' the offline registry fallback below.
            test_internet = IsURLAvail(internetURL)
            If test_internet = True Then
                'Internet verfügbar
                Call LizenzOnlineAbfrage(Lizenz_Username, ComputerID, Lizenz_Email, Lizenz_Lizenznummer, LizenzOnlineAbfrageBoolean)
                If LizenzOnlineAbfrageBoolean = False Then
                    demoprogramm = "1"
                    Me.Label5.Visible = True
                    TextBoxDescription.Text = My.Application.Info.Description & " Achtung: Diese Installation wurde nicht lizenziert und ist eine Demo-Version. Diese Version darf nur für private Zwecke eingesetzt werden."
                    Me.PictureBox4.Visible = False
                    ' In demo state PictureBox5 and PictureBox6 are shown. Their click handlers
                    ' explain how to order a licence and how to activate one.
                    Me.PictureBox5.Visible = True
                    Me.PictureBox6.Visible = True
                Else
                    Me.PictureBox6.Visible = False
                    
                    demoprogramm = "0"
                    Me.Label5.Visible = False
                    TextBoxDescription.Text = My.Application.Info.Description & " Diese Installation wurde für " & Lizenz_Username & " lizenziert."
                    Me.Button5.Enabled = False
                    Me.Panel4.Visible = False
                    Me.PictureBox4.Visible = True
                    Me.PictureBox5.Visible = False
                End If
            Else

                ' All three values under "lzmode"/"Einstellungen" must match, and Button5_Click
                ' writes exactly these on a successful activation. For example, aktiv "1" with a
                ' matching id but a different liz value still gives the demo state. And is not
                ' short-circuiting, so all three GetSetting calls are made.
                If GetSetting("lzmode", "Einstellungen", "aktiv", "") = "1" And GetSetting("lzmode", "Einstellungen", "id", "") = ComputerID And GetSetting("lzmode", "Einstellungen", "liz", "") = Lizenz_Lizenznummer Then
                    demoprogramm = "0"
                    Me.Label5.Visible = False
                    TextBoxDescription.Text = My.Application.Info.Description & " Diese Installation wurde für " & Lizenz_Username & " lizenziert."
                    Me.Button5.Enabled = False
                    Me.Panel4.Visible = False
                    Me.PictureBox4.Visible = True
                    Me.PictureBox5.Visible = False
                    Me.PictureBox6.Visible = False
                Else
                    demoprogramm = "1"
                    Me.Label5.Visible = True
                    TextBoxDescription.Text = My.Application.Info.Description & " Achtung: Diese Installation wurde nicht lizenziert und ist eine Demo-Version. Diese Version darf nur für private Zwecke eingesetzt werden."
                    Me.PictureBox4.Visible = False
                    Me.PictureBox5.Visible = True
                    Me.PictureBox6.Visible = True
                End If
            End If

        End If


        ' Das Dialogfenster Info mit Anwendungsinformationen (Version, Copyright etc.) initialisieren.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ' If the assembly has no title, the file name of the assembly without its extension is
            ' used instead.
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("Info über {0}", ApplicationTitle)
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName

        ' Puts frmProgress back into its compact bordered look (height 165, picture and Panel2
        ' hidden), undoing the splash styling that PictureBox1_Click and OKButton_Click apply, and
        ' then closes it.
        frmProgress.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        frmProgress.PictureBox1.Visible = False
        frmProgress.Panel2.Visible = False
        frmProgress.Height = 165
        frmProgress.Close()

    End Sub

    Private Sub PictureBox2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call CallUrl("https://www.vendor.example/pages/startseite/produkte/garvavio.php")
    End Sub

    ''' <summary>
    ''' The upper bound is 1, so the array has slots 0 and 1. SetzeIcon is only called with those
    ''' two indices here, and any higher number would be out of range.
    ''' </summary>
    Private erzeugteIcons(1) As System.Drawing.Icon

    ''' <summary>
    ''' Each picture of ImageList1 gets its native icon handle once; later clicks reuse it.
    ''' </summary>
    Friend Sub SetzeIcon(ByVal Nummer As Integer)
        ' Icon.FromHandle does not take ownership of the HICON returned by GetHicon. Caching one
        ' icon per index therefore caps the number of created handles at two, however often the
        ' panel is toggled. The cast requires the ImageList entry to be a Bitmap.
        If erzeugteIcons(Nummer) Is Nothing Then erzeugteIcons(Nummer) = System.Drawing.Icon.FromHandle(CType(ImageList1.Images(Nummer), System.Drawing.Bitmap).GetHicon)
        Icon = erzeugteIcons(Nummer)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1_Click and PictureBox3_Click form a pair. One shows Panel1 with image 1 as the
        ' window icon; the other hides it again and restores image 0.
        Panel1.Visible = True
        Button1.Visible = False
        SetzeIcon(1)
    End Sub

    ''' <summary>
    ''' End stops the whole application at once. The FormClosing and FormClosed events do not run,
    ''' so no calling form is shown again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' This form is only hidden, not closed, so FormClosed and its return to the calling form
        ' do not happen on this path. frmProgress is restyled as a splash window before
        ' frmMyVersion is shown.
        TopMost = False
        Me.Visible = False
        frmProgress.Show()
        frmProgress.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
        frmProgress.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        frmProgress.Label1.ForeColor = Color.White
        frmProgress.Label1.Text = "Versioninformation wird gestartet, bitte warten..."
        frmProgress.Text = "Versioninformation starten..."
        frmProgress.Height = 190
        frmProgress.PictureBox1.Visible = True
        frmProgress.Panel2.Visible = True
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.TopMost = True
        frmMyVersion.Show()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Panel1.Visible = False
        Button1.Visible = True
        SetzeIcon(0)
    End Sub

    ''' <summary>
    ''' Registers the user before a licence can be activated. It needs both email and username,
    ''' generates the computer ID into Label7, and sends the username, the computer ID (as the
    ''' password parameter) and the email to the registration page. On the success path it creates
    ''' lizenz.dat.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'Wenn alle Felder ausgefüllt sind dann Button6_Click aktiv
        TopMost = False
        frmProgress.Show()
        frmProgress.TopMost = True
        frmProgress.ProgressBar1.Value = 30
        ' Or evaluates both sides, and either field being empty stops the registration before
        ' anything is sent.
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox("Email und Username muss angegeben werden", MsgBoxStyle.Information, "Fehler in Email oder Benutzername Angaben.")
            frmProgress.Close()
        Else
            frmProgress.ProgressBar1.Value = 40
            ' This ID becomes the password parameter in the request below. Clicking Label7 copies
            ' it so it can be included in a licence order.
            Label7.Text = GenerateUniqueComputerID()
            Label7.Cursor = Cursors.Hand
            'Versuch 1 - Internetabfrage
            Dim internetURL As String
            Dim test_internet As Boolean
            internetURL = "http://www.vendor.example"
            test_internet = IsURLAvail(internetURL)
            frmProgress.ProgressBar1.Value = 80
            If test_internet = True Then
                'Internet verfügbar
                frmProgress.Label1.Text = "Benutzerdaten auf Lizenzserver übertragen..."
                'Hier muss der Benutzer und die ComputerID regisriert werden
                Dim TestMasterFestplatteBereit As New Windows.Forms.WebBrowser

                ' Each value is percent-encoded with Uri.EscapeDataString, so characters such as
                ' "&" or spaces in a name cannot break the query string.
                TestMasterFestplatteBereit.Navigate("http://www.vendor.example/garvavio_register.php?username=" & Uri.EscapeDataString(TextBox2.Text) & "&password=" & Uri.EscapeDataString(Label7.Text) & "&email=" & Uri.EscapeDataString(TextBox1.Text))

                frmProgress.ProgressBar1.Value = 90
                ' The WebBrowser is never placed on a form, and Application.DoEvents lets its
                ' navigation progress on this UI thread. Other UI events are also processed while
                ' this loop waits.
                While TestMasterFestplatteBereit.ReadyState <> WebBrowserReadyState.Complete
                    Application.DoEvents()
                End While
                ' The checks run in order. Any response containing "1" is handled by the first
                ' branch and closes the progress window with no message. Only a response without
                ' "1" that contains "FINISHED" counts as success, so a reply of "FINISHED1" would
                ' take the first branch.
                If TestMasterFestplatteBereit.DocumentText.Contains("1") = True Then
                    frmProgress.Close()

                ElseIf TestMasterFestplatteBereit.DocumentText.Contains("FINISHED") = True Then
                    frmProgress.ProgressBar1.Value = 100

                    Me.Button6.Enabled = False
                    Me.Button5.Enabled = True
                    Me.TextBox3.Enabled = True
                    Me.Panel2.Visible = False
                    Me.Panel3.Visible = False
                    Me.Panel4.Visible = True
                    ' The file is only created when it does not exist yet. It gets the email, the
                    ' username and two empty placeholder lines, which Button5_Click later fills
                    ' with the licence number and computer ID. An existing file is left unchanged,
                    ' even if the text boxes now hold different values.
                    Dim LizenzDatei As String = Application.StartupPath & "\lizenz.dat"
                    If Not (File.Exists(LizenzDatei)) Then
                        ' Create a file to write to.
                        Dim myWriter As StreamWriter = File.CreateText(LizenzDatei)
                        myWriter.WriteLine(TextBox1.Text)
                        myWriter.WriteLine(TextBox2.Text)
                        myWriter.WriteLine("")
                        myWriter.WriteLine("")
                        myWriter.Close()
                    End If
                    frmProgress.Close()
                    MessageBox.Show("Benutzer erfolgreich registriert, jetzt müssen Sie nur noch eine Lizenznummer via Email für 25 Euro bestellen. Wichtig: In diesem Email muss Ihre ComputerID angegeben werden damit wir Ihre Lizenznummer zuordnen können.", "Registrierung erfolgreich", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.PictureBox4.Visible = False
                    Me.PictureBox5.Visible = True
                End If
            Else
                'Kein Internet
                frmProgress.Close()
                MessageBox.Show("Damit Sie GarvaVio registrieren und Lizenzieren können muss Ihr Computer über eine Internetverbindung verfügen.", "Keine Komunikation zum Lizenzserver.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' TopMost was switched off at the start so that frmProgress and the message boxes can
        ' appear above this dialog. It is restored on every path.
        TopMost = True
    End Sub

    ''' <summary>
    ''' Activates a licence with the values typed into this form rather than the module-level ones.
    ''' A fresh computer ID is generated first, so the stored ID always belongs to this activation.
    ''' Success and failure both reshape frmStartmenu, frmEinstellung, frmUpdate and frmBackup, in
    ''' opposite directions.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'Lizenznummer wird durch den Button5 auf dem Master getestet und aktiviert. Das Programm wird somit auch lizenziert.
        TopMost = False
        frmProgress.Show()
        frmProgress.ProgressBar1.Value = 20
        Label7.Text = GenerateUniqueComputerID()
        frmProgress.ProgressBar1.Value = 80
        'Versuch 1 - Internetabfrage
        Dim internetURL As String
        Dim test_internet As Boolean
        internetURL = "http://www.vendor.example"
        test_internet = IsURLAvail(internetURL)
        frmProgress.ProgressBar1.Value = 80

        If test_internet = True Then
            'Internet verfügbar
            Call LizenzOnlineAbfrage(TextBox2.Text, Label7.Text, TextBox1.Text, TextBox3.Text, LizenzOnlineAbfrageBoolean)
            frmProgress.ProgressBar1.Value = 80
            If LizenzOnlineAbfrageBoolean = False Then

                'Nachgefragt ob Lzmode nicht vorhanden ist
                If GetSetting("lzmode", "Einstellungen", "aktiv", "") = "" Then
                    'Lzmode ist noch nicht vorhanden
                Else
                    'Lzmode vorhanden und wird gelöscht
                    DeleteSetting("lzmode", , )
                End If

                'Backupset nicht mehr Editierbar
                frmProgress.ProgressBar1.Value = 80
                ' This is the restricted layout: Panel1 is shown on the three forms, with heights
                ' 360, 290 and 286, and the tray-minimise and scheduling entries are hidden. The
                ' success branch sets the opposite values, 300, 390 and 230; only frmEinstellung
                ' grows when licensed.
                frmBackup.InteressanteLinksToolStripMenuItem.Visible = True
                frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = True


                frmStartmenu.ToolStripSeparator3.Visible = True
                frmBackup.ToolStripSeparator5.Visible = True
                frmProgress.ProgressBar1.Value = 90
                frmStartmenu.Panel1.Visible = True
                frmStartmenu.Height = 360
                frmEinstellung.Panel1.Visible = True
                frmEinstellung.Height = 290
                frmUpdate.Panel1.Visible = True
                frmUpdate.Height = 286
                frmBackup.Button10.Visible = False
                frmStartmenu.Button10.Visible = False
                frmBackup.ImInfobereichMinimierenToolStripMenuItem.Visible = False
                frmStartmenu.ImInfobereichMinimierenToolStripMenuItem.Visible = False
                frmBackup.AufgabenplanungToolStripMenuItem.Visible = False
                frmStartmenu.AufgabenplanungToolStripMenuItem.Visible = False

                frmProgress.ProgressBar1.Value = 100
                frmProgress.Close()
                MessageBox.Show("Die von Ihnen eingegebenen Lizenzdaten sind ungültig. Bitte überprüfen Sie Ihre Eingaben!")
                Me.PictureBox4.Visible = False
                Me.PictureBox5.Visible = True

            Else
                frmProgress.ProgressBar1.Value = 80
                ' These are the three values the offline fallback compares. The id is the ID
                ' generated a few lines above, so the offline check matches only while ComputerID
                ' still produces that value.
                SaveSetting("lzmode", "Einstellungen", "aktiv", "1")
                SaveSetting("lzmode", "Einstellungen", "id", Label7.Text)
                SaveSetting("lzmode", "Einstellungen", "liz", TextBox3.Text)


                Call ChangeLine((Application.StartupPath & "\lizenz.dat"), 3, TextBox3.Text)
                Call ChangeLine((Application.StartupPath & "\lizenz.dat"), 4, Label7.Text)
                

                frmProgress.ProgressBar1.Value = 90

                'Backupset wieder editierbar machen
                frmBackup.InteressanteLinksToolStripMenuItem.Visible = False
                frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = False

                frmStartmenu.ToolStripSeparator3.Visible = False
                frmBackup.ToolStripSeparator5.Visible = False
                frmProgress.ProgressBar1.Value = 90
                frmStartmenu.Panel1.Visible = False
                frmStartmenu.Height = 300
                frmEinstellung.Panel1.Visible = False
                frmEinstellung.Height = 390
                frmUpdate.Panel1.Visible = False
                frmUpdate.Height = 230
                frmBackup.Button10.Visible = True
                frmStartmenu.Button10.Visible = True
                frmBackup.ImInfobereichMinimierenToolStripMenuItem.Visible = True
                frmStartmenu.ImInfobereichMinimierenToolStripMenuItem.Visible = True
                frmBackup.AufgabenplanungToolStripMenuItem.Visible = True
                frmStartmenu.AufgabenplanungToolStripMenuItem.Visible = True
                Me.Button5.Enabled = False
                frmProgress.ProgressBar1.Value = 100
                Me.Panel4.Visible = False
                Me.Label5.Visible = False
                frmProgress.Close()
                MessageBox.Show("Das Programm wurde erfolgreich lizenziert. Wir danken Ihnen für Ihr Interesse an GarvaVio")
                Me.PictureBox4.Visible = True
                Me.PictureBox5.Visible = False
            End If

        Else
            'Internet nicht verfügbar
            'Löscht den Lzmode aus dem Register auf der Festplatte
            frmProgress.ProgressBar1.Value = 60
            'Nachgefragt ob Lzmode nicht vorhanden ist
            If GetSetting("lzmode", "Einstellungen", "aktiv", "") = "" Then
                'Lzmode ist noch nicht vorhanden
            Else
                'Lzmode vorhanden und wird gelöscht
                DeleteSetting("lzmode", , )
            End If
            frmProgress.ProgressBar1.Value = 90
            frmProgress.Close()
            MsgBox("Um die Lizenznummer zu überprüfen und das Programm zu aktivieren muss Ihr Computer über eine aktive Internetverbindung verfügen.", MsgBoxStyle.Information, "Keine Verbindung mit dem Lizenzserver")
        End If
        TopMost = True
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        ' The label stays empty until Button6_Click or Button5_Click has generated an ID.
        ' Clipboard.SetText raises an error for an empty string, so this guard returns first.
        If Label7.Text = "" Then
            Exit Sub
        End If

        Clipboard.SetText(Label7.Text)
        MsgBox("ComputerID erfolgreich kopiert. Wenn Sie jetzt eine Lizenznummer via Email bestellen wollen -- garvavio@vendor.example -- müssen Sie diese ComputerID über die Tastatur Ctrl + V in die Email Bestellung einfügen. Wenn der Betrag von 25 Euro überwiesen wurde erhalten Sie eine Lizenznummer die der ComputerID zugeordnet ist.", MsgBoxStyle.Information, "ComputerID kopieren für Lizenzbestellung")
    End Sub
    Private Sub Label7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label7.MouseMove
        ' The hand cursor and the tooltip only appear once an ID is present, matching the guard in
        ' the click handler.
        If Label7.Text = "" Then
            Label7.Cursor = Cursors.Default
        Else
            Label7.Cursor = Cursors.Hand
            ToolTip1.SetToolTip(Label7, "Mit einem Klick wird die ComputerID kopiert damit für die Lizenzbestellung diese ID in einem Email eingefügt werden kann.")
        End If
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ' PictureBox4, PictureBox5 and PictureBox6 are status icons whose visibility the licence
        ' checks set. Their click handlers only show the explanation that fits the current state.
        MsgBox("Bevor Sie eine Lizenznummer bei garvavio@vendor.example bestellen können, müssen Sie sich über die Schaltflächer Registrieren auf dem Lizenzserver eintragen lassen. Geben Sie Ihre Emailadresse und Name oder Firmenname ein und wählen Sie danach die Schaltfläche Registrieren. Wichtig, die Emailadresse muss korrekt sein, damit wir Ihnen Ihre Lizenznummer über diese Emailadresse senden können. Danach senden Sie eine Lizenzbestellung mit dem Inhalt Ihre ComputerID an garvavio@vendor.example. Sie erhalten danach ein Email mit der Bankverbindung um für eine Lizenznummer 25 Euro zu überweisen. Sobald der Betrag überwiesen worden ist, erhalten Sie Ihre Lizenznummer via email. Sobald Sie Ihre Lizenznummer haben, können Sie diese in der Lizenzbox eintragen und die Schaltfläche Lizenznummer prüfen und aktivieren wählen, um Ihr Programm freizuschalten. Achtung: Um das Programm registrieren und freischalten zu können, muss Ihr Computer über eine aktive Internetverbindung verfügen.", MsgBoxStyle.OkOnly, "GarvaVio freischalten")
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        MessageBox.Show("Jetzt müssen Sie nur noch eine Lizenznummer via Email an garvavio@vendor.example für 25 Euro bestellen. Wichtig: In diesem Email muss Ihre ComputerID angegeben werden damit wir Ihre Lizenznummer zuordnen können.", "Registrierung erfolgreich", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        MessageBox.Show("GarvaVio wurde erfolgreich lizenziert. Es wurden alle Funktionen freigeschaltet.", "Erfolgreich lizenziert", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Prepares the return to the calling form. For frmBackup, frmStartmenu and frmUpdate,
    ''' frmProgress is first styled as a splash window. The licence decision is then repeated, the
    ''' caller is shown and this form is closed.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        If Me.Label1.Text = "frmBackup" Then
            frmProgress.Show()
            frmProgress.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
            frmProgress.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.None
            frmProgress.Label1.ForeColor = Color.White
            frmProgress.Label1.Text = "Backupset wird gestartet, bitte warten..."
            frmProgress.Text = "Backupset starten..."
            frmProgress.Height = 190
            frmProgress.PictureBox1.Visible = True
            frmProgress.Panel2.Visible = True
            frmProgress.StartPosition = FormStartPosition.CenterScreen
            frmProgress.TopMost = True
        End If

        If Me.Label1.Text = "frmStartmenu" Then
            frmProgress.Show()
            frmProgress.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
            frmProgress.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.None
            frmProgress.Label1.ForeColor = Color.White
            frmProgress.Label1.Text = "Startdialog wird gestartet, bitte warten..."
            frmProgress.Text = "Startdialog starten..."
            frmProgress.Height = 190
            frmProgress.PictureBox1.Visible = True
            frmProgress.Panel2.Visible = True
            frmProgress.StartPosition = FormStartPosition.CenterScreen
            frmProgress.TopMost = True
        End If

        If Me.Label1.Text = "frmUpdate" Then
            frmProgress.Show()
            frmProgress.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            frmProgress.BackgroundImage = My.Resources.frmBackup_bild1
            frmProgress.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.None
            frmProgress.Label1.ForeColor = Color.White
            frmProgress.Label1.Text = "Auf neue Version prüfen, wird gestartet, bitte warten..."
            frmProgress.Text = "Auf neue Version prüfen, wird gestartet..."
            frmProgress.Height = 190
            frmProgress.PictureBox1.Visible = True
            frmProgress.Panel2.Visible = True
            frmProgress.StartPosition = FormStartPosition.CenterScreen
            frmProgress.TopMost = True
        End If

        ' This is the same three-tier decision as in Load, but it only changes menu items on
        ' frmBackup and frmStartmenu, not this dialog's controls. The scheduling entries are left
        ' to FormClosed, which runs after Me.Close and applies them from demoprogramm.
        Dim LizenzFalse As Boolean
        Call LizenzDateiAbfrage(LizenzFalse)
        If LizenzFalse = False Then
            demoprogramm = "1"
            frmBackup.InteressanteLinksToolStripMenuItem.Visible = True
            frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = True
            frmBackup.BackupsetEinstellungToolStripMenuItem.Visible = False
            frmBackup.ToolStripSeparator6.Visible = False

        Else
            'Versuch 1 - Internetabfrage
            Dim internetURL As String
            Dim test_internet As Boolean
            internetURL = "http://www.vendor.example"
            test_internet = IsURLAvail(internetURL)
            If test_internet = True Then
                'Internet verfügbar
                Call LizenzOnlineAbfrage(Lizenz_Username, ComputerID, Lizenz_Email, Lizenz_Lizenznummer, LizenzOnlineAbfrageBoolean)
                If LizenzOnlineAbfrageBoolean = False Then
                    demoprogramm = "1"
                    frmBackup.InteressanteLinksToolStripMenuItem.Visible = True
                    frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = True
                    frmBackup.BackupsetEinstellungToolStripMenuItem.Visible = False
                    frmBackup.ToolStripSeparator6.Visible = False

                Else
                    demoprogramm = "0"
                    frmBackup.InteressanteLinksToolStripMenuItem.Visible = False
                    frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = False
                    frmBackup.BackupsetEinstellungToolStripMenuItem.Visible = True
                    frmBackup.ToolStripSeparator6.Visible = True

                End If
            Else

                ' These are the same three registry comparisons as in Load; all three must equal
                ' the values Button5_Click stored for the licensed branch to be taken.
                If GetSetting("lzmode", "Einstellungen", "aktiv", "") = "1" And GetSetting("lzmode", "Einstellungen", "id", "") = ComputerID And GetSetting("lzmode", "Einstellungen", "liz", "") = Lizenz_Lizenznummer Then
                    demoprogramm = "0"
                    frmBackup.InteressanteLinksToolStripMenuItem.Visible = False
                    frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = False
                    frmBackup.BackupsetEinstellungToolStripMenuItem.Visible = True
                    frmBackup.ToolStripSeparator6.Visible = True
                Else
                    demoprogramm = "1"
                    frmBackup.InteressanteLinksToolStripMenuItem.Visible = True
                    frmStartmenu.InteressanteLinksToolStripMenuItem.Visible = True
                    frmBackup.BackupsetEinstellungToolStripMenuItem.Visible = False
                    frmBackup.ToolStripSeparator6.Visible = False
                End If
            End If


        End If

        ' Unlike FormClosed, this list has no frmVerlauf entry. That form is only shown again by
        ' FormClosed, which Me.Close triggers next.
        If Me.Label1.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        If Me.Label1.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
        If Me.Label1.Text = "frmEinstellung" Then
            frmEinstellung.Show()
        End If
        If Me.Label1.Text = "frmStatus" Then
            frmStatus.Show()
        End If
        If Me.Label1.Text = "frmUpdate" Then
            frmUpdate.Show()
        End If
        ' Closing raises FormClosed, which shows the calling form a second time and sets the
        ' scheduling menu entries from the demoprogramm value just computed.
        Me.Close()
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Call CallUrl("http://www.vendor.example/")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The mailto address is passed to the shell, which opens the mail program registered for
        ' that scheme.
        Process.Start("mailto:solvirel@vendor.example")
    End Sub
End Class
