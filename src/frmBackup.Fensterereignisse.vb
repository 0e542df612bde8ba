Option Compare Text

Imports System.IO

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to "1" on every demo path in frmBackup_Load and to "0" when a licence is accepted.
    ''' </summary>
    Public demoprogramm As String

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Removes the selected job from the list and from the set file named in Label8, and puts the
    ''' item back at its old position if any step raised an error.
    ''' </summary>
    Private Sub MToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MToolStripMenuItem.Click
        On Error Resume Next

        If ListView1.SelectedItems.Item(0).Text = "" Then
            MsgBox("In der Liste wurde keinen Synchronisationsauftrag ausgewählt.", MsgBoxStyle.Information, "Synchronisationsauftrag löschen")
        Else

            Dim index2 As Integer
            Dim lvitem As Integer
            Dim lviDel As ListViewItem

            index2 = ListView1.SelectedItems.Item(0).Index
            lviDel = ListView1.Items(index2)
            ListView1.Items(index2).Remove()

            lvitem = ListView1.Items.Count


            ' If the last job was removed, the set file is recreated empty by File.CreateText
            ' instead of having a line removed.
            If lvitem = 0 Then
                ListView1.Items.Clear()
                Dim f As StreamWriter
                f = File.CreateText(Me.Label8.Text)
                f.Close()
            Else
                RemoveLine(Me.Label8.Text, index2 + 1)
            End If
            ' Under On Error Resume Next, Err.Number stays non-zero after an error in any earlier
            ' statement of this handler, including CreateText or RemoveLine.
            If Err.Number <> 0 Then
                ListView1.Items.Insert(index2, lviDel)
                MsgBox("Der Synchronisationsauftrag konnte nicht aus der Backupset Datei gelöscht werden.", MsgBoxStyle.Exclamation, "Synchronisationsauftrag löschen")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as MToolStripMenuItem_Click, so both handlers must be changed together.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next

        If ListView1.SelectedItems.Item(0).Text = "" Then
            MsgBox("In der Liste wurde keinen Synchronisationsauftrag ausgewählt.", MsgBoxStyle.Information, "Synchronisationsauftrag löschen")
        Else

            Dim index2 As Integer
            Dim lvitem As Integer
            Dim lviDel As ListViewItem

            index2 = ListView1.SelectedItems.Item(0).Index
            lviDel = ListView1.Items(index2)
            ListView1.Items(index2).Remove()

            lvitem = ListView1.Items.Count


            If lvitem = 0 Then
                ListView1.Items.Clear()
                Dim f As StreamWriter
                f = File.CreateText(Me.Label8.Text)
                f.Close()
            Else
                RemoveLine(Me.Label8.Text, index2 + 1)
            End If
            If Err.Number <> 0 Then
                ListView1.Items.Insert(index2, lviDel)
                MsgBox("Der Synchronisationsauftrag konnte nicht aus der Backupset Datei gelöscht werden.", MsgBoxStyle.Exclamation, "Synchronisationsauftrag löschen")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form is hidden, not closed, so the list and labels stay loaded while the start menu is
    ''' shown.
    ''' </summary>
    Private Sub ZurückZumStartmenuToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückZumStartmenuToolStripMenuItem1.Click
        QuellTextBox1.Enabled = False
        ZielTextBox2.Enabled = False

        QuellTextBox1.BackColor = Color.LightGray
        ZielTextBox2.BackColor = Color.LightGray

        QuellTextBox1.Text = ""
        ZielTextBox2.Text = ""

        frmStartmenu.Show()
        Visible = False
    End Sub

    ''' <summary>
    ''' End stops the process at once, and FormClosing and FormClosed handlers do not run.
    ''' </summary>
    Private Sub ProgrammBeendenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem1.Click
        End
    End Sub

    ''' <summary>
    ''' Undoes the borderless, taller styling that other handlers give frmProgress (height 190 back
    ''' to 165) and closes it whenever this form is activated.
    ''' </summary>
    Private Sub frmBackup_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        frmProgress.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        frmProgress.PictureBox1.Visible = False
        frmProgress.Panel2.Visible = False
        frmProgress.Height = 165
        frmProgress.Close()
        ' The history menu entry is rechecked on every activation, so it becomes enabled as soon
        ' as sync_verlauf.txt exists in the startup folder.
        If File.Exists(Application.StartupPath + "\sync_verlauf.txt") Then
            VerlaufsprotokollToolStripMenuItem.Enabled = True
        Else
            VerlaufsprotokollToolStripMenuItem.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Same reset as returning to the start menu; the start menu is shown again because closing
    ''' this form would otherwise leave no window.
    ''' </summary>
    Private Sub frmBackup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        QuellTextBox1.Enabled = False
        ZielTextBox2.Enabled = False

        QuellTextBox1.BackColor = Color.LightGray
        ZielTextBox2.BackColor = Color.LightGray

        QuellTextBox1.Text = ""
        ZielTextBox2.Text = ""

        Label9.Text = ""
        Label10.Text = "" 'Quellpfad
        frmStartmenu.Show()
    End Sub


    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AppSetRead runs first because line_1 is read right after it; only the exact text "True"
        ' (any case under Option Compare Text) shows the help pictures.
        Call AppSetRead()

        If line_1 = "True" Then
            PictureBox3.Visible = True
            PictureBox4.Visible = True
            PictureBox5.Visible = True
            PictureBox6.Visible = True
            PictureBox8.Visible = True
            PictureBox9.Visible = True
        Else
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
        End If

        Dim x As Boolean
        ' x starts False, so the demo path below is taken unless LizenzDateiAbfrage changes it.
        LizenzDateiAbfrage(x)
        Dim y As Boolean

        ' Three outcomes are possible: no local licence gives demo mode, a reachable site gives an
        ' online check, and otherwise the stored registry values decide.
        If x = False Then
            demoprogramm = "1"
            InteressanteLinksToolStripMenuItem.Visible = True
            ToolStripSeparator5.Visible = True
            BackupsetEinstellungToolStripMenuItem.Visible = False
            ToolStripSeparator6.Visible = False
            Button10.Visible = False 'Hinzufügen button
            ImInfobereichMinimierenToolStripMenuItem.Visible = False
            AufgabenplanungToolStripMenuItem.Visible = False
            ' The suffix is appended to the current title each time Load runs.
            Me.Text = Me.Text + "  Demo-Version!"

        Else
            'prüfen obs im internet anbindung hat
            Dim p As String = "http://www.vendor.example"
            ' Reachability of the site chooses between the online check and the offline registry
            ' check.
            y = IsURLAvail(p)

            If y = True Then 'wenn true dann lizenz online prüfen
                LizenzOnlineAbfrage(Lizenz_Username, ComputerID, Lizenz_Email, Lizenz_Lizenznummer, LizenzOnlineAbfrageBoolean)

                If LizenzOnlineAbfrageBoolean = False Then  'lizenz nicht aktiviert
                    demoprogramm = "1"

                    InteressanteLinksToolStripMenuItem.Visible = True
                    ToolStripSeparator5.Visible = True
                    BackupsetEinstellungToolStripMenuItem.Visible = False
                    ToolStripSeparator6.Visible = False
                    Button10.Visible = False 'Hinzufügen button
                    ' Button6 is hidden only in this demo branch and shown only in the online
                    ' licensed branch; the other branches leave it unchanged.
                    Button6.Visible = False
                    ImInfobereichMinimierenToolStripMenuItem.Visible = False
                    AufgabenplanungToolStripMenuItem.Visible = False
                    Me.Text = Me.Text + "  Demo-Version!"
                Else 'lizenz vorhanden

                    demoprogramm = "0"

                    InteressanteLinksToolStripMenuItem.Visible = False
                    ToolStripSeparator5.Visible = False
                    BackupsetEinstellungToolStripMenuItem.Visible = True
                    ToolStripSeparator6.Visible = True
                    Button10.Visible = True 'Hinzufügen button
                    Button6.Visible = True
                    ImInfobereichMinimierenToolStripMenuItem.Visible = True
                    AufgabenplanungToolStripMenuItem.Visible = True
                End If
            Else 'lokale Lizenz SolviRel prüfen
                ' All three GetSetting values must match: aktiv is "1", id equals ComputerID and
                ' liz equals Lizenz_Lizenznummer. A missing key returns "" and fails, and And
                ' evaluates all three reads.
                If GetSetting("lzmode", "Einstellungen", "aktiv", "") = "1" And GetSetting("lzmode", "Einstellungen", "id", "") = ComputerID And GetSetting("lzmode", "Einstellungen", "liz", "") = Lizenz_Lizenznummer Then
                    demoprogramm = "0"

                    InteressanteLinksToolStripMenuItem.Visible = False
                    ToolStripSeparator5.Visible = False
                    BackupsetEinstellungToolStripMenuItem.Visible = True
                    ToolStripSeparator6.Visible = True
                    Button10.Visible = True 'Hinzufügen button
                    ImInfobereichMinimierenToolStripMenuItem.Visible = True
                    AufgabenplanungToolStripMenuItem.Visible = True
                Else
                    demoprogramm = "1"

                    InteressanteLinksToolStripMenuItem.Visible = True
                    ToolStripSeparator5.Visible = True
                    BackupsetEinstellungToolStripMenuItem.Visible = False
                    ToolStripSeparator6.Visible = False
                    Button10.Visible = False 'Hinzufügen button
                    ImInfobereichMinimierenToolStripMenuItem.Visible = False
                    AufgabenplanungToolStripMenuItem.Visible = False
                    Me.Text = Me.Text + "  Demo-Version!"
                End If
            End If 'lokale Lizenz prüfen
        End If


    End Sub



    ''' <summary>
    ''' Runs on both showing and hiding, so the list is rebuilt from the set file each time
    ''' visibility changes.
    ''' </summary>
    Private Sub frmBackup_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        Label8.Text = frmStartmenu.Label3.Text

        Dim str As Object
        Dim c As StreamReader = Nothing
        Dim lvi As ListViewItem

        Try
            ' Encoding.Default matches the writer used when jobs are added, so paths with umlauts
            ' read back the same.
            c = New StreamReader(Label8.Text, System.Text.Encoding.Default)
            c.BaseStream.Seek(0, SeekOrigin.Begin) ' Dateiposition zu Anfang
            ListView1.Items.Clear()

            While c.Peek() > -1
                str = c.ReadLine()
                Dim daten() As String = Split(str, ";")
                ' Lines with fewer than four fields are skipped and get no list item.
                If daten.Length < 4 Then Continue While

                ' Display text is source, marker, target: "---->;C:\Daten;E:\Backup;True" shows as
                ' "C:\Daten ----> E:\Backup".
                lvi = New ListViewItem(daten(1) + " " + daten(0) + " " + daten(2))

                ' If either folder is missing, the job gets image 3 and is unchecked whatever its
                ' flag. Otherwise a flag of "True" (case-insensitive) gives image 0 and checked,
                ' and any other flag gives image 1.
                If Directory.Exists(daten(1)) And Directory.Exists(daten(2)) Then
                    If daten(3) = "True" Then
                        lvi.ImageIndex = 0
                        lvi.Checked = True
                    Else
                        lvi.ImageIndex = 1
                        lvi.Checked = False
                    End If
                Else
                    lvi.ImageIndex = 3
                    lvi.Checked = False
                End If

                ListView1.Items.Add(lvi)
            End While

            c.Close() ' Datei schließen

        Catch ex As IOException When File.Exists(Label8.Text)
            If c IsNot Nothing Then c.Close() ' Datei schließen
            MsgBox("Die Backupset Datei konnte nicht gelesen werden.", MsgBoxStyle.Exclamation, "Backuset - Datei")
        Catch ex As Exception
            If c IsNot Nothing Then c.Close() ' Datei schließen
            ListView1.Items.Clear()

            Dim f As StreamWriter
            ' CreateText truncates an existing set file, so all stored jobs are lost and must be
            ' added again.
            f = File.CreateText(Me.Label8.Text)
            f.Close()
            MsgBox("Die Backupset Datei ist beschädigt. Die Datei wird jetzt neu erstellt. Danach müssen sie die synchronisationsaufträge wieder hinzufügen.", MsgBoxStyle.Exclamation, "Backuset - Datei")
        End Try
    End Sub

End Class
