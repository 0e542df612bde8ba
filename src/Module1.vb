Option Compare Text
Imports System.Net.Mail 'Emailversand
Imports System.Runtime.InteropServices
Imports System.Management

Partial Module Module1

    Public Backupverzeichnis_Ziel_modul As String
    Public NoFilextendZipLogFile As String
    Public PasswortZipFalsch As String

    ''' <summary>
    ''' These counters live for the whole process and start at zero once; no code in this module
    ''' resets them, so any caller that wants totals for a single run has to set them back to 0
    ''' itself.
    ''' </summary>
    Public zählerVerzeichnis As Integer = 0 'Zählvariablen für Veruzeichnisse
    Public zählerVerzeichnisFilter As Integer = 0
    Public zählerDateien As Integer = 0
    Public zählerDateienÜberschrieben As Integer = 0
    Public zählerDateienFilter As Integer = 0
    Public zählerVerzeichnisBereinigung As Integer = 0
    Public zählerVerzeichnisBereinigungFilter As Integer = 0 'Zählvariablen für Veruzeichnisse
    Public zählerDateienBereinigung As Integer = 0 'Zählvariablen für Dateien
    Public zählerDateienBereinigungFilter As Integer = 0 'Zählvariablen für Dateien

    ''' <summary>
    ''' The path is built once, when the module is first used, from the folder that holds the
    ''' executable. The log therefore sits beside the program and not in the current working
    ''' directory.
    ''' </summary>
    Public Verlaufprotokoll_datei As String = Application.StartupPath & "\sync_verlauf.txt"
    ''' <summary>
    ''' There are thirty-three numbered string slots, shared program-wide. Nothing in this module
    ''' reads or writes them, so their meaning is set by the code that fills them.
    ''' </summary>
    Public config_backupset1 As String
    Public config_backupset2 As String
    Public config_backupset3 As String
    Public config_backupset4 As String
    Public config_backupset5 As String
    Public config_backupset6 As String
    Public config_backupset7 As String
    Public config_backupset8 As String
    Public config_backupset9 As String
    Public config_backupset10 As String
    Public config_backupset11 As String
    Public config_backupset12 As String
    Public config_backupset13 As String
    Public config_backupset14 As String
    Public config_backupset15 As String
    Public config_backupset16 As String
    Public config_backupset17 As String
    Public config_backupset18 As String
    Public config_backupset19 As String
    Public config_backupset20 As String
    Public config_backupset21 As String
    Public config_backupset22 As String
    Public config_backupset23 As String
    Public config_backupset24 As String
    Public config_backupset25 As String
    Public config_backupset26 As String
    Public config_backupset27 As String
    Public config_backupset28 As String
    Public config_backupset29 As String
    Public config_backupset30 As String
    Public config_backupset31 As String
    Public config_backupset32 As String
    Public config_backupset33 As String

    ''' <summary>
    ''' Only the first slot is Boolean; the other three are String. A caller cannot treat the four
    ''' as one uniform group.
    ''' </summary>
    Public archiv_backupset1 As Boolean
    Public archiv_backupset2 As String
    Public archiv_backupset3 As String
    Public archiv_backupset4 As String

    Public ZipPackDirectoryPath As String
    Public ZipPackPasswort As String
    Public ZipPackArchivPathName As String
    Public ZipPackDestinationFile As String

    ''' <summary>
    ''' These are one hundred thirteen numbered filter strings, shared program-wide. This module
    ''' neither fills nor reads them.
    ''' </summary>
    Public filter_backupset1 As String
    Public filter_backupset2 As String
    Public filter_backupset3 As String
    Public filter_backupset4 As String
    Public filter_backupset5 As String
    Public filter_backupset6 As String
    Public filter_backupset7 As String
    Public filter_backupset8 As String
    Public filter_backupset9 As String
    Public filter_backupset10 As String
    Public filter_backupset11 As String
    Public filter_backupset12 As String
    Public filter_backupset13 As String
    Public filter_backupset14 As String
    Public filter_backupset15 As String
    Public filter_backupset16 As String
    Public filter_backupset17 As String
    Public filter_backupset18 As String
    Public filter_backupset19 As String
    Public filter_backupset20 As String
    Public filter_backupset21 As String
    Public filter_backupset22 As String
    Public filter_backupset23 As String
    Public filter_backupset24 As String
    Public filter_backupset25 As String
    Public filter_backupset26 As String
    Public filter_backupset27 As String
    Public filter_backupset28 As String
    Public filter_backupset29 As String
    Public filter_backupset30 As String
    Public filter_backupset31 As String
    Public filter_backupset32 As String
    Public filter_backupset33 As String
    Public filter_backupset34 As String
    Public filter_backupset35 As String
    Public filter_backupset36 As String
    Public filter_backupset37 As String
    Public filter_backupset38 As String
    Public filter_backupset39 As String
    Public filter_backupset40 As String
    Public filter_backupset41 As String
    Public filter_backupset42 As String
    Public filter_backupset43 As String
    Public filter_backupset44 As String
    Public filter_backupset45 As String
    Public filter_backupset46 As String
    Public filter_backupset47 As String
    Public filter_backupset48 As String
    Public filter_backupset49 As String
    Public filter_backupset50 As String
    Public filter_backupset51 As String
    Public filter_backupset52 As String
    Public filter_backupset53 As String
    Public filter_backupset54 As String
    Public filter_backupset55 As String
    Public filter_backupset56 As String
    Public filter_backupset57 As String
    Public filter_backupset58 As String
    Public filter_backupset59 As String
    Public filter_backupset60 As String
    Public filter_backupset61 As String
    Public filter_backupset62 As String
    Public filter_backupset63 As String
    Public filter_backupset64 As String
    Public filter_backupset65 As String
    Public filter_backupset66 As String
    Public filter_backupset67 As String
    Public filter_backupset68 As String
    Public filter_backupset69 As String
    Public filter_backupset70 As String
    Public filter_backupset71 As String
    Public filter_backupset72 As String
    Public filter_backupset73 As String
    Public filter_backupset74 As String
    Public filter_backupset75 As String
    Public filter_backupset76 As String
    Public filter_backupset77 As String
    Public filter_backupset78 As String
    Public filter_backupset79 As String
    Public filter_backupset80 As String
    Public filter_backupset81 As String
    Public filter_backupset82 As String
    Public filter_backupset83 As String
    Public filter_backupset84 As String
    Public filter_backupset85 As String
    Public filter_backupset86 As String
    Public filter_backupset87 As String
    Public filter_backupset88 As String
    Public filter_backupset89 As String
    Public filter_backupset90 As String
    Public filter_backupset91 As String
    Public filter_backupset92 As String
    Public filter_backupset93 As String
    Public filter_backupset94 As String
    Public filter_backupset95 As String
    Public filter_backupset96 As String
    Public filter_backupset97 As String
    Public filter_backupset98 As String
    Public filter_backupset99 As String
    Public filter_backupset100 As String
    Public filter_backupset101 As String
    Public filter_backupset102 As String
    Public filter_backupset103 As String
    Public filter_backupset104 As String
    Public filter_backupset105 As String
    Public filter_backupset106 As String
    Public filter_backupset107 As String
    Public filter_backupset108 As String
    Public filter_backupset109 As String
    Public filter_backupset110 As String
    Public filter_backupset111 As String
    Public filter_backupset112 As String
    Public filter_backupset113 As String

    ''' <summary>
    ''' AppSetRead fills these slots in file order: the n-th line of set_app.set lands in line_n. A
    ''' missing line therefore shifts nothing, but it leaves its slot without text.
    ''' </summary>
    Public line_1 As String
    Public line_2 As String
    Public line_3 As String
    Public line_4 As String
    Public line_5 As String
    Public line_6 As String
    Public line_7 As String
    Public line_8 As String
    Public line_9 As String
    Public line_10 As String
    Public line_11 As String
    Public line_12 As String
    Public line_13 As String
    Public line_14 As String
    Public line_15 As String
    Public line_16 As String
    Public line_17 As String
    Public line_18 As String
    Public line_19 As String
    Public line_20 As String
    Public line_21 As String
    Public line_22 As String
    Public line_23 As String
    Public line_24 As String
    Public line_25 As String
    Public line_26 As String
    Public line_27 As String
    Public line_28 As String
    Public line_29 As String
    Public line_30 As String
    Public line_31 As String
    Public line_32 As String
    Public line_33 As String
    Public line_34 As String
    Public line_35 As String
    Public line_36 As String
    Public line_37 As String
    Public line_38 As String
    Public line_39 As String
    Public line_40 As String
    Public line_41 As String
    ''' <summary>
    ''' This is the only typed slot. AppSetRead converts the 42nd line with CInt, so that line must
    ''' hold an integer. With the default file it becomes 9090.
    ''' </summary>
    Public line_42 As Integer
    Public line_43 As String
    Public line_44 As String
    Public Programmversion As String
    ''' <summary>
    ''' Email_Sync takes the file name of this value, without extension, to choose its log file.
    ''' </summary>
    Public Parameter1 As String
    Public Parameter2 As String
    Public SyncPfeil As String

    ''' <summary>
    ''' Email_SyncPlaner names its log file after the first of these slots.
    ''' </summary>
    Public line_1_planer As String
    Public line_2_planer As String
    Public line_3_planer As String
    Public line_4_planer As String
    Public line_5_planer As String
    Public line_6_planer As String
    Public line_7_planer As String
    Public line_8_planer As String
    Public line_9_planer As String
    Public line_10_planer As String
    Public line_11_planer As String
    Public line_12_planer As String
    Public line_13_planer As String
    Public line_14_planer As String
    Public line_15_planer As String
    Public line_16_planer As String
    Public line_17_planer As String
    Public line_18_planer As String
    Public line_19_planer As String
    Public line_20_planer As String
    Public line_21_planer As String
    Public line_22_planer As String
    Public line_23_planer As String
    Public line_24_planer As String

    Public LizenzOnlineAbfrageBoolean As Boolean
    Public ComputerID As String
    Public Lizenz_Username As String
    Public Lizenz_Passwort As String
    Public Lizenz_Email As String
    Public Lizenz_Lizenznummer As String
    ''' <summary>
    ''' Both flags are stored as text, not Boolean, so any comparison against them is a string
    ''' comparison. Under Option Compare Text that comparison ignores case.
    ''' </summary>
    Public bereinigung_aktiv As String
    Public sync_zwei_richtung As String

    Public Function ShowIP() As String

    End Function

    ''' <summary>
    ''' Process.Start hands the text to the Windows shell, so a web address opens in the default
    ''' browser. Any exception is swallowed after a generic message, and the caller gets no signal
    ''' that it failed.
    ''' </summary>
    Sub CallUrl(ByVal Url As String)
        Try

            System.Diagnostics.Process.Start(Url)
        Catch
            MessageBox.Show("Es ist ein nicht bekannter Fehler aufgetreten.")
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the text at webadresse and shows it unchanged in frmUpdate.NetVersion. The progress
    ''' bar moves 20, then 60, then 100, and it ends at 100 on both the success path and the failure
    ''' path.
    ''' </summary>
    Public Sub VersionDownload(ByVal proxy_url_port As String, ByVal webadresse As String, ByVal username As String, ByVal password As String)

        frmUpdate.ProgressBar1.Value = 20 'Füllt die Progressbar auf den Wert 20

        ' From here on, any runtime error jumps to FEHLER. That covers a malformed proxy or target
        ' address, a refused connection and a failed read.
        On Error GoTo FEHLER
        ' An empty or missing proxy setting yields Nothing, so no proxy address is used. Text that
        ' is not an absolute URI makes New Uri throw, which goes to FEHLER.
        Dim objProxy As Uri = If(String.IsNullOrEmpty(proxy_url_port), Nothing, New Uri(proxy_url_port))

        If frmUpdate.CheckBox1.Checked = True Then
            ' This changes the process-wide default proxy, not just this request. It stays in
            ' force after the method returns and applies to later web calls in the program,
            ' including InfoDownload.
            System.Net.GlobalProxySelection.Select = New System.Net.WebProxy(objProxy)
        End If

        'Declare variables
        Dim url As String = webadresse
        Dim line As String
        Dim objWebRequest As System.Net.WebRequest
        Dim objStreamReader As System.IO.StreamReader
        Dim myUri As Uri
        ' WebRequest.Create also throws for an address that is not a valid URI, which sends
        ' control to FEHLER before any network traffic.
        objWebRequest = System.Net.WebRequest.Create(url)
        myUri = New Uri(url)

        Dim objwebclient As New System.Net.WebClient
        Dim objstream As System.IO.Stream

        frmUpdate.ProgressBar1.Value = 60 'Füllt die Progressbar auf den Wert 60

        ''Set proxy on the request object
        If objProxy IsNot Nothing Then objWebRequest.Proxy.GetProxy(objProxy)
        ' The user name and password from the settings go to the request's proxy as its
        ' credentials, not to the target server.
        objWebRequest.Proxy.Credentials = New System.Net.NetworkCredential(username, password)

        'Get response from server
        Dim objWebResponse As System.Net.WebResponse = objWebRequest.GetResponse()

        ' The server is contacted a second time here. The text shown to the user comes from this
        ' WebClient stream, not from the response obtained just above.
        objstream = objwebclient.OpenRead(url)
        objStreamReader = New System.IO.StreamReader(objstream)

        ' ReadToEnd returns the whole body in one string, including any trailing line break the
        ' server sends.
        line = objStreamReader.ReadToEnd.ToString
        frmUpdate.NetVersion.Text = (line)

        'Release resources of stream object          
        objStreamReader.Close()
        ' The response from the first request is only closed; its content is never read. Abort
        ' then cancels anything still pending on that request.
        objWebResponse.Close()
        objWebRequest.Abort()
        frmUpdate.ProgressBar1.Value = 100 'Füllt die Progressbar auf den Wert 100

        ' Exit Sub keeps the success path from falling through into the error handler below.
        Exit Sub
