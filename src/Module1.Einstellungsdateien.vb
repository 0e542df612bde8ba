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
    ''' Liest Config_<Parameter1> in config_backupset1-33 (wie frmBackup.ConfigBackupRead für Label6).
    ''' </summary>
    Public Sub ConfigBackupRead()
        Call frmBackup.ConfigBackupRead(Parameter1)
    End Sub

    ''' <summary>
    ''' Wie ConfigBackupRead, für das Backupset der Aufgabenplanung (line_1_planer).
    ''' </summary>
    Public Sub ConfigBackupReadPlaner()
        Call frmBackup.ConfigBackupRead(line_1_planer)
    End Sub

    ''' <summary>
    ''' Liest Filter_<Parameter1> in filter_backupset1-113 (wie frmBackup.FilterDateiRead für Label6).
    ''' </summary>
    Public Sub FilterDateiRead()
        Call frmBackup.FilterDateiRead(Parameter1)
    End Sub

    ''' <summary>
    ''' Wie FilterDateiRead, für das Backupset der Aufgabenplanung (line_1_planer).
    ''' </summary>
    Public Sub FilterDateiReadPlaner()
        Call frmBackup.FilterDateiRead(line_1_planer)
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

    'Die Suche von frmBackup, mit dem Backupset des Laufs für das Log
    Private Sub SeekFiles(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call frmBackup.SeekFiles(Root, FileArray, SubFolders, Parameter1)
    End Sub

    Private Sub SeekFilesPlaner(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call frmBackup.SeekFiles(Root, FileArray, SubFolders, line_1_planer)
    End Sub

    Private Sub SeekFilesBereinigung(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call frmBackup.SeekFilesBereinigung(Root, FileArray, SubFolders, Parameter1)
    End Sub

    Private Sub SeekFilesBereinigungPlaner(ByVal Root As String, ByRef FileArray As List(Of String), ByVal SubFolders As Boolean)
        Call frmBackup.SeekFilesBereinigung(Root, FileArray, SubFolders, line_1_planer)
    End Sub

End Module
