Imports System.IO

Public Class PlanerTests

    ' "Synchronisationsplaner aktivieren" ohne Start-Datum (neue set_planer.set): Timer1 tickt nach 5 s und plant nichts,
    ' statt das Programm mit FormatException zu beenden.
    <Fact>
    Public Sub AktivierenOhneStartDatumLaesstProgrammLaufen()
        Loeschen("set_app.set", "set_planer.set")
        Try
            Dim planer As frmAufgabenplanung = Global.GarvaVio.My.MyProject.Forms.frmAufgabenplanung
            planer.Show()
            Application.DoEvents()
            Ausloesen(planer.CheckBox1, "OnClick")
            Dim ende As Date = Date.Now.AddSeconds(6)
            While Date.Now < ende
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.True(planer.Timer1.Enabled)
        Finally
            FensterSchliessen()
            Loeschen("set_app.set", "set_planer.set")
        End Try
    End Sub

End Class
