' Shows the synchronisation history as a list and opens the log file that belongs to a selected
' backup set. Each time the form becomes visible, it reads the configuration and fills ListView1
' from the history file through Listview_TextRead. A double-click or the context menu takes a
' backup set name from the row's second column and passes log_<name>.txt in the startup folder to
' CallUrl. Two menu items delete sync_verlauf.txt, call sync_verlauf_Write and reload the list.
' Label2.Text names the form that opened this one, and every way out shows frmBackup or
' frmStartmenu again based on it.
Imports System.IO

Public Class frmVerlauf
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        'Anzeigen des Log - File wenn dieses noch existiert.
        Dim backupsetname As String
        Dim tmp1() As String

        'Backupsetname auslesen.
        Dim index As Integer = Me.ListView1.SelectedItems.Item(0).Index
        backupsetname = Me.ListView1.Items(index).SubItems(1).Text

        'Backupsetname in String Splitten.
        tmp1 = Split(backupsetname, "(")
        backupsetname = tmp1(1)
        tmp1 = Split(backupsetname, ")")
        backupsetname = tmp1(0)

        ' entferne aus backupsetname alles ab dem . 
        Dim beforePoint As String = backupsetname
        ' Substring up to IndexOf keeps only the text before the first dot, so "a.b.ini" becomes
        ' "a".
        beforePoint = beforePoint.Substring(0, beforePoint.IndexOf("."))
        backupsetname = beforePoint

        ' The log is opened only when it exists; otherwise the user is told the set was probably
        ' deleted together with its files.
        If File.Exists(Application.StartupPath & "\log_" & backupsetname & ".txt") = True Then
            CallUrl(Application.StartupPath & "\log_" & backupsetname & ".txt")
        Else
            MsgBox("Für dieses Backupset wurde keine Protokolldatei gefunden. Warscheinlich wurde das Backupset gelöscht inkl. alle dazugehörige Dateien.", MsgBoxStyle.Information, "Log - Datei")
        End If
        ' Switches TopMost off so this form no longer stays above other windows, such as the one
        ' showing the opened file.
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Runs for every way of closing, the window button and Me.Close alike. A Label2.Text other
    ''' than the two form names shows no form.
    ''' </summary>
    Private Sub frmVerlauf_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Label2.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        If Label2.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
    End Sub

    ''' <summary>
    ''' VisibleChanged fires both when the form is shown and when it is hidden, so the configuration
    ''' and the list are read again on each change.
    ''' </summary>
    Private Sub frmVerlauf_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Call AppSetRead() 'Konfiguration einlesen.
        ' The help icon appears only when line_1 from the configuration is exactly the text
        ' "True".
        If line_1 = "True" Then PictureBox1.Visible = True Else PictureBox1.Visible = False
        'Listview auslesen
        Listview_TextRead(ListView1, Verlaufprotokoll_datei)
    End Sub

    ''' <summary>
    ''' Opens the history file itself rather than the log of one backup set.
    ''' </summary>
    Private Sub VerlaufsdateiÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerlaufsdateiÖffnenToolStripMenuItem.Click
        'Log Datei öffnen.
        If File.Exists(Application.StartupPath & "\sync_verlauf.txt") = True Then
            CallUrl(Application.StartupPath & "\sync_verlauf.txt")
        Else
            MsgBox("Anscheinen wurde bei der Synchronisation keine Log-Datei erstellt oder die Datei wurde während der Synchronisation gelöscht. Sollte das Problem weiterhin bestehen wenden Sie sich an Administartor um herauszufinden ob der angemeldeter Benutzer schreibrechte im Programm verzeichnis hat weil vom Programm keine Log-Datei angelegt wird.", MsgBoxStyle.Information, "Log - Datei")
        End If
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' End stops the whole application at once instead of closing only this form.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        If Label2.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        If Label2.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
        End
    End Sub

    ''' <summary>
    ''' Hides this form and writes "frmVerlauf" into frmAbout.Label1, the same caller-name pattern
    ''' this form reads from Label2.
    ''' </summary>
    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        Me.Visible = False
        frmAbout.Show()
        frmAbout.Label1.Text = "frmVerlauf"
    End Sub

    ''' <summary>
    ''' Me.Close also raises FormClosed, whose handler checks Label2.Text a second time.
    ''' </summary>
    Private Sub ZurückToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückToolStripMenuItem.Click
        If Label2.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        If Label2.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
        Me.Close()
    End Sub

    Private Sub VerlaufsdateiLeerenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerlaufsdateiLeerenToolStripMenuItem.Click
        'Datei löschen und neu erstellen und liste neu einlesen.
        If File.Exists(Application.StartupPath & "\sync_verlauf.txt") = True Then
            ' The order is delete, then write, then reload, so ListView1 shows the file as
            ' sync_verlauf_Write leaves it.
            File.Delete(Application.StartupPath & "\sync_verlauf.txt")
            sync_verlauf_Write()
            Listview_TextRead(ListView1, Verlaufprotokoll_datei)
        Else
            MsgBox("Verlaufsdatei kann nicht geleert werden das diese nicht existiert, wurde gelöscht.", vbOKOnly, "Verlaufsdatei existiert nicht")
        End If
    End Sub

    Private Sub SynchronisationsprotokollAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynchronisationsprotokollAnzeigenToolStripMenuItem.Click
        ' Unlike the double-click handler, this one returns early when no row is selected. With On
        ' Error Resume Next, it continues past any statement that fails.
        On Error Resume Next
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        'Anzeigen des Log - File wenn dieses noch existiert.
        Dim backupsetname As String
        Dim tmp1() As String

        'Backupsetname auslesen.
        Dim index As Integer = Me.ListView1.SelectedItems.Item(0).Index
        backupsetname = Me.ListView1.Items(index).SubItems(1).Text


        'Backupsetname in String Splitten.
        tmp1 = Split(backupsetname, "(")
        backupsetname = tmp1(1)
        tmp1 = Split(backupsetname, ")")
        backupsetname = tmp1(0)


        ' entferne aus backupsetname alles ab dem . 
        Dim beforePoint As String = backupsetname
        beforePoint = beforePoint.Substring(0, beforePoint.IndexOf("."))
        backupsetname = beforePoint


        If File.Exists(Application.StartupPath & "\log_" & backupsetname & ".txt") = True Then
            CallUrl(Application.StartupPath & "\log_" & backupsetname & ".txt")
        Else
            MsgBox("Für dieses Backupset wurde keine Protokolldatei gefunden. Warscheinlich wurde das Backupset gelöscht inkl. alle dazugehörige Dateien.", MsgBoxStyle.Information, "Log - Datei")
        End If
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Repeats VerlaufsdateiLeerenToolStripMenuItem_Click step for step for a second menu item.
    ''' </summary>
    Private Sub VerlaufsdateiLeerenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerlaufsdateiLeerenToolStripMenuItem1.Click
        'Datei löschen und neu erstellen und liste neu einlesen.
        If File.Exists(Application.StartupPath & "\sync_verlauf.txt") = True Then
            File.Delete(Application.StartupPath & "\sync_verlauf.txt")
            sync_verlauf_Write()
            Listview_TextRead(ListView1, Verlaufprotokoll_datei)
        Else
            MsgBox("Verlaufsdatei kann nicht geleert werden das diese nicht existiert, wurde gelöscht.", vbOKOnly, "Verlaufsdatei existiert nicht")
        End If
    End Sub

    ''' <summary>
    ''' The help text explains that each set's log is overwritten by every synchronisation. Because
    ''' of this, any row of a set opens that set's newest log.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MsgBox("In der Liste werden alle Synchronisationen von allen Backupset angezeigt (Hinweis: Geöffnet wird immer Logfile der letzten Synchronisation vom jeweiligem Backupset weil dies bei jeder Synchronisation überschrieben wird. Aber in der Listenansicht sehen Sie die Informationen von diesem Log an diesem Tag). Über einen doppelklick auf eine Zeile öffen Sie dieses Synchronisationsprotokoll der letzten Synchronisation des zugehörigem Backupset. Mit der rechten Maustaste öffnen Sie das Kontextmenu.", MsgBoxStyle.OkOnly, "Verlaufsprotokoll")
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Passes a fixed web address to CallUrl, the same helper used here to open log files.
    ''' </summary>
    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        CallUrl("https://www.vendor-site.example/pages/startseite/produkte/garvavio.php")
    End Sub
End Class
