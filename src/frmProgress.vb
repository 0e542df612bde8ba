Public Class frmProgress

    Private Sub Label1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        'Die Aufrufer packen und entpacken im selben Thread weiter: der neue Text wird sofort gezeichnet
        Me.Refresh()
        Application.DoEvents()
    End Sub

End Class
