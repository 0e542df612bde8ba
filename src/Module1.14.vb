Option Compare Text

Imports System.IO

Partial Module Module1

    ''' <summary>
    ''' Liest die Archiveinstellung Archiv_<Backupset>: Zeile 1 Archivierung aktiv, Zeile 2 Zip-Passwort,
    ''' Zeile 3 "True" = bei falschem Passwort abbrechen. Ohne Datei oder ohne Namen gelten die
    ''' Standardwerte, damit kein Backupset das Passwort eines anderen erbt.
    ''' </summary>
    Public Sub ArchivDateiRead(ByVal Backupsetname As String)

        Dim Archiv As String = Application.StartupPath & "\Archiv_" & Backupsetname

        If Backupsetname <> "" AndAlso File.Exists(Archiv) Then
            Dim objReader As New StreamReader(Archiv)
            archiv_backupset1 = objReader.ReadLine
            archiv_backupset2 = objReader.ReadLine
            archiv_backupset3 = objReader.ReadLine
            objReader.Close()    'Reader wird geschlossen
        Else
            archiv_backupset1 = False
            archiv_backupset2 = ""
            archiv_backupset3 = "False"
        End If

    End Sub

    ''' <summary>
    ''' Legt Archiv_<frmBackup.Label6> mit den Standardwerten an, wenn sie fehlt (ChangeLine schreibt
    ''' nur in eine bestehende Datei), überschreibt eine bestehende nie und liest sie danach ein.
    ''' </summary>
    Public Sub ArchivDateiWrite()

        Dim Archiv As String = Application.StartupPath & "\Archiv_" & frmBackup.Label6.Text

        If Not File.Exists(Archiv) Then   'Wenn keine Archiv_ Datei existiert..
            Dim Sw As StreamWriter = File.CreateText(Archiv) 'Es wird eine Archiv_ Datei erstellt..
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.Close()
        End If

        Call ArchivDateiRead(frmBackup.Label6.Text)

    End Sub

    ''' <summary>
    ''' Liest Config_<Parameter1> in config_backupset1-33; eine fehlende Datei wird zuerst mit den Standardwerten erstellt.
    ''' </summary>
    Public Sub ConfigBackupRead()
        Call ConfigBackupLesen(Parameter1)
    End Sub

    Private Sub ConfigBackupLesen(ByVal Backupsetname As String)

        Dim Config As String = Application.StartupPath & "\Config_" & Backupsetname

        If Not File.Exists(Config) Then   'Wenn keine Config_ Datei existiert..
            Dim Sw As StreamWriter = File.CreateText(Config) 'Es wird eine Config_ Datei mit den Standardwerten erstellt..
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("Normal")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("True")
            Sw.WriteLine("False")
            Sw.WriteLine("False")
            Sw.WriteLine("False")
            Sw.WriteLine("False")
            Sw.WriteLine("True")
            Sw.WriteLine("False")
            Sw.WriteLine("False")
            Sw.WriteLine("False")
            Sw.Close()
        End If
        'Einstellungen auslesen
        Dim objReader As New StreamReader(Config)
        config_backupset1 = objReader.ReadLine
        config_backupset2 = objReader.ReadLine
        config_backupset3 = objReader.ReadLine
        config_backupset4 = objReader.ReadLine
        config_backupset5 = objReader.ReadLine
        config_backupset6 = objReader.ReadLine
        config_backupset7 = objReader.ReadLine
        config_backupset8 = objReader.ReadLine
        config_backupset9 = objReader.ReadLine
        config_backupset10 = objReader.ReadLine
        config_backupset11 = objReader.ReadLine
        config_backupset12 = objReader.ReadLine
        config_backupset13 = objReader.ReadLine
        config_backupset14 = objReader.ReadLine
        config_backupset15 = objReader.ReadLine
        config_backupset16 = objReader.ReadLine
        config_backupset17 = objReader.ReadLine
        config_backupset18 = objReader.ReadLine
        config_backupset19 = objReader.ReadLine
        config_backupset20 = objReader.ReadLine
        config_backupset21 = objReader.ReadLine
        config_backupset22 = objReader.ReadLine
        config_backupset23 = objReader.ReadLine
        config_backupset24 = objReader.ReadLine
        config_backupset25 = objReader.ReadLine
        config_backupset26 = objReader.ReadLine
        config_backupset27 = objReader.ReadLine
        config_backupset28 = objReader.ReadLine
        config_backupset29 = objReader.ReadLine
        config_backupset30 = objReader.ReadLine
        config_backupset31 = objReader.ReadLine
        config_backupset32 = objReader.ReadLine
        config_backupset33 = objReader.ReadLine
        objReader.Close()    'Reader wird geschlossen

    End Sub

    ''' <summary>
    ''' Wie ConfigBackupRead, für das Backupset der Aufgabenplanung (line_1_planer).
    ''' </summary>
    Public Sub ConfigBackupReadPlaner()
        Call ConfigBackupLesen(line_1_planer)
    End Sub

    ''' <summary>
    ''' Liest Filter_<Parameter1> in filter_backupset1-113. Fehlt die Datei, bleiben die Werte wie sie sind.
    ''' </summary>
    Public Sub FilterDateiRead()
        Call FilterDateiLesen(Parameter1)
    End Sub

    Private Sub FilterDateiLesen(ByVal Backupsetname As String)

        Dim Filter As String = Application.StartupPath & "\Filter_" & Backupsetname

        If File.Exists(Filter) Then
            Dim objReader As New StreamReader(Filter)
            filter_backupset1 = objReader.ReadLine
            filter_backupset2 = objReader.ReadLine
            filter_backupset3 = objReader.ReadLine
            filter_backupset4 = objReader.ReadLine
            filter_backupset5 = objReader.ReadLine
            filter_backupset6 = objReader.ReadLine
            filter_backupset7 = objReader.ReadLine
            filter_backupset8 = objReader.ReadLine
            filter_backupset9 = objReader.ReadLine
            filter_backupset10 = objReader.ReadLine
            filter_backupset11 = objReader.ReadLine
            filter_backupset12 = objReader.ReadLine
            filter_backupset13 = objReader.ReadLine
            filter_backupset14 = objReader.ReadLine
            filter_backupset15 = objReader.ReadLine
            filter_backupset16 = objReader.ReadLine
            filter_backupset17 = objReader.ReadLine
            filter_backupset18 = objReader.ReadLine
            filter_backupset19 = objReader.ReadLine
            filter_backupset20 = objReader.ReadLine
            filter_backupset21 = objReader.ReadLine
            filter_backupset22 = objReader.ReadLine
            filter_backupset23 = objReader.ReadLine
            filter_backupset24 = objReader.ReadLine
            filter_backupset25 = objReader.ReadLine
            filter_backupset26 = objReader.ReadLine
            filter_backupset27 = objReader.ReadLine
            filter_backupset28 = objReader.ReadLine
            filter_backupset29 = objReader.ReadLine
            filter_backupset30 = objReader.ReadLine
            filter_backupset31 = objReader.ReadLine
            filter_backupset32 = objReader.ReadLine
            filter_backupset33 = objReader.ReadLine
            filter_backupset34 = objReader.ReadLine
            filter_backupset35 = objReader.ReadLine
            filter_backupset36 = objReader.ReadLine
            filter_backupset37 = objReader.ReadLine
            filter_backupset38 = objReader.ReadLine
            filter_backupset39 = objReader.ReadLine
            filter_backupset40 = objReader.ReadLine
            filter_backupset41 = objReader.ReadLine
            filter_backupset42 = objReader.ReadLine
            filter_backupset43 = objReader.ReadLine
            filter_backupset44 = objReader.ReadLine
            filter_backupset45 = objReader.ReadLine
            filter_backupset46 = objReader.ReadLine
            filter_backupset47 = objReader.ReadLine
            filter_backupset48 = objReader.ReadLine
            filter_backupset49 = objReader.ReadLine
            filter_backupset50 = objReader.ReadLine
            filter_backupset51 = objReader.ReadLine
            filter_backupset52 = objReader.ReadLine
            filter_backupset53 = objReader.ReadLine
            filter_backupset54 = objReader.ReadLine
            filter_backupset55 = objReader.ReadLine
            filter_backupset56 = objReader.ReadLine
            filter_backupset57 = objReader.ReadLine
            filter_backupset58 = objReader.ReadLine
            filter_backupset59 = objReader.ReadLine
            filter_backupset60 = objReader.ReadLine
            filter_backupset61 = objReader.ReadLine
            filter_backupset62 = objReader.ReadLine
            filter_backupset63 = objReader.ReadLine
            filter_backupset64 = objReader.ReadLine
            filter_backupset65 = objReader.ReadLine
            filter_backupset66 = objReader.ReadLine
            filter_backupset67 = objReader.ReadLine
            filter_backupset68 = objReader.ReadLine
            filter_backupset69 = objReader.ReadLine
            filter_backupset70 = objReader.ReadLine
            filter_backupset71 = objReader.ReadLine
            filter_backupset72 = objReader.ReadLine
            filter_backupset73 = objReader.ReadLine
            filter_backupset74 = objReader.ReadLine
            filter_backupset75 = objReader.ReadLine
            filter_backupset76 = objReader.ReadLine
            filter_backupset77 = objReader.ReadLine
            filter_backupset78 = objReader.ReadLine
            filter_backupset79 = objReader.ReadLine
            filter_backupset80 = objReader.ReadLine
            filter_backupset81 = objReader.ReadLine
            filter_backupset82 = objReader.ReadLine
            filter_backupset83 = objReader.ReadLine
            filter_backupset84 = objReader.ReadLine
            filter_backupset85 = objReader.ReadLine
            filter_backupset86 = objReader.ReadLine
            filter_backupset87 = objReader.ReadLine
            filter_backupset88 = objReader.ReadLine
            filter_backupset89 = objReader.ReadLine
            filter_backupset90 = objReader.ReadLine
            filter_backupset91 = objReader.ReadLine
            filter_backupset92 = objReader.ReadLine
            filter_backupset93 = objReader.ReadLine
            filter_backupset94 = objReader.ReadLine
            filter_backupset95 = objReader.ReadLine
            filter_backupset96 = objReader.ReadLine
            filter_backupset97 = objReader.ReadLine
            filter_backupset98 = objReader.ReadLine
            filter_backupset99 = objReader.ReadLine
            filter_backupset100 = objReader.ReadLine
            filter_backupset101 = objReader.ReadLine
            filter_backupset102 = objReader.ReadLine
            filter_backupset103 = objReader.ReadLine
            filter_backupset104 = objReader.ReadLine
            filter_backupset105 = objReader.ReadLine
            filter_backupset106 = objReader.ReadLine
            filter_backupset107 = objReader.ReadLine
            filter_backupset108 = objReader.ReadLine
            filter_backupset109 = objReader.ReadLine
            filter_backupset110 = objReader.ReadLine
            filter_backupset111 = objReader.ReadLine
            filter_backupset112 = objReader.ReadLine
            filter_backupset113 = objReader.ReadLine
            objReader.Close()    'Reader wird geschlossen
        End If

    End Sub

    ''' <summary>
    ''' Wie FilterDateiRead, für das Backupset der Aufgabenplanung (line_1_planer).
    ''' </summary>
    Public Sub FilterDateiReadPlaner()
        Call FilterDateiLesen(line_1_planer)
    End Sub

    ''' <summary>
    ''' Liest set_planer.set in line_1_planer-line_24_planer: 1 Backupset, 2 Start-Datum, 3 End-Datum,
    ''' 4/6/../16 Montag-Sonntag aktiv, 5/7/../17 Uhrzeit, 18-24 letzte Synchronisation. Eine fehlende
    ''' Datei wird zuerst mit den Werten des Zurücksetzens (frmAufgabenplanung.OKButton) erstellt.
    ''' </summary>
    Public Sub PlanerSetRead()

        Dim Planer As String = Application.StartupPath & "\set_planer.set"

        If Not File.Exists(Planer) Then   'Wenn keine set_planer.set Datei existiert..
            Dim Sw As StreamWriter = File.CreateText(Planer) 'Es wird eine set_planer.set Datei erstellt..
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("Ohne End-Datum")
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.Close()
        End If
        'Einstellungen auslesen
        Dim objReader As New StreamReader(Planer)
        line_1_planer = objReader.ReadLine
        line_2_planer = objReader.ReadLine
        line_3_planer = objReader.ReadLine
        line_4_planer = objReader.ReadLine
        line_5_planer = objReader.ReadLine
        line_6_planer = objReader.ReadLine
        line_7_planer = objReader.ReadLine
        line_8_planer = objReader.ReadLine
        line_9_planer = objReader.ReadLine
        line_10_planer = objReader.ReadLine
        line_11_planer = objReader.ReadLine
        line_12_planer = objReader.ReadLine
        line_13_planer = objReader.ReadLine
        line_14_planer = objReader.ReadLine
        line_15_planer = objReader.ReadLine
        line_16_planer = objReader.ReadLine
        line_17_planer = objReader.ReadLine
        line_18_planer = objReader.ReadLine
        line_19_planer = objReader.ReadLine
        line_20_planer = objReader.ReadLine
        line_21_planer = objReader.ReadLine
        line_22_planer = objReader.ReadLine
        line_23_planer = objReader.ReadLine
        line_24_planer = objReader.ReadLine
        objReader.Close()    'Reader wird geschlossen

    End Sub

    Private Sub SeekFiles(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call DateienSuchen(Root, FileArray, SubFolders, frmStatus.ListBox2, "Quellort", Parameter1)
    End Sub

    Private Sub SeekFilesPlaner(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call DateienSuchen(Root, FileArray, SubFolders, frmStatus.ListBox2, "Quellort", line_1_planer)
    End Sub

    Private Sub SeekFilesBereinigung(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call DateienSuchen(Root, FileArray, SubFolders, frmStatus.ListBox6, "Zielort", Parameter1)
    End Sub

    Private Sub SeekFilesBereinigungPlaner(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call DateienSuchen(Root, FileArray, SubFolders, frmStatus.ListBox6, "Zielort", line_1_planer)
    End Sub

    ''' <summary>
    ''' Wie frmBackup.SeekFiles: nimmt jede Datei unter Root in die Liste und in frmStatus auf (ListBox2 Kopie,
    ''' ListBox6 Bereinigung). Ein Ordner ohne Zugriff kommt ins Log des Backupsets.
    ''' </summary>
    Private Sub DateienSuchen(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean, ByVal Statusliste As ListBox, ByVal Ort As String, ByVal Backupsetname As String)
        Dim Files() As String, Folders() As String
        Dim x As Integer, y As Integer
        Try
            Files = System.IO.Directory.GetFiles(Root)
            Folders = System.IO.Directory.GetDirectories(Root)
            For x = 0 To UBound(Files)
                FileArray.Add(Files(x).ToString)
                Statusliste.Items.Add(Files(x).ToString)
            Next x
            If SubFolders Then
                For y = 0 To UBound(Folders)
                    DateienSuchen(Folders(y), FileArray, SubFolders, Statusliste, Ort, Backupsetname)
                Next y
            End If
        Catch ex As Exception
            If line_3 = "True" Then
                MsgBox("Kein Zugriff (Berechtigung) im " & Ort & ". Dateien können im " & Ort & " nicht ausgelesen werden werden: " & Root, MsgBoxStyle.Exclamation, "Kein Zugriff (Berechtigung) im " & Ort)
            End If
            'Eintrag in die Logdatei des Backupsets (log_<Backupset ohne Erweiterung>.txt)
            Dim fileName As String = System.IO.Path.GetFileNameWithoutExtension(Backupsetname)
            datei_schreiben(Application.StartupPath & "\log_" & fileName & ".txt", "Kein Zugriff (Berechtigung) im " & Ort & "; " & Root)
        End Try
    End Sub

End Module
