Public Class frmProgress

    Private Sub Label1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        'Die Aufrufer packen und entpacken im selben Thread weiter: der neue Text wird sofort gezeichnet
        '(erst wenn das Fenster offen ist; während InitializeComponent liefe sonst schon die Nachrichtenschleife)
        If Not Visible Then Exit Sub
        Me.Refresh()
        Application.DoEvents()
    End Sub

    'Der ZIP-Streifen bekommt Grösse und Lage nach dem Text, dann wird sofort gepackt: Mono übernimmt sie erst, wenn Nachrichten laufen.
    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
        MyBase.SetBoundsCore(x, y, width, height, specified)
        If Visible AndAlso (specified And BoundsSpecified.Location) <> 0 Then Application.DoEvents()
    End Sub

    'Panel2 wird als Letztes des Ladebildschirms sichtbar: er wird gezeichnet, bevor das nächste Fenster lädt.
    'Schliessen tut ihn das geöffnete Fenster in seinem Activated. Unter Mono ohne Fenstermanager kommt kein
    'Activated: dann schliesst er sich, sobald das Programm wieder auf Eingaben wartet.
    Private Sub Panel2_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.VisibleChanged
        If Panel2.Visible Then
            Me.Refresh()
            Application.DoEvents()
            RemoveHandler Application.Idle, AddressOf Leerlauf
            AddHandler Application.Idle, AddressOf Leerlauf
        End If
    End Sub

    Private Sub Leerlauf(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveHandler Application.Idle, AddressOf Leerlauf
        FormBorderStyle = FormBorderStyle.FixedSingle
        PictureBox1.Visible = False
        Panel2.Visible = False
        Height = 165
        Close()
    End Sub

    Private Sub frmProgress_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler Application.Idle, AddressOf Leerlauf
    End Sub

End Class
