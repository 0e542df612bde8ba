Imports System.IO

Public Class ProgressTests

    ' "Backupset starten..." im Startfenster: der Ladebildschirm geht auf und ist zu, sobald frmBackup offen ist
    ' und das Programm wieder wartet.
    <Fact>
    Public Sub BackupsetStartenLaesstKeinenLadebildschirmOffen()
        File.WriteAllText(Path.Combine(Ordner, "Backupset_Progress1.set"), "")
        Try
            Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
            start.Show()
            Application.DoEvents()
            start.FileListBox1.SelectedItem = "Backupset_Progress1.set"
            start.Button2.PerformClick()
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmProgress)
            Application.RaiseIdle(EventArgs.Empty)
            Application.DoEvents()
            Assert.True(Global.GarvaVio.My.MyProject.Forms.frmBackup.Visible)
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmProgress)
        Finally
            FensterSchliessen()
            Loeschen("*Backupset_Progress1*")
        End Try
    End Sub

    ' frmBackup.Activated baut nach jedem Schliessen ein neues frmProgress; ein Klick, der dann noch wartet (etwa auf
    ' Synchronisieren, das frmProgress wieder braucht), darf erst danach laufen, nicht schon in dessen Bau.
    <Fact>
    Public Sub NeuesFensterLaesstBeimBauKeineWartendenEreignisseLaufen()
        Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
        Dim gelaufen As Boolean = False
        Try
            start.Show()
            Application.DoEvents()
            start.BeginInvoke(New MethodInvoker(Sub() gelaufen = True))
            Assert.Equal("Bitte warten...", Global.GarvaVio.My.MyProject.Forms.frmProgress.Label1.Text)
            Assert.False(gelaufen)
        Finally
            FensterSchliessen()
        End Try
    End Sub

End Class
