Partial Public Class frmAufgabenplanung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' frmKalenderZiel is closed before frmKalender is shown, so only one of the two calendar forms
    ''' is open at a time; PictureBox2 below does the reverse.
    ''' </summary>
    Private Sub PictureBox1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        frmKalenderZiel.Close()
        frmKalender.Show()
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        frmKalender.Close()
        frmKalenderZiel.Show()
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when Checked is set in code, as Load and OKButton do, so GroupBox1
    ''' follows the loaded or reset state without a click.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False
        End If
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        MsgBox("Sie haben die Möglichkeit ein Backupset terminiert zu starten, das heisst an einem bestimmten Wochentag und Uhrzeit werden alle Synchronisationsaufträge im Backupset die aktiviert sind an dem definierten Zeitpunkt gestartet. Wählen Sie zuerst ein Backupset aus und geben Sie ein start Datum an. Ziel Datum muss nicht angegeben werden. Wenn Sie wollen dass der Synchronisationsauftrag an einem bestimmten Datum nicht mehr ausgeführt werden soll müssen sie ein Zielsatum angeben. Jetzt wählen Sie ein oder mehrere Wochentage aus mit Zeitangabe wann die Synchronisation ausgeführt werden soll. Damit die Synchronisation am angegeben Zeitpunkt gestartet wird muss Aufgabenplanung aktiviert sein und der Dialog-Aufgabenplanung gestartet oder im Infobereich der Startliste minimiert sein.", , "Aufgabenplanung")

    End Sub
    Private Sub ZurückButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each day's time combo is editable only while its day box is checked; the same pattern
    ''' repeats for Di through So below.
    ''' </summary>
    Private Sub CheckBoxMo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMo.CheckedChanged
        If CheckBoxMo.Checked = True Then
            ComboBoxMo.Enabled = True
        Else
            ComboBoxMo.Enabled = False
        End If
    End Sub
    Private Sub CheckBoxDi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDi.CheckedChanged
        If CheckBoxDi.Checked = True Then
            ComboBoxDi.Enabled = True
        Else
            ComboBoxDi.Enabled = False
        End If
    End Sub
    Private Sub CheckBoxMi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMi.CheckedChanged
        If CheckBoxMi.Checked = True Then
            ComboBoxMi.Enabled = True
        Else
            ComboBoxMi.Enabled = False
        End If
    End Sub
    Private Sub CheckBoxDo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDo.CheckedChanged
        If CheckBoxDo.Checked = True Then
            ComboBoxDo.Enabled = True
        Else
            ComboBoxDo.Enabled = False
        End If
    End Sub
    Private Sub CheckBoxFr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFr.CheckedChanged
        If CheckBoxFr.Checked = True Then
            ComboBoxFr.Enabled = True
        Else
            ComboBoxFr.Enabled = False
        End If
    End Sub
    Private Sub CheckBoxSa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSa.CheckedChanged
        If CheckBoxSa.Checked = True Then
            ComboBoxSa.Enabled = True
        Else
            ComboBoxSa.Enabled = False
        End If
    End Sub
    Private Sub CheckBoxSo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSo.CheckedChanged
        If CheckBoxSo.Checked = True Then
            ComboBoxSo.Enabled = True
        Else
            ComboBoxSo.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' End stops the process at once and runs no further Visual Basic code, so the FormClosed
    ''' handler below does not run on this path.
    ''' </summary>
    Private Sub EndButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndButton.Click
        End
    End Sub
    ''' <summary>
    ''' Label3 carries the name of the form that opened this one; only "frmStartmenu" and
    ''' "frmBackup" are recognised, and any other text reopens nothing. frmStatus is closed in every
    ''' case.
    ''' </summary>
    Private Sub frmAufgabenplanung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Label3.Text = "frmStartmenu" Then
            frmStartmenu.Show()
        End If
        If Label3.Text = "frmBackup" Then
            frmBackup.Show()
        End If
        frmStatus.Close()
    End Sub

    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        Call AppSetRead()
        Call PlanerSetRead()
        'set aufgabenplanung aktiv

        Call ChangeLine(Application.StartupPath & "\set_app.set", 40, CheckBox1.Checked)

        'timer starten 
        If CheckBox1.Checked = True Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' The settings are read first because every assignment below takes its value from the line_
    ''' values they fill.
    ''' </summary>
    Private Sub frmAufgabenplanung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set daten lesen 
        Call AppSetRead()
        Call PlanerSetRead()
        CheckBox1.Checked = line_40
        LabelStartDatum.Text = line_2_planer


        LabelEndDatum.Text = line_3_planer
        CheckBoxMo.Checked = line_4_planer
        ComboBoxMo.Text = line_5_planer
        CheckBoxDi.Checked = line_6_planer
        ComboBoxDi.Text = line_7_planer
        CheckBoxMi.Checked = line_8_planer
        ComboBoxMi.Text = line_9_planer
        CheckBoxDo.Checked = line_10_planer
        ComboBoxDo.Text = line_11_planer
        CheckBoxFr.Checked = line_12_planer
        ComboBoxFr.Text = line_13_planer
        CheckBoxSa.Checked = line_14_planer
        ComboBoxSa.Text = line_15_planer
        CheckBoxSo.Checked = line_16_planer
        ComboBoxSo.Text = line_17_planer
        LabelLastSyncMo.Text = line_18_planer
        LabelLastSyncDi.Text = line_19_planer
        LabelLastSyncMi.Text = line_20_planer
        LabelLastSyncDo.Text = line_21_planer
        LabelLastSyncFr.Text = line_22_planer
        LabelLastSyncSa.Text = line_23_planer
        LabelLastSyncSo.Text = line_24_planer
        'set aufgabenplanung aktiv True or False
        If line_40 = "True" Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False


        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "" Or ComboBox1.Text = "Backupset auswählen..." Then
        Else
            'set planer backupset name setzen
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 1, ComboBox1.Text)
        End If
    End Sub

    Private Sub CheckBoxMo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMo.Click
        'set planer mo setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 4, CheckBoxMo.Checked)
        ' Checking a day leaves its stored time as it is. Unchecking blanks the time line, so a
        ' later reload shows the day with no time.
        If CheckBoxMo.Checked = True Then
        Else
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 5, "")
        End If
    End Sub

    Private Sub CheckBoxDi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDi.Click
        'set planer di setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 6, CheckBoxDi.Checked)
        If CheckBoxDi.Checked = True Then
        Else
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 7, "")
        End If
    End Sub

    Private Sub CheckBoxMi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMi.Click
        'set planer mi setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 8, CheckBoxMi.Checked)
        If CheckBoxMi.Checked = True Then
        Else
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 9, "")
        End If
    End Sub

    Private Sub CheckBoxDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDo.Click
        'set planer do setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 10, CheckBoxDo.Checked)
        If CheckBoxDo.Checked = True Then
        Else
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 11, "")
        End If
    End Sub

    Private Sub CheckBoxFr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFr.Click
        'set planer fr setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 12, CheckBoxFr.Checked)
        If CheckBoxFr.Checked = True Then
        Else
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 13, "")
        End If
    End Sub

    Private Sub CheckBoxSa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSa.Click
        'set planer sa setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 14, CheckBoxSa.Checked)
        If CheckBoxSa.Checked = True Then
        Else
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 15, "")
        End If
    End Sub

    Private Sub CheckBoxSo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSo.Click
        'set planer so setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 16, CheckBoxSo.Checked)
        If CheckBoxSo.Checked = True Then
        Else
            Call ChangeLine(Application.StartupPath & "\set_planer.set", 17, "")
        End If
    End Sub

    ''' <summary>
    ''' The combo text is stored as is, and Button1 compares it literally with the clock formatted
    ''' as "HH:mm". An entry therefore matches only in that form, for example "07:30" and not
    ''' "7:30".
    ''' </summary>
    Private Sub ComboBoxMo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMo.SelectedIndexChanged
        'set planer mo text setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 5, ComboBoxMo.Text)
    End Sub

    Private Sub ComboBoxDi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDi.SelectedIndexChanged
        'set planer di text setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 7, ComboBoxDi.Text)
    End Sub

    Private Sub ComboBoxMi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMi.SelectedIndexChanged
        'set planer mi text setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 9, ComboBoxMi.Text)
    End Sub

    Private Sub ComboBoxDo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDo.SelectedIndexChanged
        'set planer do text setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 11, ComboBoxDo.Text)
    End Sub

    Private Sub ComboBoxFr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFr.SelectedIndexChanged
        'set planer fr text setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 13, ComboBoxFr.Text)
    End Sub

    Private Sub ComboBoxSa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSa.SelectedIndexChanged
        'set planer sa text setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 15, ComboBoxSa.Text)
    End Sub

    Private Sub ComboBoxSo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSo.SelectedIndexChanged
        'set planer so text setzen 
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 17, ComboBoxSo.Text)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        LabelEndDatum.Text = "Ohne End-Datum"
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 3, LabelEndDatum.Text)
    End Sub

    Private Sub LabelStartDatum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStartDatum.Click

    End Sub

    Private Sub LabelStartDatum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStartDatum.TextChanged

    End Sub

    ''' <summary>
    ''' The controls are reset first and the files afterwards. Setting Checked in code raises
    ''' CheckedChanged but not Click, so none of the Click handlers write here; every value is
    ''' written explicitly below.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        'aufgabenplanung reset
        CheckBox1.Checked = False
        ComboBox1.Text = "Backupset auswählen..."
        LabelStartDatum.Text = ""
        LabelEndDatum.Text = "Ohne End-Datum"
        CheckBoxMo.Checked = False
        ComboBoxMo.Text = ""
        CheckBoxDi.Checked = False
        ComboBoxDi.Text = ""
        CheckBoxMi.Checked = False
        ComboBoxMi.Text = ""
        CheckBoxDo.Checked = False
        ComboBoxDo.Text = ""
        CheckBoxFr.Checked = False
        ComboBoxFr.Text = ""
        CheckBoxSa.Checked = False
        ComboBoxSa.Text = ""
        CheckBoxSo.Checked = False
        ComboBoxSo.Text = ""

        Call AppSetRead()
        Call PlanerSetRead()

        'set aufgabenplanung aktiv
        Call ChangeLine(Application.StartupPath & "\set_app.set", 40, "False")

        Call ChangeLine(Application.StartupPath & "\set_planer.set", 2, "")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 3, "Ohne End-Datum")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 4, "False")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 5, "")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 6, "False")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 7, "")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 8, "False")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 9, "")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 10, "False")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 11, "")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 12, "False")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 13, "")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 14, "False")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 15, "")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 16, "False")
        Call ChangeLine(Application.StartupPath & "\set_planer.set", 17, "")

    End Sub

    ''' <summary>
    ''' The settings are reread on every call, so changes written through ChangeLine since Load are
    ''' seen here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Call AppSetRead()
        Call PlanerSetRead()
        Dim str_weekday As String
        Dim str_planzeit As String
        Dim str_systemdate As String
        ' "dddd" gives the weekday name in the current culture, which is why each check below
        ' accepts both the German and the English name.
        str_weekday = Date.Now.ToString("dddd")

        ' The time has 24-hour, minute precision, and the comparisons below are exact string
        ' matches, so a stored time matches only during that one minute.
        str_planzeit = Date.Now.ToString("HH:mm")
        str_systemdate = Date.Now.ToString("dd.mm.yyyy")
        If line_40 = "True" Then
            If line_4_planer = "True" AndAlso (str_weekday = "Montag" Or str_weekday = "Monday") AndAlso line_5_planer = str_planzeit Then
                Call MsgBox("mo")
            End If
            ' For example, on Tuesday at 18:00 with line_6_planer "True" and line_7_planer
            ' "18:00", this branch shows "di". The Monday branch above fails on the weekday even
            ' if its time is also "18:00".
            If line_6_planer = "True" AndAlso (str_weekday = "Dienstag" Or str_weekday = "Tuesday") AndAlso line_7_planer = str_planzeit Then
                Call MsgBox("di")
            End If
            If line_8_planer = "True" AndAlso (str_weekday = "Mittwoch" Or str_weekday = "Wednesday") AndAlso line_9_planer = str_planzeit Then
                Call MsgBox("mi")
            End If
            If line_10_planer = "True" AndAlso (str_weekday = "Donnerstag" Or str_weekday = "Thursday") AndAlso line_11_planer = str_planzeit Then
                Call MsgBox("do")
            End If
            If line_12_planer = "True" AndAlso (str_weekday = "Freitag" Or str_weekday = "Friday") AndAlso line_13_planer = str_planzeit Then
                Call MsgBox("fr")
            End If
            If line_14_planer = "True" AndAlso (str_weekday = "Samstag" Or str_weekday = "Saturday") AndAlso line_15_planer = str_planzeit Then
                Call MsgBox("sa")
            End If
            If line_16_planer = "True" AndAlso (str_weekday = "Sonntag" Or str_weekday = "Sunday") AndAlso line_17_planer = str_planzeit Then
                Call MsgBox("so")
            End If
        End If
    End Sub
End Class