FEHLER:
        ' Setting the bar to 100 here means a failed check still looks finished to the user, and
        ' the message box explains why.
        frmUpdate.ProgressBar1.Value = 100 'Füllt die Progressbar auf den Wert 100
        MsgBox("Es konnte keine Verbindung mit dem Internet hergestellt werden. Überprüfen Sie Ihre Internetverbindung - und oder die Proxyeinstellungen im Programm.", MsgBoxStyle.Information, "Proxyeinstellung")

    End Sub

    ''' <summary>
    ''' This follows the same download path as VersionDownload, but writes the text into
    ''' frmUpdate.LabelInfo. The outcome shows only through the UI: success gives a pale green
    ''' Button1 and enables GroupBox2, while failure gives a bisque button and disables the group,
    ''' with no message box.
    ''' </summary>
    Public Sub InfoDownload(ByVal proxy_url_port As String, ByVal webadresse As String, ByVal username As String, ByVal password As String)
        frmUpdate.ProgressBar1.Value = 20 'Füllt die Progressbar auf den Wert 20

        On Error GoTo FEHLER
        Dim objProxy As Uri = If(String.IsNullOrEmpty(proxy_url_port), Nothing, New Uri(proxy_url_port))

        If frmUpdate.CheckBox1.Checked = True Then
            System.Net.GlobalProxySelection.Select = New System.Net.WebProxy(objProxy)
        End If

        'Declare variables
        Dim url As String = webadresse
        Dim line As String
        Dim objWebRequest As System.Net.WebRequest
        Dim objStreamReader As System.IO.StreamReader
        Dim myUri As Uri
        objWebRequest = System.Net.WebRequest.Create(url)
        myUri = New Uri(url)

        Dim objwebclient As New System.Net.WebClient
        Dim objstream As System.IO.Stream

        frmUpdate.ProgressBar1.Value = 60 'Füllt die Progressbar auf den Wert 60

        ''Set proxy on the request object
        If objProxy IsNot Nothing Then objWebRequest.Proxy.GetProxy(objProxy)
        objWebRequest.Proxy.Credentials = New System.Net.NetworkCredential(username, password)

        'Get response from server
        Dim objWebResponse As System.Net.WebResponse = objWebRequest.GetResponse()

        objstream = objwebclient.OpenRead(url)
        objStreamReader = New System.IO.StreamReader(objstream)

        line = objStreamReader.ReadToEnd.ToString
        frmUpdate.LabelInfo.Text = (line)
        'Release resources of stream object          
        objStreamReader.Close()
        objWebResponse.Close()
        objWebRequest.Abort()
        frmUpdate.ProgressBar1.Value = 100 'Füllt die Progressbar auf den Wert 100
        ' GroupBox2 is unlocked only after the info text has loaded, so the controls inside it
        ' stay unusable until the server was reachable.
        frmUpdate.Button1.BackColor = Color.PaleGreen
        frmUpdate.GroupBox2.Enabled = True
        Exit Sub
