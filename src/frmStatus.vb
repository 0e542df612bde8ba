' Status window that switches between a collapsed 103-pixel strip and an expanded view, using two
' picture boxes as toggles of which only one is visible. On load, the second line of set_app.set
' picks the starting size. Menu items close the window, end the process, open the About form, or
' open a log file named after either the planner entry or the backup form's label.
Imports System.IO

Public Class frmStatus

    Private Sub FensterSchliessenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterSchliessenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ProgrammBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammBeendenToolStripMenuItem.Click
        End
    End Sub

    Private Sub LogdateiÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogdateiÖffnenToolStripMenuItem.Click
        ' Called before the branch, which reads line_1_planer when the autosync label holds "1".
        PlanerSetRead()
        Dim Logname_planer As String
        If frmAufgabenplanung.LabelAutosync.Text = "1" Then
            Logname_planer = System.IO.Path.GetFileNameWithoutExtension(line_1_planer)
        Else
            Logname_planer = System.IO.Path.GetFileNameWithoutExtension(frmBackup.Label6.Text)
        End If

        ' Example: a source of C:\data\job.set gives log_job.txt in the startup folder.
        If File.Exists(Application.StartupPath & "\log_" & Logname_planer & ".txt") = True Then
            Call CallUrl(Application.StartupPath & "\log_" & Logname_planer & ".txt")
        Else
            MsgBox("Anscheinen wurde bei der Synchronisation keine Log-Datei erstellt oder die Datei wurde während der Synchronisation gelöscht. Sollte das Problem weiterhin bestehen wenden Sie sich an Administartor um herauszufinden ob der angemeldeter Benutzer schreibrechte im Programm verzeichnis hat weil vom Programm keine Log-Datei angelegt wird.", MsgBoxStyle.Information, "Log - Datei")
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Collapsing shows PictureBox2, which expands the window again.
        Me.Height = 103
        PictureBox1.Visible = False
        PictureBox2.Visible = True
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Height = 750
        PictureBox1.Visible = True
        PictureBox2.Visible = False
    End Sub

    Private Sub frmStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' SetAPP.set einlesen prüfen obKonsolen Ausgabe sichtbar oder nicht
        Dim set_app_StartStatusfenster As String
        Dim set_app_SetHöhe As String

        ' The file must exist and hold two lines. The first line is read only so that the second
        ' can be reached.
        Dim SR = New StreamReader(Application.StartupPath & "\set_app.set")

        set_app_StartStatusfenster = SR.ReadLine
        set_app_SetHöhe = SR.ReadLine
        ' DateiStream schließen
        SR.Close()

        ' Only the exact text "True" expands the window. Anything else, including a missing line,
        ' collapses it.
        If set_app_SetHöhe = "True" Then
            Me.Height = 751
            PictureBox1.Visible = True
            PictureBox2.Visible = False
        Else
            Me.Height = 103
            PictureBox1.Visible = False
            PictureBox2.Visible = True
        End If

    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        ' The window is hidden rather than closed, and the About form's label receives this form's
        ' name.
        Me.Visible = False
        frmAbout.Show()
        frmAbout.Label1.Text = "frmStatus"
    End Sub
End Class
