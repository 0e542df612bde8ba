Partial Public Class frmAufgabenplanung
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Settings are re-read on every tick so changes written by the Start/Stop items or other
        ' code take effect without restarting the timer.
        AppSetRead()
        PlanerSetRead()

        If line_40 = "True" AndAlso line_2_planer <> "" Then

            Dim tag As String
            Dim uhr As String

            ' "dddd" gives the weekday name in the current culture, which is why each check below
            ' accepts both the German and the English name.
            tag = DateTime.Now.ToString("dddd")
            uhr = DateTime.Now.ToString("HH:mm")

            Dim jetzt As String
            ' Converting the short date string back to a Date drops the time of day, so the start
            ' and end comparisons work on whole days.
            jetzt = DateTime.Now.ToShortDateString
            Dim datum_jetzt As Date
            datum_jetzt = Convert.ToDateTime(jetzt)

            Dim datum_start As Date
            datum_start = Convert.ToDateTime(line_2_planer)
            Dim datum_end As Date
            ' With no end date set, line_3_planer gets a far-future value so the end check below
            ' always passes.
            If LabelEndDatum.Text = "Ohne End-Datum" Or LabelEndDatum.Text = "" Then

                line_3_planer = "01.01.2110"

            Else

                datum_end = Convert.ToDateTime(line_3_planer)

            End If

            ' Start is inclusive and end is exclusive: if the start is today the schedule runs,
            ' but on the end day itself no weekday fires.
            If line_2_planer <= datum_jetzt Then

                If line_3_planer > datum_jetzt Then

                    ' Each weekday uses a pair of planner lines, an enabled flag and an HH:mm
                    ' time. The time must equal the current minute exactly, for example "07:30"
                    ' fires only while the clock reads 07:30.
                    If line_4_planer = "True" AndAlso (tag = "Montag" Or tag = "Monday") AndAlso line_5_planer = uhr Then

                        SyncGoPlaner()

                        LabelLastSyncMo.Text = DateTime.Now.ToShortDateString

                        ChangeLine(Application.StartupPath & "\set_planer.set", 18, DateTime.Now.ToShortDateString)

                    End If

                    If line_6_planer = "True" AndAlso (tag = "Dienstag" Or tag = "Tuesday") AndAlso line_7_planer = uhr Then

                        SyncGoPlaner()

                        LabelLastSyncDi.Text = DateTime.Now.ToShortDateString

                        ChangeLine(Application.StartupPath & "\set_planer.set", 19, DateTime.Now.ToShortDateString)

                    End If

                    If line_8_planer = "True" AndAlso (tag = "Mittwoch" Or tag = "Wednesday") AndAlso line_9_planer = uhr Then

                        SyncGoPlaner()

                        LabelLastSyncMi.Text = DateTime.Now.ToShortDateString

                        ChangeLine(Application.StartupPath & "\set_planer.set", 20, DateTime.Now.ToShortDateString)

                    End If

                    If line_10_planer = "True" AndAlso (tag = "Donnerstag" Or tag = "Thursday") AndAlso line_11_planer = uhr Then

                        SyncGoPlaner()

                        LabelLastSyncDo.Text = DateTime.Now.ToShortDateString

                        ChangeLine(Application.StartupPath & "\set_planer.set", 21, DateTime.Now.ToShortDateString)

                    End If

                    If line_12_planer = "True" AndAlso (tag = "Freitag" Or tag = "Friday") AndAlso line_13_planer = uhr Then

                        SyncGoPlaner()

                        LabelLastSyncFr.Text = DateTime.Now.ToShortDateString

                        ChangeLine(Application.StartupPath & "\set_planer.set", 22, DateTime.Now.ToShortDateString)

                    End If

                    If line_14_planer = "True" AndAlso (tag = "Samstag" Or tag = "Saturday") AndAlso line_15_planer = uhr Then

                        SyncGoPlaner()

                        LabelLastSyncSa.Text = DateTime.Now.ToShortDateString

                        ChangeLine(Application.StartupPath & "\set_planer.set", 23, DateTime.Now.ToShortDateString)

                    End If

                    If line_16_planer = "True" AndAlso (tag = "Sonntag" Or tag = "Sunday") AndAlso line_17_planer = uhr Then

                        SyncGoPlaner()

                        LabelLastSyncSo.Text = DateTime.Now.ToShortDateString

                        ChangeLine(Application.StartupPath & "\set_planer.set", 24, DateTime.Now.ToShortDateString)

                    End If

                End If
            End If
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' Shows the tray icon before hiding the form, so the application stays reachable through
        ' the icon and its context menu.
        NotifyIcon1.Visible = True
        NotifyIcon1.BalloonTipTitle = "Synchronisationsplanung"
        NotifyIcon1.BalloonTipText = "Synchronisationsplanung wird ausgeführt..."

        Me.Visible = False

        ' Icon 0 marks scheduling as active, icon 1 as inactive, following the state of CheckBox1.
        If CheckBox1.Checked = True Then

            SetzeTrayIcon(0)
            NotifyIcon1.Text = "Synchronisationsplanung wird ausgeführt..."

        Else

            SetzeTrayIcon(1)
            NotifyIcon1.Text = "Synchronisationsplanung wird nicht ausgeführt..."

        End If

        NotifyIcon1.ContextMenuStrip = ContextMenuStripNotify

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

        ' Reverses Button10: removes the tray icon and brings the form back.
        NotifyIcon1.Visible = False
        Me.Visible = True

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        zähler_time2 += 1

        ' After 60 ticks Timer2 hands over to Timer1 and disables itself, resetting the counter so
        ' a later restart of Timer2 counts from zero again.
        If zähler_time2 >= 60 Then

            Timer1.Enabled = True
            Timer2.Enabled = False
            zähler_time2 = 0

        End If

    End Sub

    Private Sub ContextMenuStripNotify_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripNotify.Opening

        ' Only the action that changes the current state is enabled, so Start cannot be chosen
        ' while scheduling is already on.
        If CheckBox1.Checked = True Then

            AufgabenplanungStartToolStripMenuItem.Enabled = False
            AufgabenplanungStopToolStripMenuItem.Enabled = True

        Else

            AufgabenplanungStartToolStripMenuItem.Enabled = True
            AufgabenplanungStopToolStripMenuItem.Enabled = False

        End If

    End Sub

    Private Sub AufgabenplanungStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenplanungStartToolStripMenuItem.Click

        AppSetRead()
        PlanerSetRead()

        ChangeLine(Application.StartupPath & "\set_app.set", 40, True)

        Timer1.Enabled = True

        CheckBox1.Checked = True

        SetzeTrayIcon(0)
        NotifyIcon1.Text = "Synchronisationsplanung wird ausgeführt..."

    End Sub

    Private Sub AufgabenplanungStopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenplanungStopToolStripMenuItem.Click

        AppSetRead()
        PlanerSetRead()

        ChangeLine(Application.StartupPath & "\set_app.set", 40, False)

        Timer1.Enabled = False

        CheckBox1.Checked = False

        SetzeTrayIcon(1)
        NotifyIcon1.Text = "Synchronisationsplanung wird nicht ausgeführt..."

    End Sub

    ''' <summary>
    ''' Two slots, one per tray icon number used in this form (0 active, 1 inactive).
    ''' </summary>
    Private erzeugteIcons(1) As System.Drawing.Icon

    ''' <summary>
    ''' Each picture of ImageList1 gets its native icon handle once; later calls reuse it.
    ''' </summary>
    Private Sub SetzeTrayIcon(ByVal Nummer As Integer)
        ' Nummer must be 0 or 1; any other value is outside both the cache array and the images
        ' used here.
        If erzeugteIcons(Nummer) Is Nothing Then erzeugteIcons(Nummer) = System.Drawing.Icon.FromHandle(CType(ImageList1.Images(Nummer), System.Drawing.Bitmap).GetHicon())
        NotifyIcon1.Icon = erzeugteIcons(Nummer)
    End Sub

    Private Sub AufgabenplanungAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenplanungAnzeigenToolStripMenuItem.Click

        ' Same effect as double-clicking the tray icon.
        NotifyIcon1.Visible = False
        Me.Visible = True

    End Sub

End Class
