Imports System.IO

Partial Public Class frmFilter
    Inherits System.Windows.Forms.Form

    Sub FilterDateiRead()

        ' The file sits next to the executable and is named "Filter_" followed by the backup set
        ' name. Different sets therefore never share filter settings.
        If Not File.Exists(Application.StartupPath + "\Filter_" + LabelBackupsetname.Text) Then
            ' With no filter file, the set has no filter. Both options are unticked before the
            ' default file is written, so the screen matches the file.
            CheckBoxFilter.Checked = False
            ' The assignment above raises CheckBoxFilter_CheckedChanged when the box was ticked,
            ' which disables the four filter group boxes. Neither assignment raises the Click
            ' handler, because Click comes only from the user, so the cleanup box has to be
            ' unticked here explicitly.
            CheckBoxFilterBereinigung.Checked = False

            ' ChangeLine is given 29 and 33, the same Config_ positions that Load copies into
            ' CheckBoxFilter and CheckBoxFilterBereinigung through config_backupset29 and
            ' config_backupset33, each time with the False the two boxes just received. The
            ' Config_ path uses frmBackup.Label6.Text, which Load also copied into
            ' LabelBackupsetname, so the config file and the filter file name the same set.
            Call ChangeLine(Application.StartupPath + "\Config_" + frmBackup.Label6.Text, 29, "False")
            Call ChangeLine(Application.StartupPath + "\Config_" + frmBackup.Label6.Text, 33, "False")

            ' This branch runs only when the file does not exist, so CreateText never overwrites
            ' an existing set's filters.
            Dim objWriter As StreamWriter = System.IO.File.CreateText(Application.StartupPath + "\Filter_" + LabelBackupsetname.Text)
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("False")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            ' Closing flushes the buffered lines and releases the write handle. Without it, the
            ' reader below would fail to open the file or would see it empty.
            objWriter.Close()

            ' The file just written is read back instead of assigning defaults directly. That way
            ' this branch and the Else branch fill the fields from the same format in the same
            ' order.
            Dim objReader1 As New StreamReader(Application.StartupPath + "\Filter_" + LabelBackupsetname.Text)
            filter_backupset1 = objReader1.ReadLine
            filter_backupset2 = objReader1.ReadLine
            filter_backupset3 = objReader1.ReadLine
            filter_backupset4 = objReader1.ReadLine
            filter_backupset5 = objReader1.ReadLine
            filter_backupset6 = objReader1.ReadLine
            filter_backupset7 = objReader1.ReadLine
            filter_backupset8 = objReader1.ReadLine
            filter_backupset9 = objReader1.ReadLine
            filter_backupset10 = objReader1.ReadLine
            filter_backupset11 = objReader1.ReadLine
            filter_backupset12 = objReader1.ReadLine
            filter_backupset13 = objReader1.ReadLine
            filter_backupset14 = objReader1.ReadLine
            filter_backupset15 = objReader1.ReadLine
            filter_backupset16 = objReader1.ReadLine
            filter_backupset17 = objReader1.ReadLine
            filter_backupset18 = objReader1.ReadLine
            filter_backupset19 = objReader1.ReadLine
            filter_backupset20 = objReader1.ReadLine
            filter_backupset21 = objReader1.ReadLine
            filter_backupset22 = objReader1.ReadLine
            filter_backupset23 = objReader1.ReadLine
            filter_backupset24 = objReader1.ReadLine
            filter_backupset25 = objReader1.ReadLine
            filter_backupset26 = objReader1.ReadLine
            filter_backupset27 = objReader1.ReadLine
            filter_backupset28 = objReader1.ReadLine
            filter_backupset29 = objReader1.ReadLine
            filter_backupset30 = objReader1.ReadLine
            filter_backupset31 = objReader1.ReadLine
            filter_backupset32 = objReader1.ReadLine
            filter_backupset33 = objReader1.ReadLine
            filter_backupset34 = objReader1.ReadLine
            filter_backupset35 = objReader1.ReadLine
            filter_backupset36 = objReader1.ReadLine
            filter_backupset37 = objReader1.ReadLine
            filter_backupset38 = objReader1.ReadLine
            filter_backupset39 = objReader1.ReadLine
            filter_backupset40 = objReader1.ReadLine
            filter_backupset41 = objReader1.ReadLine
            filter_backupset42 = objReader1.ReadLine
            filter_backupset43 = objReader1.ReadLine
            filter_backupset44 = objReader1.ReadLine
            filter_backupset45 = objReader1.ReadLine
            filter_backupset46 = objReader1.ReadLine
            filter_backupset47 = objReader1.ReadLine
            filter_backupset48 = objReader1.ReadLine
            filter_backupset49 = objReader1.ReadLine
            filter_backupset50 = objReader1.ReadLine
            filter_backupset51 = objReader1.ReadLine
            filter_backupset52 = objReader1.ReadLine
            filter_backupset53 = objReader1.ReadLine
            filter_backupset54 = objReader1.ReadLine
            filter_backupset55 = objReader1.ReadLine
            filter_backupset56 = objReader1.ReadLine
            filter_backupset57 = objReader1.ReadLine
            filter_backupset58 = objReader1.ReadLine
            filter_backupset59 = objReader1.ReadLine
            filter_backupset60 = objReader1.ReadLine
            filter_backupset61 = objReader1.ReadLine
            filter_backupset62 = objReader1.ReadLine
            filter_backupset63 = objReader1.ReadLine
            filter_backupset64 = objReader1.ReadLine
            filter_backupset65 = objReader1.ReadLine
            filter_backupset66 = objReader1.ReadLine
            filter_backupset67 = objReader1.ReadLine
            filter_backupset68 = objReader1.ReadLine
            filter_backupset69 = objReader1.ReadLine
            filter_backupset70 = objReader1.ReadLine
            filter_backupset71 = objReader1.ReadLine
            filter_backupset72 = objReader1.ReadLine
            filter_backupset73 = objReader1.ReadLine
            filter_backupset74 = objReader1.ReadLine
            filter_backupset75 = objReader1.ReadLine
            filter_backupset76 = objReader1.ReadLine
            filter_backupset77 = objReader1.ReadLine
            filter_backupset78 = objReader1.ReadLine
            filter_backupset79 = objReader1.ReadLine
            filter_backupset80 = objReader1.ReadLine
            filter_backupset81 = objReader1.ReadLine
            filter_backupset82 = objReader1.ReadLine
            filter_backupset83 = objReader1.ReadLine
            filter_backupset84 = objReader1.ReadLine
            filter_backupset85 = objReader1.ReadLine
            filter_backupset86 = objReader1.ReadLine
            filter_backupset87 = objReader1.ReadLine
            filter_backupset88 = objReader1.ReadLine
            filter_backupset89 = objReader1.ReadLine
            filter_backupset90 = objReader1.ReadLine
            filter_backupset91 = objReader1.ReadLine
            filter_backupset92 = objReader1.ReadLine
            filter_backupset93 = objReader1.ReadLine
            filter_backupset94 = objReader1.ReadLine
            filter_backupset95 = objReader1.ReadLine
            filter_backupset96 = objReader1.ReadLine
            filter_backupset97 = objReader1.ReadLine
            filter_backupset98 = objReader1.ReadLine
            filter_backupset99 = objReader1.ReadLine
            filter_backupset100 = objReader1.ReadLine
            filter_backupset101 = objReader1.ReadLine
            filter_backupset102 = objReader1.ReadLine
            filter_backupset103 = objReader1.ReadLine
            filter_backupset104 = objReader1.ReadLine
            filter_backupset105 = objReader1.ReadLine
            filter_backupset106 = objReader1.ReadLine
            filter_backupset107 = objReader1.ReadLine
            filter_backupset108 = objReader1.ReadLine
            filter_backupset109 = objReader1.ReadLine
            filter_backupset110 = objReader1.ReadLine
            filter_backupset111 = objReader1.ReadLine
            filter_backupset112 = objReader1.ReadLine
            filter_backupset113 = objReader1.ReadLine
            ' Closing releases the read handle, so the filter file can be opened again while this
            ' form stays open.
            objReader1.Close()
        Else

            ' An existing file must have at least 113 lines. A missing line leaves its field
            ' Nothing, which later fails either in CBool or in ListBox.Items.Add.
            Dim objReader1 As New StreamReader(Application.StartupPath + "\Filter_" + LabelBackupsetname.Text)
            filter_backupset1 = objReader1.ReadLine
            filter_backupset2 = objReader1.ReadLine
            filter_backupset3 = objReader1.ReadLine
            filter_backupset4 = objReader1.ReadLine
            filter_backupset5 = objReader1.ReadLine
            filter_backupset6 = objReader1.ReadLine
            filter_backupset7 = objReader1.ReadLine
            filter_backupset8 = objReader1.ReadLine
            filter_backupset9 = objReader1.ReadLine
            filter_backupset10 = objReader1.ReadLine
            filter_backupset11 = objReader1.ReadLine
            filter_backupset12 = objReader1.ReadLine
            filter_backupset13 = objReader1.ReadLine
            filter_backupset14 = objReader1.ReadLine
            filter_backupset15 = objReader1.ReadLine
            filter_backupset16 = objReader1.ReadLine
            filter_backupset17 = objReader1.ReadLine
            filter_backupset18 = objReader1.ReadLine
            filter_backupset19 = objReader1.ReadLine
            filter_backupset20 = objReader1.ReadLine
            filter_backupset21 = objReader1.ReadLine
            filter_backupset22 = objReader1.ReadLine
            filter_backupset23 = objReader1.ReadLine
            filter_backupset24 = objReader1.ReadLine
            filter_backupset25 = objReader1.ReadLine
            filter_backupset26 = objReader1.ReadLine
            filter_backupset27 = objReader1.ReadLine
            filter_backupset28 = objReader1.ReadLine
            filter_backupset29 = objReader1.ReadLine
            filter_backupset30 = objReader1.ReadLine
            filter_backupset31 = objReader1.ReadLine
            filter_backupset32 = objReader1.ReadLine
            filter_backupset33 = objReader1.ReadLine
            filter_backupset34 = objReader1.ReadLine
            filter_backupset35 = objReader1.ReadLine
            filter_backupset36 = objReader1.ReadLine
            filter_backupset37 = objReader1.ReadLine
            filter_backupset38 = objReader1.ReadLine
            filter_backupset39 = objReader1.ReadLine
            filter_backupset40 = objReader1.ReadLine
            filter_backupset41 = objReader1.ReadLine
            filter_backupset42 = objReader1.ReadLine
            filter_backupset43 = objReader1.ReadLine
            filter_backupset44 = objReader1.ReadLine
            filter_backupset45 = objReader1.ReadLine
            filter_backupset46 = objReader1.ReadLine
            filter_backupset47 = objReader1.ReadLine
            filter_backupset48 = objReader1.ReadLine
            filter_backupset49 = objReader1.ReadLine
            filter_backupset50 = objReader1.ReadLine
            filter_backupset51 = objReader1.ReadLine
            filter_backupset52 = objReader1.ReadLine
            filter_backupset53 = objReader1.ReadLine
            filter_backupset54 = objReader1.ReadLine
            filter_backupset55 = objReader1.ReadLine
            filter_backupset56 = objReader1.ReadLine
            filter_backupset57 = objReader1.ReadLine
            filter_backupset58 = objReader1.ReadLine
            filter_backupset59 = objReader1.ReadLine
            filter_backupset60 = objReader1.ReadLine
            filter_backupset61 = objReader1.ReadLine
            filter_backupset62 = objReader1.ReadLine
            filter_backupset63 = objReader1.ReadLine
            filter_backupset64 = objReader1.ReadLine
            filter_backupset65 = objReader1.ReadLine
            filter_backupset66 = objReader1.ReadLine
            filter_backupset67 = objReader1.ReadLine
            filter_backupset68 = objReader1.ReadLine
            filter_backupset69 = objReader1.ReadLine
            filter_backupset70 = objReader1.ReadLine
            filter_backupset71 = objReader1.ReadLine
            filter_backupset72 = objReader1.ReadLine
            filter_backupset73 = objReader1.ReadLine
            filter_backupset74 = objReader1.ReadLine
            filter_backupset75 = objReader1.ReadLine
            filter_backupset76 = objReader1.ReadLine
            filter_backupset77 = objReader1.ReadLine
            filter_backupset78 = objReader1.ReadLine
            filter_backupset79 = objReader1.ReadLine
            filter_backupset80 = objReader1.ReadLine
            filter_backupset81 = objReader1.ReadLine
            filter_backupset82 = objReader1.ReadLine
            filter_backupset83 = objReader1.ReadLine
            filter_backupset84 = objReader1.ReadLine
            filter_backupset85 = objReader1.ReadLine
            filter_backupset86 = objReader1.ReadLine
            filter_backupset87 = objReader1.ReadLine
            filter_backupset88 = objReader1.ReadLine
            filter_backupset89 = objReader1.ReadLine
            filter_backupset90 = objReader1.ReadLine
            filter_backupset91 = objReader1.ReadLine
            filter_backupset92 = objReader1.ReadLine
            filter_backupset93 = objReader1.ReadLine
            filter_backupset94 = objReader1.ReadLine
            filter_backupset95 = objReader1.ReadLine
            filter_backupset96 = objReader1.ReadLine
            filter_backupset97 = objReader1.ReadLine
            filter_backupset98 = objReader1.ReadLine
            filter_backupset99 = objReader1.ReadLine
            filter_backupset100 = objReader1.ReadLine
            filter_backupset101 = objReader1.ReadLine
            filter_backupset102 = objReader1.ReadLine
            filter_backupset103 = objReader1.ReadLine
            filter_backupset104 = objReader1.ReadLine
            filter_backupset105 = objReader1.ReadLine
            filter_backupset106 = objReader1.ReadLine
            filter_backupset107 = objReader1.ReadLine
            filter_backupset108 = objReader1.ReadLine
            filter_backupset109 = objReader1.ReadLine
            filter_backupset110 = objReader1.ReadLine
            filter_backupset111 = objReader1.ReadLine
            filter_backupset112 = objReader1.ReadLine
            filter_backupset113 = objReader1.ReadLine
            objReader1.Close()
        End If

        ' CBool accepts True or False in any letter case and also numeric text, where 0 means
        ' False and any other number True. A blank odd line raises InvalidCastException, which
        ' Load does not catch.
        CheckBox_Thumbs_db.Checked = CBool(filter_backupset1)
        ' The checkboxes follow the odd fields in steps of two: the n-th box in this block reads
        ' field 2n minus 1. So the fifth box, CheckBoxoutlook_ost, reads field 9, and the
        ' twenty-sixth, CheckBoxTIF, reads field 51.
        CheckBox_maxdesk_ini.Checked = CBool(filter_backupset3)
        CheckBox_Desktop_ini.Checked = CBool(filter_backupset5)
        CheckBox_IconCache_db.Checked = CBool(filter_backupset7)
        CheckBoxoutlook_ost.Checked = CBool(filter_backupset9)
        CheckBoxChanger_cfg.Checked = CBool(filter_backupset11)
        CheckBoxFolder_cfg.Checked = CBool(filter_backupset13)
        CheckBoxpreferences_dat.Checked = CBool(filter_backupset15)
        CheckBoxTXT.Checked = CBool(filter_backupset17)
        CheckBoxTMP.Checked = CBool(filter_backupset19)
        CheckBoxLOG.Checked = CBool(filter_backupset21)
        CheckBoxJS.Checked = CBool(filter_backupset23)
        CheckBoxINI.Checked = CBool(filter_backupset25)
        CheckBoxGIF.Checked = CBool(filter_backupset27)
        CheckBoxIX.Checked = CBool(filter_backupset29)
        CheckBoxMIX.Checked = CBool(filter_backupset31)
        CheckBoxPTN.Checked = CBool(filter_backupset33)
        CheckBoxJPG.Checked = CBool(filter_backupset35)
        CheckBoxBMP.Checked = CBool(filter_backupset37)
        CheckBoxPNG.Checked = CBool(filter_backupset39)
        CheckBoxDOC.Checked = CBool(filter_backupset41)
        CheckBoxDOCX.Checked = CBool(filter_backupset43)
        CheckBoxXLS.Checked = CBool(filter_backupset45)
        CheckBoxXLSX.Checked = CBool(filter_backupset47)
        CheckBoxPPT.Checked = CBool(filter_backupset49)
        ' Field 52 and the even fields before it are read from the file, but none of them is
        ' applied to a control in this method.
        CheckBoxTIF.Checked = CBool(filter_backupset51)

        ' Each list gets exactly 20 items, one per file line, and blank lines become empty
        ' entries. Clearing first means calling this method again does not duplicate the entries.
        ListBox1.Items.Clear()
        ListBox1.Items.Add(filter_backupset53)
        ListBox1.Items.Add(filter_backupset54)
        ListBox1.Items.Add(filter_backupset55)
        ListBox1.Items.Add(filter_backupset56)
        ListBox1.Items.Add(filter_backupset57)
        ListBox1.Items.Add(filter_backupset58)
        ListBox1.Items.Add(filter_backupset59)
        ListBox1.Items.Add(filter_backupset60)
        ListBox1.Items.Add(filter_backupset61)
        ListBox1.Items.Add(filter_backupset62)
        ListBox1.Items.Add(filter_backupset63)
        ListBox1.Items.Add(filter_backupset64)
        ListBox1.Items.Add(filter_backupset65)
        ListBox1.Items.Add(filter_backupset66)
        ListBox1.Items.Add(filter_backupset67)
        ListBox1.Items.Add(filter_backupset68)
        ListBox1.Items.Add(filter_backupset69)
        ListBox1.Items.Add(filter_backupset70)
        ListBox1.Items.Add(filter_backupset71)
        ListBox1.Items.Add(filter_backupset72)

        ListBox2.Items.Clear()
        ListBox2.Items.Add(filter_backupset73)
        ListBox2.Items.Add(filter_backupset74)
        ListBox2.Items.Add(filter_backupset75)
        ListBox2.Items.Add(filter_backupset76)
        ListBox2.Items.Add(filter_backupset77)
        ListBox2.Items.Add(filter_backupset78)
        ListBox2.Items.Add(filter_backupset79)
        ListBox2.Items.Add(filter_backupset80)
        ListBox2.Items.Add(filter_backupset81)
        ListBox2.Items.Add(filter_backupset82)
        ListBox2.Items.Add(filter_backupset83)
        ListBox2.Items.Add(filter_backupset84)
        ListBox2.Items.Add(filter_backupset85)
        ListBox2.Items.Add(filter_backupset86)
        ListBox2.Items.Add(filter_backupset87)
        ListBox2.Items.Add(filter_backupset88)
        ListBox2.Items.Add(filter_backupset89)
        ListBox2.Items.Add(filter_backupset90)
        ListBox2.Items.Add(filter_backupset91)
        ListBox2.Items.Add(filter_backupset92)

        ListBox3.Items.Clear()
        ListBox3.Items.Add(filter_backupset94)
        ListBox3.Items.Add(filter_backupset95)
        ListBox3.Items.Add(filter_backupset96)
        ListBox3.Items.Add(filter_backupset97)
        ListBox3.Items.Add(filter_backupset98)
        ListBox3.Items.Add(filter_backupset99)
        ListBox3.Items.Add(filter_backupset100)
        ListBox3.Items.Add(filter_backupset101)
        ListBox3.Items.Add(filter_backupset102)
        ListBox3.Items.Add(filter_backupset103)
        ListBox3.Items.Add(filter_backupset104)
        ListBox3.Items.Add(filter_backupset105)
        ListBox3.Items.Add(filter_backupset106)
        ListBox3.Items.Add(filter_backupset107)
        ListBox3.Items.Add(filter_backupset108)
        ListBox3.Items.Add(filter_backupset109)
        ListBox3.Items.Add(filter_backupset110)
        ListBox3.Items.Add(filter_backupset111)
        ListBox3.Items.Add(filter_backupset112)
        ListBox3.Items.Add(filter_backupset113)

    End Sub

    ''' <summary>
    ''' The order of steps matters. The set name is copied first because FilterDateiRead builds its
    ''' path from it. The config values are applied next, so that FilterDateiRead can still override
    ''' the two filter boxes. The help icons are set last and do not depend on either step.
    ''' </summary>
    Private Sub frmFilter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This must run before FilterDateiRead, because a stale label would open or create the
        ' filter file of a different set.
        LabelBackupsetname.Text = frmBackup.Label6.Text

        'Backup-Optionen anzeigen (Config_ Zeilen 29-33, vom Menü mit ConfigBackupRead eingelesen)
        CheckBoxFilter.Checked = config_backupset29
        ' The three radio buttons get independent values. When they share a container, setting one
        ' to True unchecks the others, so if several values are True only the last one assigned
        ' stays checked.
        RadioButton1.Checked = config_backupset30
        RadioButton2.Checked = config_backupset31
        RadioButton3.Checked = config_backupset32
        ' Both filter boxes take their config values first. FilterDateiRead below unticks both
        ' again when the set has no filter file, so in that case the missing file decides.
        CheckBoxFilterBereinigung.Checked = config_backupset33

        'Filtereinstellungen aus der Filter_ anzeigen (ohne Filter_ werden beide Optionen abgewählt)
        Call FilterDateiRead()

        'Hilfesymbole anzeigen
        AppSetRead()
        ' The check runs right after AppSetRead. Only a line_1 equal to the text True shows the
        ' nine help icons; any other value, Nothing included, hides them.
        If line_1 = "True" Then
            PictureBox1.Visible = True
            PictureBox2.Visible = True
            PictureBox5.Visible = True
            PictureBox6.Visible = True
            PictureBox7.Visible = True
            PictureBox8.Visible = True
            PictureBox9.Visible = True
            PictureBox10.Visible = True
            PictureBox12.Visible = True
        Else
            ' The Else branch sets the same nine picture boxes, so their visibility never depends
            ' on the designer's initial value.
            PictureBox1.Visible = False
            PictureBox2.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox10.Visible = False
            PictureBox12.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for user clicks and for assignments in code alike, so the config load
    ''' and the missing-file reset also enable or disable the groups. It fires only when the value
    ''' actually changes. The group boxes therefore keep their designer state when the loaded value
    ''' equals the checkbox's initial value.
    ''' </summary>
    Private Sub CheckBoxFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFilter.CheckedChanged
        'Die Filter sind nur bei aktiviertem Filter bearbeitbar
        GroupBox1.Enabled = CheckBoxFilter.Checked
        GroupBox2.Enabled = CheckBoxFilter.Checked
        GroupBox3.Enabled = CheckBoxFilter.Checked
        GroupBox6.Enabled = CheckBoxFilter.Checked
    End Sub

    ''' <summary>
    ''' By the time Click is raised, the checkbox has already toggled itself, so Checked already
    ''' holds the new value. False here means the user has just unticked the filter.
    ''' </summary>
    Private Sub CheckBoxFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFilter.Click
        'Der Filter für die Bereinigung setzt den Filter voraus
        If CheckBoxFilter.Checked = False Then
            ' Only the unticking direction is enforced. Ticking the filter again leaves the
            ' cleanup box unticked until the user ticks it.
            CheckBoxFilterBereinigung.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the backup screen before closing. FormClosed shows it again, and calling Show on a
    ''' form that is already visible has no further effect.
    ''' </summary>
    Private Sub ZurückButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZurückButton.Click
        frmBackup.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing through the title bar also returns to the backup screen. frmBackup here is the VB
    ''' default form instance, so the same window reappears.
    ''' </summary>
    Private Sub frmFilter_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmBackup.Show()
    End Sub

    ''' <summary>
    ''' End stops the whole process at once. FormClosed does not fire, so the backup screen is not
    ''' shown again, and no other form gets its closing events.
    ''' </summary>
    Private Sub EndButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndButton.Click
        End
    End Sub

End Class
