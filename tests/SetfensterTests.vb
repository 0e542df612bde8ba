' Das Setfenster frmBackup: Häkchen der Aufträge und Log-Knopf beim Öffnen aus dem Tray.
Imports System.IO

''' <summary>
''' Each test opens its set through SetOeffnen inside a MeldungsFaenger block and checks the set
''' file or frmBackup's controls after DoEvents.
''' </summary>
Public Class SetfensterTests

    <Fact>
    Public Sub HaekchenUndAuswahlSchreibenNurDieGeaenderteZeile()
        Dim q As String = Path.GetTempPath()
        Dim datei As String = Path.Combine(Ordner, "Backupset_Haekchen.set")
        ' The two jobs both point at the temp path and differ only in their marker, "---->" versus
        ' "----> x".
        File.WriteAllLines(datei, {"---->;" & q & ";" & q & ";True", "----> x;" & q & ";" & q & ";True"})
        Try
            Using m As New MeldungsFaenger
                Dim fenster As frmBackup = SetOeffnen("Backupset_Haekchen.set")
                ' Selecting row 0 and then unchecking row 1 rewrites only row 1's last field to
                ' False. Row 0 keeps ";True".
                fenster.ListView1.Items(0).Selected = True
                fenster.ListView1.Items(1).Checked = False
                ' Wird die Auswahl leer (Zeile gelöscht, Klick ins Leere), bleibt jede Zeile, wie sie war.
                fenster.ListView1.Items(0).Selected = False
                Application.DoEvents()
            End Using
            Assert.Equal({"---->;" & q & ";" & q & ";True", "----> x;" & q & ";" & q & ";False"}, File.ReadAllLines(datei))
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Haekchen*")
        End Try
    End Sub

    ' Der Tray ist in der Demo verborgen: die Wahl in seiner Set-Liste (vom Startfenster gefüllt) öffnet das Set.
    <Fact>
    Public Sub SetAusDemTrayMitLogSchaltetLogKnopfEin()
        File.WriteAllText(Path.Combine(Ordner, "Backupset_TrayLoga.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_TrayLogb.set"), "")
        File.WriteAllText(Path.Combine(Ordner, "log_Backupset_TrayLoga.txt"), "Log")
        Try
            Using m As New MeldungsFaenger
                Dim fenster As frmBackup = SetOeffnen("Backupset_TrayLogb.set")
                ' TrayLoga has a log file, so choosing it enables all three log controls. Choosing
                ' TrayLogb, which has none, disables all three. And and Or evaluate all three
                ' operands.
                fenster.ToolStripComboBox1.SelectedItem = "Backupset_TrayLoga.set"
                Application.DoEvents()
                Assert.True(fenster.Button3.Enabled And fenster.LogDToolStripMenuItem.Enabled And fenster.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled)
                fenster.ToolStripComboBox1.SelectedItem = "Backupset_TrayLogb.set"
                Application.DoEvents()
                Assert.False(fenster.Button3.Enabled Or fenster.LogDToolStripMenuItem.Enabled Or fenster.LogDateiÖffnenSpeichernToolStripMenuItem.Enabled)
            End Using
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_TrayLog*")
        End Try
    End Sub

    ' Das im Tray des Setfensters gewählte Set bleibt das Set des Fensters, auch nach Verbergen und Zeigen.
    <Fact>
    Public Sub SetAusDemTrayBleibtNachDemVerbergen()
        Dim q As String = Path.GetTempPath()
        File.WriteAllText(Path.Combine(Ordner, "Backupset_TrayVerbergena.set"), "---->;" & q & ";" & q & ";True")
        File.WriteAllText(Path.Combine(Ordner, "Backupset_TrayVerbergenb.set"), "----> x;" & q & ";" & q & ";True")
        Try
            Using m As New MeldungsFaenger
                Dim fenster As frmBackup = SetOeffnen("Backupset_TrayVerbergena.set")
                ' The window is hidden before the tray choice and hidden again before Show. The
                ' choice must survive both steps.
                fenster.Hide()
                fenster.ToolStripComboBox1.SelectedItem = "Backupset_TrayVerbergenb.set"
                fenster.Hide()
                fenster.Show()
                Application.DoEvents()
                Assert.EndsWith("Backupset_TrayVerbergenb.set", fenster.Label8.Text)
                ' The list row shows the job as source, marker and target joined by spaces, here
                ' from TrayVerbergenb's "----> x" line.
                Assert.Equal(q & " ----> x " & q, fenster.ListView1.Items(0).Text)
            End Using
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_TrayVerbergen*")
        End Try
    End Sub

End Class