FEHLER:
        frmUpdate.ProgressBar1.Value = 100 'Füllt die Progressbar auf den Wert 100
        frmUpdate.Button1.BackColor = Color.Bisque
        frmUpdate.GroupBox2.Enabled = False
    End Sub


    ''' <summary>
    ''' Ensures set_app.set exists beside the executable, then reads its first 44 lines into line_1
    ''' through line_44. The sub has no error handler, so a missing permission or a bad 42nd line
    ''' raises the exception to the caller.
    ''' </summary>
    Public Sub AppSetRead()

        Dim Config As String = Application.StartupPath & "\set_app.set"

        ' The default file is written only when none exists. An existing file is never extended or
        ' repaired, even if it has fewer than 44 lines.
        If Not System.IO.File.Exists(Config) Then   'Wenn keine set_app.set Datei existiert..
            ' File.CreateText writes UTF-8, and the StreamReader below also defaults to UTF-8.
            ' Characters above 127 therefore read back as they were written.
            Dim Sw As System.IO.StreamWriter = System.IO.File.CreateText(Config) 'Es wird eine set_app.set Datei erstellt..
            ' The defaults written here must stay in the same order as the reads below. Line n of
            ' this block becomes line_n, so inserting or removing a WriteLine shifts every later
            ' setting.
            Sw.WriteLine("True")
            Sw.WriteLine("False")
            Sw.WriteLine("False")
            Sw.WriteLine("False")
            Sw.WriteLine("http://proxy.ch:8080")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("Demo")
            ' The ninth default line is a fixed character sequence built from code points, and it
            ' is stored as-is into line_9.
            Sw.WriteLine(ChrW(228) & ChrW(229) & ChrW(237) & ChrW(239) & "­" & ChrW(250) & ChrW(225) & ChrW(234) & ChrW(242) & "­" & ChrW(247) & ChrW(230) & ChrW(228) & ChrW(247) & "­" & ChrW(232) & ChrW(238) & ChrW(229) & ChrW(242) & "­" & ChrW(248) & ChrW(244) & ChrW(231) & ChrW(248))
            Sw.WriteLine("Demo-Version")
            Sw.WriteLine("mail.server.ch")
            Sw.WriteLine("25")
            Sw.WriteLine("15000")
            Sw.WriteLine("")
            Sw.WriteLine("")
            Sw.WriteLine("False")
            Sw.WriteLine("absender@absender.ch")
            Sw.WriteLine("absendername")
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
            Sw.WriteLine("")


            Sw.WriteLine("False")
            Sw.WriteLine("garvavio")
            Sw.WriteLine("9090")
            ' The startup folder is captured when the file is created. If the program later moves,
            ' this stored path keeps the old location.
            Sw.WriteLine(Application.StartupPath)
            Sw.WriteLine("127.0.0.127")

            ' Close flushes the writer and releases the file. That has to happen before the reader
            ' below opens the same file, or the reads could see an empty file or fail on the lock.
            Sw.Close()
        End If
        'Einstellungen auslesen
        Dim objReader As New System.IO.StreamReader(Application.StartupPath & "\set_app.set")
        ' StreamReader.ReadLine returns Nothing past the end of the file, so a short file leaves
        ' the remaining string slots as Nothing instead of failing.
        line_1 = objReader.ReadLine
        line_2 = objReader.ReadLine
        line_3 = objReader.ReadLine
        line_4 = objReader.ReadLine
        line_5 = objReader.ReadLine
        line_6 = objReader.ReadLine
        line_7 = objReader.ReadLine
        line_8 = objReader.ReadLine
        line_9 = objReader.ReadLine
        line_10 = objReader.ReadLine
        line_11 = objReader.ReadLine
        line_12 = objReader.ReadLine
        line_13 = objReader.ReadLine
        line_14 = objReader.ReadLine
        line_15 = objReader.ReadLine
        line_16 = objReader.ReadLine
        line_17 = objReader.ReadLine
        line_18 = objReader.ReadLine
        line_19 = objReader.ReadLine
        line_20 = objReader.ReadLine
        line_21 = objReader.ReadLine
        line_22 = objReader.ReadLine
        line_23 = objReader.ReadLine
        line_24 = objReader.ReadLine
        line_25 = objReader.ReadLine
        line_26 = objReader.ReadLine
        line_27 = objReader.ReadLine
        line_28 = objReader.ReadLine
        line_29 = objReader.ReadLine
        line_30 = objReader.ReadLine
        line_31 = objReader.ReadLine
        line_32 = objReader.ReadLine
        line_33 = objReader.ReadLine
        line_34 = objReader.ReadLine
        line_35 = objReader.ReadLine
        line_36 = objReader.ReadLine
        line_37 = objReader.ReadLine
        line_38 = objReader.ReadLine
        line_39 = objReader.ReadLine

        line_40 = objReader.ReadLine
        line_41 = objReader.ReadLine
        ' CInt accepts only numeric text here. Something like "abc" throws InvalidCastException,
        ' which leaves AppSetRead before the reader is closed.
        line_42 = CInt(objReader.ReadLine)
        line_43 = objReader.ReadLine
        line_44 = objReader.ReadLine

        objReader.Close()    'Reader wird geschlossen


    End Sub



    ''' <summary>
    ''' Replaces one line of a text file, counted from 1, by loading every line, swapping the one
    ''' entry, and rewriting the whole file. Example: a file of 3 lines with line__1 = 2 changes
    ''' ls(1), the second line, and writes all 3 back.
    ''' </summary>
    Sub ChangeLine(ByVal file As String, ByVal line__1 As Integer, ByVal newvalue As String)
        Dim reader As New IO.StreamReader(file)
        Dim ls As New List(Of String)

        While Not reader.EndOfStream
            ls.Add(reader.ReadLine)
        End While
        reader.Close()

        If ls.Count >= line__1 Then
            ls(line__1 - 1) = newvalue
        End If
        ' This constructor truncates the file and writes UTF-8. Every line, including the last, is
        ' ended with a line break, even if the original last line had none.
        Dim writer As New IO.StreamWriter(file)

        For Each s As String In ls
            writer.WriteLine(s)
        Next
        writer.Flush()
        writer.Close()


    End Sub

    ''' <summary>
    ''' Adds one line to the end of a log file and creates the file if it does not exist yet. It is
    ''' the shared writer for the history log and for the per-set log files built by the Email_Sync
    ''' methods.
    ''' </summary>
    Public Sub datei_schreiben(ByVal Logdatei As String, ByVal Textzeile As String)
        Dim path As String = Logdatei

        ' FileMode.Append creates a missing file and only allows writing at the end, so earlier
        ' log lines are never overwritten.
        Dim fs As New IO.FileStream(path, IO.FileMode.Append, IO.FileAccess.Write)

        'Write the string to the File
        Dim sw As New IO.StreamWriter(fs, System.Text.Encoding.Default)

        'Write something at the end of the File
        sw.BaseStream.Seek(0, IO.SeekOrigin.End) 'Setzt den Streamwriter ans ende der Datei
        sw.WriteLine(Textzeile)


        'close file
        sw.Close()
        fs.Close()
    End Sub

    ''' <summary>
    ''' Returns True when the file exists and is writable afterwards, whether or not the read-only
    ''' flag was set before. It returns False when the file is missing or the attributes could not
    ''' be changed.
    ''' </summary>
    Public Function RemoveWriteProtection(ByVal sFile As String) As Boolean
        Dim blnReturn As Boolean = True
        ' File.Exists is False for a directory, so passing a folder path returns False without
        ' touching its attributes.
        If IO.File.Exists(sFile) Then
            Dim oFile As New IO.FileInfo(sFile)
            With oFile
                Try
                    'test die File Attribute ReadOnly
                    If (.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then
                        'setzte die File Attribute
                        .Attributes = .Attributes Xor IO.FileAttributes.ReadOnly
                    End If
                Catch
                    blnReturn = False
                End Try
            End With
        Else
            blnReturn = False
        End If
        Return blnReturn
    End Function

    ''' <summary>
    ''' Shifts each character code by 128: codes below 128 move up and codes above 128 move down.
    ''' Applying it twice restores the text. Example: "A" has code 65, becomes Chr(193), and a
    ''' second pass maps 193 back to 65.
    ''' </summary>
    Public Function SimpleCrypt(ByVal Text As String) As String
        Dim i As Integer, sNewStr As String


        ' Len returns 0 for an empty string or Nothing. The loop then does not run, and the input
        ' comes back unchanged.
        For i = 1 To Len(Text)

            If Asc(Mid(Text, i, 1)) < 128 Then

                ' The number is stored in a String variable and turned back into a number by
                ' implicit conversion when Chr is called below.
                sNewStr = Asc(Mid(Text, i, 1)) + 128

            ElseIf Asc(Mid(Text, i, 1)) > 128 Then

                sNewStr = Asc(Mid(Text, i, 1)) - 128

            End If

            ' The Mid statement overwrites the character in this method's own copy of Text. The
            ' caller's string is not altered.
            Mid(Text, i, 1) = Chr(sNewStr)

        Next

        SimpleCrypt = Text


    End Function

    Private _operationDirNotExist As String = "Can not find the directory"
    Private _operationDirNotEmpty As String = "Directory is not empty"
    Private _operationSuccess As String = "success"
    Private _operationFailed As String = "failed"

    ''' <summary>
    ''' Sends one message over SMTP and reports the result on frmEinstellung: Button5 shows image 1
    ''' after a send and image 2 after any error, together with a message box. The four methods
    ''' below repeat this exact build-and-send sequence and differ only in where they report the
    ''' result.
    ''' </summary>
    Public Sub Email(ByVal Absender As String, ByVal Form As String, ByVal Empfänger As String, ByVal Betreff As String, ByVal Nachrichtentext As String, ByVal Priority As String, ByVal Emailserver As String, ByVal Port As Integer, ByVal Timeout As Integer, ByVal Username As String, ByVal Password As String, ByVal ssl_aktiv As Boolean)
        ' Every failure goes to FEHLER, from a malformed sender or recipient address to a refused
        ' server or a timeout.
        On Error GoTo FEHLER
        Dim Nachricht As New MailMessage 'Email wird definiert..
        
        With Nachricht
            ' MailAddress rejects a malformed sender address by throwing. In that case Gateway has
            ' not been created yet, which is why the handler checks it for Nothing.
            .From = New MailAddress(Absender, Form)
            ' To.Add also accepts several recipients separated by commas in one string.
            .To.Add(Empfänger)
            .Subject = Betreff
            .Body = Nachrichtentext
            ' Option Compare Text makes these comparisons ignore case, so "HOCH" also selects
            ' High. A value that matches none of the checks leaves MailMessage at its default
            ' priority, Normal.
            If Priority = "Hoch" Or Priority = "hoch" Then .Priority = MailPriority.High
            If Priority = "Niedrig" Or Priority = "niedrig" Then .Priority = MailPriority.Low
            If Priority = "Normal" Or Priority = "normal" Then .Priority = MailPriority.Normal
            If Priority = "" Or Priority = "" Then .Priority = MailPriority.Normal
        End With

        Dim Gateway As New SmtpClient(Emailserver)
        ' Convert.ToInt16 fails for ports above 32767. For example, 40000 raises OverflowException
        ' and ends in FEHLER, while 25 passes unchanged.
        Gateway.Port = Convert.ToInt16(Port)
        Gateway.EnableSsl = ssl_aktiv

        ' Credentials are always set. With empty user name and password fields, the server is
        ' still offered an empty login.
        Gateway.Credentials = New System.Net.NetworkCredential(Username, Password)
        ' SmtpClient.Timeout counts milliseconds, so 15000 lets Send wait up to 15 seconds.
        Gateway.Timeout = Timeout

        ' Send is synchronous and blocks the calling thread, normally the UI thread, until the
        ' server answers or the timeout expires.
        Gateway.Send(Nachricht)
        Gateway.Dispose()
        Nachricht.Dispose()
        ' Image index 1 marks a successful test send. The error path sets index 2 on the same
        ' button.
        frmEinstellung.Button5.ImageIndex = 1
        ' Exit Sub is needed so a successful send does not run the failure message and the image
        ' change below.
        Exit Sub
FEHLER:
        MsgBox("Bitte überprüfen Sie die Emaileinstellung. Testemail konnte nicht an ----> " & Empfänger & " gesendet werden.", MsgBoxStyle.Information, "Testemail")
        frmEinstellung.Button5.ImageIndex = 2
        ' Both objects may still be Nothing if the error happened before they were created, hence
        ' the checks before Dispose.
        If Gateway IsNot Nothing Then Gateway.Dispose()
        If Nachricht IsNot Nothing Then Nachricht.Dispose()

    End Sub

    ''' <summary>
    ''' This is the same send sequence as Email, but the result is shown on frmEmail.Button5 instead
    ''' of frmEinstellung.Button5.
    ''' </summary>
    Public Sub Email_Test_Backupset(ByVal Absender As String, ByVal Form As String, ByVal Empfänger As String, ByVal Betreff As String, ByVal Nachrichtentext As String, ByVal Priority As String, ByVal Emailserver As String, ByVal Port As Integer, ByVal Timeout As Integer, ByVal Username As String, ByVal Password As String, ByVal ssl_aktiv As Boolean)
        On Error GoTo FEHLER
        Dim Nachricht As New MailMessage 'Email wird definiert..

        With Nachricht
            .From = New MailAddress(Absender, Form)
            .To.Add(Empfänger)
            .Subject = Betreff
            .Body = Nachrichtentext
            If Priority = "Hoch" Or Priority = "hoch" Then .Priority = MailPriority.High
            If Priority = "Niedrig" Or Priority = "niedrig" Then .Priority = MailPriority.Low
            If Priority = "Normal" Or Priority = "normal" Then .Priority = MailPriority.Normal
            If Priority = "" Or Priority = "" Then .Priority = MailPriority.Normal
        End With

        Dim Gateway As New SmtpClient(Emailserver)
        Gateway.Port = Convert.ToInt16(Port)
        Gateway.EnableSsl = ssl_aktiv

        Gateway.Credentials = New System.Net.NetworkCredential(Username, Password)
        Gateway.Timeout = Timeout

        Gateway.Send(Nachricht)
        Gateway.Dispose()
        Nachricht.Dispose()
        frmEmail.Button5.ImageIndex = 1
        Exit Sub
FEHLER:
        MsgBox("Bitte überprüfen Sie die Emaileinstellung. Testemail konnte nicht an ----> " & Empfänger & " gesendet werden.", MsgBoxStyle.Information, "Testemail")
        frmEmail.Button5.ImageIndex = 2
        If Gateway IsNot Nothing Then Gateway.Dispose()
        If Nachricht IsNot Nothing Then Nachricht.Dispose()

    End Sub

   

    ''' <summary>
    ''' This is the same send sequence as Email, but without any UI feedback. Success and failure
    ''' are both appended to a per-set log file in the startup folder, named after the set file
    ''' shown in frmBackup.Label6.
    ''' </summary>
    Public Sub Email_Sync_manuell(ByVal Absender As String, ByVal Form As String, ByVal Empfänger As String, ByVal Betreff As String, ByVal Nachrichtentext As String, ByVal Priority As String, ByVal Emailserver As String, ByVal Port As Integer, ByVal Timeout As Integer, ByVal Username As String, ByVal Password As String, ByVal ssl_aktiv As Boolean)
        On Error GoTo ErrorLabel
        Dim Nachricht As New MailMessage 'Email wird definiert..

        With Nachricht
            .From = New MailAddress(Absender, Form)
            .To.Add(Empfänger)
            .Subject = Betreff
            .Body = Nachrichtentext
            If Priority = "Hoch" Or Priority = "hoch" Then .Priority = MailPriority.High
            If Priority = "Niedrig" Or Priority = "niedrig" Then .Priority = MailPriority.Low
            If Priority = "Normal" Or Priority = "normal" Then .Priority = MailPriority.Normal
            If Priority = "" Or Priority = "" Then .Priority = MailPriority.Normal
        End With

        Dim Gateway As New SmtpClient(Emailserver)
        Gateway.Port = Convert.ToInt16(Port)
        Gateway.EnableSsl = ssl_aktiv

        Gateway.Credentials = New System.Net.NetworkCredential(Username, Password)
        Gateway.Timeout = Timeout

        Gateway.Send(Nachricht)
        Gateway.Dispose()
        Nachricht.Dispose()
        
        ' The log name is the label's file name without extension. A label of "C:\sets\daten.set"
        ' leads to log_daten.txt beside the executable.
        Dim sFile As String = IO.Path.GetFileNameWithoutExtension(frmBackup.Label6.Text)
        datei_schreiben(Application.StartupPath & "\log_" & sFile & ".txt", "Email gesendet: Email wurde erfolgreich gesendet; " & Empfänger)
        Exit Sub
ErrorLabel:
        Dim sFile12 As String = IO.Path.GetFileNameWithoutExtension(frmBackup.Label6.Text)
        ' Failure is only logged, so the user sees nothing during the run. The entry names both
        ' the recipient and the server, because either one can be the cause.
        datei_schreiben(Application.StartupPath & "\log_" & sFile12 & ".txt", "Fehler: Mindestens ein Email konnte nicht versendet werden, Empfänger falsch; " & Empfänger & " Oder Konfiguration mit dem  eingetragenen Emailserver ist falsch: " & Emailserver)
        If Gateway IsNot Nothing Then Gateway.Dispose()
        If Nachricht IsNot Nothing Then Nachricht.Dispose()

    End Sub


    ''' <summary>
    ''' This is the same logging variant as Email_Sync_manuell, but the log file name comes from
    ''' Parameter1 instead of a form label, so it does not depend on frmBackup.
    ''' </summary>
    Public Sub Email_Sync(ByVal Absender As String, ByVal Form As String, ByVal Empfänger As String, ByVal Betreff As String, ByVal Nachrichtentext As String, ByVal Priority As String, ByVal Emailserver As String, ByVal Port As Integer, ByVal Timeout As Integer, ByVal Username As String, ByVal Password As String, ByVal ssl_aktiv As Boolean)
        On Error GoTo ErrorLabel
        Dim Nachricht As New MailMessage 'Email wird definiert..

        With Nachricht
            .From = New MailAddress(Absender, Form)
            .To.Add(Empfänger)
            .Subject = Betreff
            .Body = Nachrichtentext
            If Priority = "Hoch" Or Priority = "hoch" Then .Priority = MailPriority.High
            If Priority = "Niedrig" Or Priority = "niedrig" Then .Priority = MailPriority.Low
            If Priority = "Normal" Or Priority = "normal" Then .Priority = MailPriority.Normal
            If Priority = "" Or Priority = "" Then .Priority = MailPriority.Normal
        End With

        Dim Gateway As New SmtpClient(Emailserver)
        Gateway.Port = Convert.ToInt16(Port)
        Gateway.EnableSsl = ssl_aktiv

        Gateway.Credentials = New System.Net.NetworkCredential(Username, Password)
        Gateway.Timeout = Timeout

        Gateway.Send(Nachricht)
        Gateway.Dispose()
        Nachricht.Dispose()
        ' If Parameter1 is empty, the name part is empty and the entry goes to "log_.txt".
        Dim sFile12 As String = IO.Path.GetFileNameWithoutExtension(Parameter1)
        datei_schreiben(Application.StartupPath & "\log_" & sFile12 & ".txt", "Email gesendet: Email wurde erfolgreich gesendet; " & Empfänger)
        Exit Sub
ErrorLabel:
        Dim sFile123 As String = IO.Path.GetFileNameWithoutExtension(Parameter1)
        datei_schreiben(Application.StartupPath & "\log_" & sFile123 & ".txt", "Fehler: Mindestens ein Email konnte nicht versendet werden, Empfänger falsch; " & Empfänger & " Oder Konfiguration mit dem  eingetragenen Emailserver ist falsch: " & Emailserver)
        If Gateway IsNot Nothing Then Gateway.Dispose()
        If Nachricht IsNot Nothing Then Nachricht.Dispose()

    End Sub

    ''' <summary>
    ''' This is the same logging variant again, this time using line_1_planer for the log file name.
    ''' That slot must be filled before the call, or the entry lands in "log_.txt".
    ''' </summary>
    Public Sub Email_SyncPlaner(ByVal Absender As String, ByVal Form As String, ByVal Empfänger As String, ByVal Betreff As String, ByVal Nachrichtentext As String, ByVal Priority As String, ByVal Emailserver As String, ByVal Port As Integer, ByVal Timeout As Integer, ByVal Username As String, ByVal Password As String, ByVal ssl_aktiv As Boolean)
        On Error GoTo ErrorLabel
        Dim Nachricht As New MailMessage 'Email wird definiert..

        With Nachricht
            .From = New MailAddress(Absender, Form)
            .To.Add(Empfänger)
            .Subject = Betreff
            .Body = Nachrichtentext
            If Priority = "Hoch" Or Priority = "hoch" Then .Priority = MailPriority.High
            If Priority = "Niedrig" Or Priority = "niedrig" Then .Priority = MailPriority.Low
            If Priority = "Normal" Or Priority = "normal" Then .Priority = MailPriority.Normal
            If Priority = "" Or Priority = "" Then .Priority = MailPriority.Normal
        End With

        Dim Gateway As New SmtpClient(Emailserver)
        Gateway.Port = Convert.ToInt16(Port)
        Gateway.EnableSsl = ssl_aktiv

        Gateway.Credentials = New System.Net.NetworkCredential(Username, Password)
        Gateway.Timeout = Timeout

        Gateway.Send(Nachricht)
        Gateway.Dispose()
        Nachricht.Dispose()
        Dim sFile As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
        datei_schreiben(Application.StartupPath & "\log_" & sFile & ".txt", "Email gesendet: Email wurde erfolgreich gesendet; " & Empfänger)
        Exit Sub
ErrorLabel:
        Dim sFile12 As String = IO.Path.GetFileNameWithoutExtension(line_1_planer)
        ' The failure entry goes to the same log file as a success, so one file holds the whole
        ' send history of that set.
        datei_schreiben(Application.StartupPath & "\log_" & sFile12 & ".txt", "Fehler: Mindestens ein Email konnte nicht versendet werden, Empfänger falsch; " & Empfänger & " Oder Konfiguration mit dem  eingetragenen Emailserver ist falsch: " & Emailserver)
        If Gateway IsNot Nothing Then Gateway.Dispose()
        If Nachricht IsNot Nothing Then Nachricht.Dispose()

    End Sub

   

End Module
