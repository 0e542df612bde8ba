Partial Public Class frmFilter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the dialog is confirmed. General options go to the set's Config_ file, named from
    ''' frmBackup.Label6. Filter settings go to a Filter_ file, named from this form's
    ''' LabelBackupsetname. Both files sit in the application's startup folder. Both are addressed
    ''' by line number through ChangeLine, so the order of lines is the file format: inserting or
    ''' removing a line would shift every later setting.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        'Backup-Optionen merken
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 29, CStr(CheckBoxFilter.Checked))
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 30, CStr(RadioButton1.Checked))
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 31, CStr(RadioButton2.Checked))
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 32, CStr(RadioButton3.Checked))
        ' Position 33 ends the run of five Config entries this dialog owns, 29 to 33. This method
        ' writes no other Config position. All five writes come before the Filter_ existence
        ' check, so they are saved on every confirm. That includes the first confirm, which only
        ' creates the Filter_ template.
        ChangeLine(Application.StartupPath & "\Config_" & frmBackup.Label6.Text, 33, CStr(CheckBoxFilterBereinigung.Checked))
        'Filtereinstellungen in die Filter_ speichern
        If System.IO.File.Exists(Application.StartupPath & "\Filter_" & LabelBackupsetname.Text) = False Then
            ' Only reached when no Filter_ file exists yet. This branch writes a default template
            ' and then the method ends. The dialog's checkboxes and list boxes are not stored on
            ' this path; they are saved on a later confirm, once the file exists.
            Dim SW222 As System.IO.StreamWriter = System.IO.File.CreateText(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text)
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("False")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            SW222.WriteLine("")
            ' Close flushes the writer's buffer. Lines still buffered are not on disk until then,
            ' and the file stays open until this call.
            SW222.Close()
        Else
            If CheckBox_Thumbs_db.Checked = True Then
                ' The path here joins "\" and "Filter_" as two pieces, giving the same text as the
                ' existence check and CreateText above. All three therefore refer to one file.
                ' LabelBackupsetname.Text is read again on every call, so the name must not change
                ' while this method runs.
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 1, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 2, "Thumbs.db")
            Else
                ' Both lines of the pair are rewritten on uncheck, so a name from an earlier save
                ' does not remain next to a False flag.
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 1, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 2, "")
            End If
            ' Block 2: flag at 2·2-1 = 3, name maxdesk.ini at 2·2 = 4.
            If CheckBox_maxdesk_ini.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 3, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 4, "maxdesk.ini")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 3, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 4, "")
            End If
            If CheckBox_Desktop_ini.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 5, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 6, "Desktop.ini")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 5, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 6, "")
            End If
            If CheckBox_IconCache_db.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 7, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 8, "IconCache.db")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 7, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 8, "")
            End If
            If CheckBoxoutlook_ost.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 9, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 10, "outlook.ost")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 9, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 10, "")
            End If
            If CheckBoxChanger_cfg.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 11, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 12, "Changer.cfg")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 11, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 12, "")
            End If
            If CheckBoxFolder_cfg.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 13, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 14, "Folder.cfg")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 13, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 14, "")
            End If
            If CheckBoxpreferences_dat.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 15, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 16, "preferences.dat")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 15, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 16, "")
            End If
            If CheckBoxTXT.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 17, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 18, ".txt")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 17, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 18, "")
            End If
            If CheckBoxTMP.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 19, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 20, ".tmp")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 19, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 20, "")
            End If
            If CheckBoxLOG.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 21, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 22, ".log")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 21, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 22, "")
            End If
            If CheckBoxJS.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 23, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 24, ".js")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 23, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 24, "")
            End If
            If CheckBoxINI.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 25, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 26, ".ini")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 25, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 26, "")
            End If
            If CheckBoxGIF.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 27, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 28, ".gif")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 27, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 28, "")
            End If
            If CheckBoxIX.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 29, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 30, ".ix")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 29, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 30, "")
            End If
            If CheckBoxMIX.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 31, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 32, ".mix")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 31, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 32, "")
            End If
            If CheckBoxPTN.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 33, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 34, ".ptn")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 33, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 34, "")
            End If
            If CheckBoxJPG.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 35, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 36, ".jpg")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 35, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 36, "")
            End If
            If CheckBoxBMP.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 37, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 38, ".bmp")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 37, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 38, "")
            End If
            If CheckBoxPNG.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 39, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 40, ".png")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 39, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 40, "")
            End If
            If CheckBoxDOC.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 41, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 42, ".doc")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 41, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 42, "")
            End If
            If CheckBoxDOCX.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 43, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 44, ".docx")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 43, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 44, "")
            End If
            If CheckBoxXLS.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 45, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 46, ".xls")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 45, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 46, "")
            End If
            If CheckBoxXLSX.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 47, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 48, ".xlsx")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 47, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 48, "")
            End If
            If CheckBoxPPT.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 49, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 50, ".ppt")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 49, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 50, "")
            End If
            If CheckBoxTIF.Checked = True Then
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 51, "True")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 52, ".tif")
            Else
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 51, "False")
                ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 52, "")
            End If

            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 53, CStr(ListBox1.Items.Item(0)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 54, CStr(ListBox1.Items.Item(1)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 55, CStr(ListBox1.Items.Item(2)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 56, CStr(ListBox1.Items.Item(3)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 57, CStr(ListBox1.Items.Item(4)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 58, CStr(ListBox1.Items.Item(5)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 59, CStr(ListBox1.Items.Item(6)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 60, CStr(ListBox1.Items.Item(7)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 61, CStr(ListBox1.Items.Item(8)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 62, CStr(ListBox1.Items.Item(9)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 63, CStr(ListBox1.Items.Item(10)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 64, CStr(ListBox1.Items.Item(11)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 65, CStr(ListBox1.Items.Item(12)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 66, CStr(ListBox1.Items.Item(13)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 67, CStr(ListBox1.Items.Item(14)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 68, CStr(ListBox1.Items.Item(15)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 69, CStr(ListBox1.Items.Item(16)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 70, CStr(ListBox1.Items.Item(17)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 71, CStr(ListBox1.Items.Item(18)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 72, CStr(ListBox1.Items.Item(19)))
            'ListBox2 (Dateigrösser kleiner als XY ignorieren)
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 73, CStr(ListBox2.Items.Item(0)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 74, CStr(ListBox2.Items.Item(1)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 75, CStr(ListBox2.Items.Item(2)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 76, CStr(ListBox2.Items.Item(3)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 77, CStr(ListBox2.Items.Item(4)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 78, CStr(ListBox2.Items.Item(5)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 79, CStr(ListBox2.Items.Item(6)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 80, CStr(ListBox2.Items.Item(7)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 81, CStr(ListBox2.Items.Item(8)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 82, CStr(ListBox2.Items.Item(9)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 83, CStr(ListBox2.Items.Item(10)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 84, CStr(ListBox2.Items.Item(11)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 85, CStr(ListBox2.Items.Item(12)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 86, CStr(ListBox2.Items.Item(13)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 87, CStr(ListBox2.Items.Item(14)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 88, CStr(ListBox2.Items.Item(15)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 89, CStr(ListBox2.Items.Item(16)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 90, CStr(ListBox2.Items.Item(17)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 91, CStr(ListBox2.Items.Item(18)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 92, CStr(ListBox2.Items.Item(19)))
            'Listbox3 (Dateigrösser grösser als XY ignorieren)
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 94, CStr(ListBox3.Items.Item(0)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 95, CStr(ListBox3.Items.Item(1)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 96, CStr(ListBox3.Items.Item(2)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 97, CStr(ListBox3.Items.Item(3)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 98, CStr(ListBox3.Items.Item(4)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 99, CStr(ListBox3.Items.Item(5)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 100, CStr(ListBox3.Items.Item(6)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 101, CStr(ListBox3.Items.Item(7)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 102, CStr(ListBox3.Items.Item(8)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 103, CStr(ListBox3.Items.Item(9)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 104, CStr(ListBox3.Items.Item(10)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 105, CStr(ListBox3.Items.Item(11)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 106, CStr(ListBox3.Items.Item(12)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 107, CStr(ListBox3.Items.Item(13)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 108, CStr(ListBox3.Items.Item(14)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 109, CStr(ListBox3.Items.Item(15)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 110, CStr(ListBox3.Items.Item(16)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 111, CStr(ListBox3.Items.Item(17)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 112, CStr(ListBox3.Items.Item(18)))
            ChangeLine(Application.StartupPath & "\" & "Filter_" & LabelBackupsetname.Text, 113, CStr(ListBox3.Items.Item(19)))
        End If
    End Sub
End Class
