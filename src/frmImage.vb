Public Class frmImage

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        'Mit Klick auf "Zurück" soll Bild geschlossen werden, bzw. ein übergeordnetes Fenster wieder angezeigt werden
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any caption other than the three matched ones, including the designer default "Text", brings
    ''' back frmMyVersion, so callers must set Label1 exactly.
    ''' </summary>
    Private Sub frmImage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Bild sollte nur durch die übergeordneten Fenster geöffnet werden können
        If Label1.Text = "Synchronisationsauftrag" Then
            frmFilter.Visible = True
        ElseIf Label1.Text = "Synchronisationsaufträge" Then
            frmExtendedSetting.Visible = True
        ElseIf Label1.Text = "Emailempfänger" Then
            frmEinstellung.Visible = True
        Else
            frmMyVersion.Visible = True
        End If

    End Sub

End Class
