' Hilfen für die Tests: Ordner des Programms, Aufräumen, Meldungsfenster schließen.
Imports System.IO
Imports System.Collections.Generic

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestHilfe

    ' Der Programmordner (Application.StartupPath): der Runner liegt neben der Test-DLL.
    Public ReadOnly Property Ordner() As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ' Löscht die Dateien im Programmordner, die zum Muster passen.
    Public Sub Loeschen(ByVal ParamArray muster() As String)
        For Each m As String In muster
            For Each datei As String In Directory.GetFiles(Ordner, m)
                File.Delete(datei)
            Next
        Next
    End Sub

    ' Schließt alle offenen Fenster des Programms, damit der nächste Test mit neuen Standardinstanzen beginnt.
    Public Sub FensterSchliessen()
        Dim offen As New List(Of Form)
        For Each f As Form In Application.OpenForms
            offen.Add(f)
        Next
        For Each f As Form In offen
            f.Dispose()
        Next
        Application.DoEvents()
    End Sub

    ' Öffnet das Set im Startfenster, wie "Backupset starten...".
    Public Function SetOeffnen(ByVal setname As String) As frmBackup
        Dim start As frmStartmenu = Global.GarvaVio.My.MyProject.Forms.frmStartmenu
        start.Show()
        Application.DoEvents()
        start.FileListBox1.SelectedItem = setname
        start.Button2.PerformClick()
        Application.DoEvents()
        Return Global.GarvaVio.My.MyProject.Forms.frmBackup
    End Function

    ' Ein Ereignis, das der Test sonst nicht auslösen kann: "OnClick" (Mausklick auf eine PictureBox oder CheckBox),
    ' "OnActivated" (das Fenster bekommt den Fokus; ohne Fenstermanager kommt keins).
    Public Sub Ausloesen(ByVal c As Control, ByVal methode As String)
        c.GetType().GetMethod(methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

End Module

' Schließt jedes Meldungsfenster (MsgBox), das während eines Tests aufgeht, mit seiner ersten Taste
' und merkt sich dessen Text; sonst hält ein modales Fenster den Lauf an. Eine InputBox (unter Mono
' ein schlichtes Form mit Textfeld) bekommt Eingabe und wird mit OK geschlossen.
Public Class MeldungsFaenger
    Implements IDisposable

    Public ReadOnly Texte As New List(Of String)
    Public Eingabe As String = ""
    Private WithEvents Uhr As New Timer With {.Interval = 200}

    Public Sub New()
        Uhr.Start()
    End Sub

    Private Sub Uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Uhr.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text As Object = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                Texte.Add(CStr(text))
                f.DialogResult = DialogResult.OK
                f.Close()
                Exit For
            ElseIf f.GetType() Is GetType(Form) AndAlso f.Modal Then
                f.Controls.OfType(Of TextBox)().First().Text = Eingabe
                f.DialogResult = DialogResult.OK
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Stop()
        Uhr.Dispose()
    End Sub

End Class
