Public Class frmKalenderZiel

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        'Unter changed kann direkt am Kalender das Datum ausgewählt werden - alternativ
        'kann durch Klick das Datum mit  datesselected ausgesucht werden.
        'Das gewählte Datum zeigt sich im Kalender-Textfeld(enddatum)
        frmAufgabenplanung.LabelEndDatum.Text = CStr(MonthCalendar1.SelectionStart.Date())
        'Die Zeile 3 wird gesetzt
        ChangeLine(Application.StartupPath + "\set_planer.set", 3, frmAufgabenplanung.LabelEndDatum.Text)
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        'Kalender nach Auswahl des Datums schließen
        Close()
    End Sub

End Class
