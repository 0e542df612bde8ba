Public Class frmUpdate

    Private Sub frmUpdate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Progress Fenster ausblenden, beenden
        frmProgress.FormBorderStyle = FormBorderStyle.FixedSingle
        frmProgress.PictureBox1.Visible = False
        frmProgress.Panel2.Visible = False
        frmProgress.Height = 165
        frmProgress.Close()
        Me.Refresh()
        Application.DoEvents()

        'Proxy aus set_app.set (Zeile 4: verwenden, 5: Adresse:Port, 6: Benutzer, 7: Passwort)
        Call AppSetRead()
        CheckBox1.Checked = (line_4 = "True")

        'Adressen der Versions- und der Infodatei des Updateservers
        Dim Adressen() As String = UpdateAdressenLesen()
        Call VersionDownload(line_5, Adressen(0), line_6, line_7)
        Call InfoDownload(line_5, Adressen(1), line_6, line_7)

        'Version auf dem Server mit der installierten Version vergleichen
        Dim ServerVersion As Version = Nothing
        If Version.TryParse(NetVersion.Text.Trim(), ServerVersion) Then
            If ServerVersion > My.Application.Info.Version Then
                LabelErgebnis.Text = "Eine neue Version ist verfügbar (Ihre Version: " & My.Application.Info.Version.ToString & ")."
            Else
                LabelErgebnis.Text = "Sie verwenden die aktuelle Version (" & My.Application.Info.Version.ToString & ")."
            End If
        End If
    End Sub

    'set_update.set im Programmordner: Zeile 1 Adresse der Versionsdatei, Zeile 2 Adresse der Infodatei
    Private Function UpdateAdressenLesen() As String()
        Dim Datei As String = Application.StartupPath & "\set_update.set"
        If Not System.IO.File.Exists(Datei) Then
            System.IO.File.WriteAllLines(Datei, New String() {"http://127.0.0.1:8088/version.txt", "http://127.0.0.1:8088/info.txt"})
        End If
        Return System.IO.File.ReadAllLines(Datei)
    End Function

    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        ChangeLine(Application.StartupPath & "\set_app.set", 4, CStr(CheckBox1.Checked))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call CallUrl("https://www.vendor-site.example/pages/startseite/produkte/garvavio.php")
    End Sub

    Private Sub frmUpdate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Das versteckte Label1 hält den Namen des aufrufenden Fensters, das wieder angezeigt wird
        If Label1.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        If Label1.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
    End Sub

End Class
