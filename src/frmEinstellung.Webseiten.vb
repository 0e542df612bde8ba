Partial Public Class frmEinstellung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the static web administration pages into the folder in line_43. index.html shows
    ''' host, IP addresses, memory, drives, backup sets and sync history. Each existing backup set
    ''' gets its own page, plus a log page when a log file exists, and an info page is written last.
    ''' frmWebserver is shown afterwards. The progress bar moves through 0, 20, 40, 50, 60, 90, 98
    ''' and 100.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' The bar is shown and reset to 0 at the start, so a run that follows an earlier one
        ' begins from an empty bar. It moves only through fixed steps, not in proportion to the
        ' number of backup sets. It is hidden again only at the very end of the method.
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0

        ' The same version text goes into the title and heading of every generated page.
        Dim getversion = String.Format("Version {0}", My.Application.Info.Version)
        ' This runs before the line_4x values are first used below, in file names and links.
        Call AppSetRead()

        ' 20 marks that the settings have been loaded. The next step, 40, is set only after every
        ' network adapter address has been written into index.html.
        ProgressBar1.Value = 20

        ' This one writer keeps index.html open for almost the whole method. The set pages and log
        ' pages are created and closed inside the loop with their own writers while it stays open,
        ' so index.html grows section by section as the other pages are produced.
        Dim file As System.IO.StreamWriter

        Dim filename As String
        ' line_43 is treated as a folder without a trailing separator. The same pattern builds
        ' every page name below, so index.html, the set pages, the log pages and the info page all
        ' land side by side in that folder. If the folder cannot be written, CreateText throws
        ' here, before any page exists.
        filename = line_43 + "\index.html"

        ' CreateText replaces any existing index.html. The file stays open until the close near
        ' the end, after the history list.
        file = System.IO.File.CreateText(filename)
        file.WriteLine("<HTML>")
        ' The title is the same on every page and ends with getversion. That value follows
        ' My.Application.Info.Version, so a new assembly version shows up in all pages without
        ' changes here.
        file.WriteLine("<HEAD><TITLE>GarvaVio Webadministration " & getversion & "</TITLE>")
        file.WriteLine("<style type=""text/css"">")
        file.WriteLine("<!--")
        file.WriteLine(".Stil1 {color: #FF0000}")
        file.WriteLine(".Stil2 {")
        file.WriteLine("	color: #666666;")
        file.WriteLine("	font-size: 12px;")
        file.WriteLine("}")
        file.WriteLine(".Stil4 {")
        file.WriteLine("	font-size: 36px")
        file.WriteLine("}")
        file.WriteLine(".Stil5 {font-size: 12px}")
        file.WriteLine("body {")
        file.WriteLine("	background-color: #400040;")
        file.WriteLine("}")
        file.WriteLine(".Stil6 {color: #FFFFFF}")
        file.WriteLine(".Stil7 {color: #FFFFFF; font-size: 12px; }")
        ' In index.html, Stil8 is the grey colour and Stil9 and Stil10 are the font rules. The
        ' set, log and info pages number these differently: Stil9 is grey there, and Stil10 and
        ' Stil11 are the font rules. The same class name therefore means a different style
        ' depending on the page.
        file.WriteLine(".Stil8 {color: #666666}")
        file.WriteLine(".Stil9 {font-family: Arial, Helvetica, sans-serif}")
        file.WriteLine(".Stil10 {font-family: Arial, Helvetica, sans-serif; color: #FFFFFF; }")
        file.WriteLine("-->")
        file.WriteLine("</style>")
        file.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1""></HEAD>")
        file.WriteLine("<BODY>")
        file.WriteLine("<p class=""Stil4""><span class=""Stil6"">SolviRel</span><span class=""Stil1"">2</span> <span class=""Stil6"">Webadministration <span class=""Stil5"">" & getversion & "</span></span></span></p>")
        ' The table has five columns, set by the five header cells below. Every later row keeps
        ' five cells, either a th and four td or a th, a td with colspan 3 and one td, so the
        ' layout stays aligned.
        file.WriteLine("<table width=""1238"" height=""90"" border=""0"">")
        file.WriteLine("  <tr>")
        ' The four header cells are fixed text with fixed targets, and no setting feeds them. The
        ' same four cells are repeated on every generated page, so a change to them must be made
        ' in each page builder in this method.
        file.WriteLine("    <th width=""153"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> im Internet </span><a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php""><span class=""Stil5"">&gt;&gt;</span></a></div></th>")
        file.WriteLine("    <th width=""179"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Suppor<span class=""Stil5"">t</span></span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
        file.WriteLine("    <th width=""166"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Nesw</span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
        file.WriteLine("    <th width=""620"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left"" class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Kontakt <a href=""https://www.samplesw.example/pages/startseite/kontakt.php"">&gt;&gt;</a></div></th>")
        file.WriteLine("    <th width=""46"" scope=""col"">&nbsp;</th>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        ' The file name in this link must match filename4 further down, which is built from the
        ' same "info_" prefix and My.Computer.Name.
        file.WriteLine("    <th scope=""row""><span class=""Stil10"">&lt;&lt; </span><span class=""Stil9""><a href=""http://" & line_44 & ":" & line_42 & "/" & line_41 & "/info_" & My.Computer.Name & ".html"" class=""Stil6"">Server Info</a><span class=""Stil6""> &gt;&gt;</span></th>")
        ' The Server Info row fills only its first cell. The four empty cells keep the five-column
        ' grid intact.
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        ' Each section of index.html follows the same pattern: a heading row with the section
        ' title, then a row whose colspan 3 cell opens a list that code fills, then a spacer row
        ' of empty cells.
        file.WriteLine("    <td><span class=""Stil10"">Hostname und IP-Adresse(n):</span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td colspan=""3""><ul class=""Stil10"">")
        ' The computer name heads the address list. The same My.Computer.Name value also names the
        ' info page, so the link and the file both depend on it.
        file.WriteLine("      <li class=""Stil6"">" & My.Computer.Name & "</li>")
        ' This inner list receives one item per adapter. It is closed together with the outer list
        ' once the adapter loop ends.
        file.WriteLine("        <ul>")

        ' Only adapters with IP enabled are returned, so disabled or unbound adapters add no
        ' entries.
        Dim searcher As New _
            System.Management.ManagementObjectSearcher( _
                "SELECT * FROM Win32_NetworkAdapterConfiguration " & _
                "WHERE IPEnabled = True")

        ' Get runs the WMI query synchronously on the UI thread, so the form does not respond
        ' while the adapters are enumerated.
        Dim queryCollection As _
            System.Management.ManagementObjectCollection = _
            searcher.Get()

        Dim ip(1) As String

        Dim m As System.Management.ManagementObject
        ' Each ManagementObject is one adapter configuration. The items appear in the order WMI
        ' returns them, not sorted by name or address.
        For Each m In queryCollection
            ' IPAddress comes back as a string array per adapter, and only its first entry is
            ' listed. The cast replaces the array declared above, so that declared size has no
            ' effect.
            ip = CType(m.GetPropertyValue("IPAddress"), String())
            ' The li is written without a closing tag, which HTML allows: the next li or the
            ' closing ul ends it. Exactly one item is written per adapter.
            file.WriteLine("          <li>" & ip(0))
        Next

        ' 40 marks the end of the address list. The memory section that follows needs no loop, so
        ' the next step comes only after the drive list.
        ProgressBar1.Value = 40
        file.WriteLine("        </ul>")
        file.WriteLine("    </ul></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td>&nbsp;</td>")
        file.WriteLine("    <td>&nbsp;</td>")
        file.WriteLine("    <td>&nbsp;</td>")
        file.WriteLine("    <td>&nbsp;</td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td><span class=""Stil10"">Arbeitsspeicher:</span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        ' Both memory figures are read once, when their line runs. The page is a snapshot from the
        ' moment it was built and does not change until the pages are generated again.
        file.WriteLine("    <td colspan=""3""><ul class=""Stil9"">")
        ' AvailablePhysicalMemory is an unsigned byte count, and dividing by 1024 twice gives Mb
        ' as a Double. For example, 1610612736 bytes shows as 1536 Mb, and values that are not
        ' whole Mb show decimals.
        file.WriteLine("      <li class=""Stil6"">Freier Arbeitsspeicher: " & My.Computer.Info.AvailablePhysicalMemory & " Byte / " & My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024 & " Mb</li>")
        ' Total memory uses the same conversion as the free memory line. For example, 8589934592
        ' bytes gives 8192 Mb. 8000000000 bytes gives 7629.39453125 Mb, written with the culture's
        ' decimal separator.
        file.WriteLine("      <li class=""Stil6"">Gesammter Arbeitsspeicher: " & My.Computer.Info.TotalPhysicalMemory & " Byte / " & My.Computer.Info.TotalPhysicalMemory / 1024 / 1024 & " Mb</li>")
        file.WriteLine("    </ul></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td><span class=""Stil10"">Alle Laufwerke:</span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td colspan=""3""><ul class=""Stil9"">")

        ' My.Computer.FileSystem.Drives returns every logical drive, including removable and
        ' network drives. The ready test inside the loop decides which of them appear on the page.
        Dim drive As IO.DriveInfo
        For Each drive In My.Computer.FileSystem.Drives
            ' DriveInfo throws IOException on VolumeLabel, DriveFormat and the size properties
            ' when a drive is not ready, such as an empty card reader or an optical drive with no
            ' disc. Skipping those drives keeps the loop running.
            If drive.IsReady = True Then
                ' TotalSize and TotalFreeSpace are Long, and / gives a Double, so the Mb and Gb
                ' figures can be fractional and are printed with the current culture's decimal
                ' separator. For example, 2147483648 bytes shows as 2048 Mb and 2 Gb.
                file.WriteLine("      <li class=""Stil6"">(Name: " & drive.Name & ")  (Bezeichnung: " & drive.VolumeLabel & ")  (Format: " & drive.DriveFormat & ")  (Kapazität: " & drive.TotalSize & " Byte / " & drive.TotalSize / 1024 / 1024 & " Mb / " & drive.TotalSize / 1024 / 1024 / 1024 & " Gb)  (Freier Speicher: " & drive.TotalFreeSpace & " Byte / " & drive.TotalFreeSpace / 1024 / 1024 & " Mb / " & drive.TotalFreeSpace / 1024 / 1024 / 1024 & " Gb)</li>")
            End If
        Next

        ' 50 follows the drive list. Between here and 90 the bar moves only once more, to 60,
        ' however many backup sets are processed.
        ProgressBar1.Value = 50
        file.WriteLine("    </ul></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td><span class=""Stil10"">Backupset:</span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        ' This list is filled inside the set loop and closed after it, before the history section
        ' starts.
        file.WriteLine("    <td colspan=""3""><ul class=""Stil9"">")


        ' x is only the set index. The For loop sets it to 0 before its first use, so the initial
        ' -1 is never read.
        Dim x As Integer = -1
        ' strline and strseite are reused by the job list, the log page and the history list. Each
        ' section overwrites them before use, so nothing carries over from one section to the
        ' next.
        Dim strline() As String
        Dim strseite() As String

        Dim filename1 As String
        ' filename1 and file1 are reused for every set. Each pass creates, fills and closes its
        ' own page before moving to the next set, so at most one set page is open at a time.
        Dim file1 As System.IO.StreamWriter

        ' The outer Try covers the whole set loop. An exception that escapes the inner handlers
        ' ends the loop at that set, for example when a page cannot be created in line_43. Sets
        ' processed before it keep their index entries and their pages.
        Try
            ' Each item names a backup set file that is looked up in Application.StartupPath.
            For x = 0 To (frmStartmenu.FileListBox1.Items.Count - 1) 'max. Anzahl der FileListBox1


                ' This base name ties four files together. For an item Set1 with any extension it
                ' gives Set1.html, log_Set1.txt, log_Set1.html and Config_Set1.set. Renaming any
                ' one of these breaks the links or the lookups.
                Dim strsw As String = System.IO.Path.GetFileNameWithoutExtension(frmStartmenu.FileListBox1.Items(x))

                ' A list entry whose file is missing from the startup folder gets no index entry
                ' and no pages.
                If System.IO.File.Exists(Application.StartupPath & "\" & frmStartmenu.FileListBox1.Items(x)) = True Then

                    ' The link text is the full list entry including its extension, while the
                    ' target uses the base name strsw. The address is built from http, line_44, a
                    ' colon, line_42, a slash, line_41, a slash, and then strsw with .html, so for
                    ' Set1.txt the target ends in Set1.html.
                    file.WriteLine("      <li class=""Stil6""><a href=""http://" & line_44 & ":" & line_42 & "/" & line_41 & "/" & strsw & ".html"" class=""Stil6"">" & frmStartmenu.FileListBox1.Items(x) & "</a> &gt;&gt;</li>")
                    ' The inner list is opened for every set even when no log exists. A set
                    ' without a log therefore shows an empty sub list under its entry.
                    file.WriteLine("        <ul>")

                    ' This must use the same test as the one that writes log_<strsw>.html further
                    ' down, or the index links to a page that was never written.
                    If System.IO.File.Exists(Application.StartupPath & "\" & "log_" & strsw & ".txt") = True Then
                        file.WriteLine("          <li><a href=""http://" & line_44 & ":" & line_42 & "/" & line_41 & "/" & "log_" & strsw & ".html"" class=""Stil6"">Synchronisationsprotokoll</a> &gt;&gt;</li>")
                    End If

                    file.WriteLine("        </ul>")
                    ' These two lines close the inner list and the set's item. Each set thus adds
                    ' a balanced block to index.html whether or not the log item was written.
                    file.WriteLine("      </li>")

                    ' CreateText replaces an existing page of the same name on every run.
                    filename1 = line_43 + "\" & strsw & ".html"

                    ' The set page is created right after its index entry, inside the same
                    ' existence test, so a set gets a page exactly when it gets an entry.
                    file1 = System.IO.File.CreateText(filename1)
                    file1.WriteLine("")
                    ' Only the set pages begin with two empty lines before the HTML tag. The
                    ' index, log and info pages start with the tag directly.
                    file1.WriteLine("")
                    file1.WriteLine("<HTML>")
                    file1.WriteLine("<HEAD><TITLE>GarvaVio Webadministration " & getversion & "</TITLE>")
                    file1.WriteLine("<style type=""text/css"">")
                    file1.WriteLine("<!--")
                    file1.WriteLine(".Stil1 {color: #FF0000}")
                    file1.WriteLine(".Stil2 {")
                    file1.WriteLine("	color: #666666;")
                    file1.WriteLine("	font-size: 12px;")
                    file1.WriteLine("}")
                    file1.WriteLine(".Stil4 {")
                    file1.WriteLine("	font-size: 36px")
                    file1.WriteLine("}")
                    file1.WriteLine(".Stil5 {font-size: 12px}")
                    file1.WriteLine("body {")
                    file1.WriteLine("	background-color: #400040;")
                    file1.WriteLine("}")
                    file1.WriteLine(".Stil6 {color: #FFFFFF}")
                    file1.WriteLine(".Stil7 {color: #FFFFFF; font-size: 12px; }")
                    ' This block of class definitions is shared unchanged by the set, log and info
                    ' pages. Only index.html uses its own numbering.
                    file1.WriteLine(".Stil9 {color: #666666}")
                    file1.WriteLine(".Stil10 {font-family: Arial, Helvetica, sans-serif}")
                    file1.WriteLine(".Stil11 {color: #FFFFFF; font-family: Arial, Helvetica, sans-serif; }")
                    file1.WriteLine("-->")
                    file1.WriteLine("</style>")
                    file1.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1""></HEAD>")
                    file1.WriteLine("<BODY>")
                    file1.WriteLine("<p class=""Stil4""><span class=""Stil6"">SolviRel</span><span class=""Stil1"">2</span> <span class=""Stil6"">Webadministration <span class=""Stil5"">" & getversion & "</span></span></span></p>")
                    file1.WriteLine("<table width=""1238"" height=""90"" border=""0"">")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th width=""153"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> im Internet </span><a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php""><span class=""Stil5"">&gt;&gt;</span></a></div></th>")
                    file1.WriteLine("    <th width=""179"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Suppor<span class=""Stil5"">t</span></span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
                    file1.WriteLine("    <th width=""166"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Nesw</span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
                    file1.WriteLine("    <th width=""620"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left"" class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Kontakt <a href=""https://www.samplesw.example/pages/startseite/kontakt.php"">&gt;&gt;</a></div></th>")
                    file1.WriteLine("    <th width=""46"" scope=""col"">&nbsp;</th>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    ' The back link is an absolute http address built from line_44, line_42 and
                    ' line_41 rather than a relative path. It points to the served index.html even
                    ' when the page is opened straight from line_43.
                    file1.WriteLine("    <th scope=""row""><span class=""Stil11"">&lt;&lt;</span> <span class=""Stil10""><span class=""Stil10""><a href=""http://" & line_44 & ":" & line_42 & "/" & line_41 & "/" & "index.html"" class=""Stil6"">Startseite</a> <span class=""Stil6"">&gt;&gt;</span></span></th>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
                    file1.WriteLine("    <td colspan=""3""><span class=""Stil11"">Alle Auftraege im Backupset</span></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
                    ' The ordered list numbers the jobs itself, so each item carries only the
                    ' marker and the three fields.
                    file1.WriteLine("    <td colspan=""3"" bordercolor=""#FFFFFF""><ol class=""Stil11"">")

                    ' A job line with fewer than four fields throws here. The Catch drops the
                    ' remaining jobs of this set only, and the page is still completed and closed
                    ' below.
                    Try
                        ' This repeats the outer existence check through
                        ' My.Computer.FileSystem.FileExists. It makes a difference only if the set
                        ' file disappears between the two checks.
                        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & frmStartmenu.FileListBox1.Items(x)) = True Then

                            ' The set file is re-read here for its job lines. The existence check
                            ' above was made for the index entry.
                            strseite = System.IO.File.ReadAllLines(Application.StartupPath & "\" & frmStartmenu.FileListBox1.Items(x))

                            Dim y As Integer
                            ' An empty file gives an empty array with UBound -1, so the loop body
                            ' does not run and the job list stays empty.
                            For y = 0 To UBound(strseite)
                                ' Each job line is split on ";" and needs at least four fields.
                                ' Field 3 must be exactly "False" to show (o), and any other
                                ' value, including "false", shows (x). The output order is 1, 0,
                                ' 2, so "A;B;C;False" becomes " (o) B  A  C ".
                                strline = Split(strseite(y), ";")
                                If strline(3) = "False" Then
                                    ' The two spaces between fields come straight from the
                                    ' concatenation. HTML collapses them to single spaces when the
                                    ' page is displayed.
                                    file1.WriteLine("      <li> (o) " & strline(1) & "  " & strline(0) & "  " & strline(2) & " </li>")

                                Else
                                    file1.WriteLine("      <li> (x) " & strline(1) & "  " & strline(0) & "  " & strline(2) & " </li>")
                                End If
                            Next
                        End If
                    Catch ex As Exception

                    End Try

                    ' This is set to the same value for every backup set, so the bar does not
                    ' advance from one set to the next.
                    ProgressBar1.Value = 60
                    ' The remaining sections follow in a fixed order: e-mail notification,
                    ' synchronisation settings, filter settings, then archiving.
                    file1.WriteLine("    </ol></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td colspan=""3""><span class=""Stil11"">Emailbenachrichtigung</span></td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td colspan=""3""><ul class=""Stil11"">")


                    ' All values come by position: each ReadLine takes the next line of
                    ' Config_<strsw>.set, and 33 lines are read in all. Inserting a line in that
                    ' file shifts every later value by one. For instance, the filter flag would
                    ' then read the line that held the recycle bin flag.
                    Dim strExport As String
                    Dim strControle As String

                    Dim strReserve As String
                    Dim subCre0 As String
                    Dim subCre As String
                    Dim subCre2 As String
                    Dim subCre3 As String
                    Dim subCre4 As String
                    Dim subCre5 As String
                    Dim subCre6 As String
                    Dim subCre7 As String
                    ' strEmpf to strEmpf13 are thirteen recipient slots that follow the seven
                    ' subCre slots. Together they give twenty possible recipients per set.
                    Dim strEmpf As String
                    Dim strEmpf2 As String
                    Dim strEmpf3 As String
                    Dim strEmpf4 As String
                    Dim strEmpf5 As String
                    Dim strEmpf6 As String
                    Dim strEmpf7 As String
                    Dim strEmpf8 As String
                    Dim strEmpf9 As String
                    Dim strEmpf10 As String
                    Dim strEmpf11 As String
                    Dim strEmpf12 As String
                    Dim strEmpf13 As String
                    ' The last nine variables are flags. Each holds a whole config line and is
                    ' compared with "True" below, never parsed as a Boolean.
                    Dim strSyncNeuer As String
                    Dim strSyncGleich As String
                    Dim strSyncImmer As String
                    Dim strPapierkorb As String
                    Dim strFilter As String
                    Dim strEmpfuebert As String
                    Dim strEmpfaktive As String
                    Dim strEmpfgeloesch As String
                    Dim strEmpfveraend As String

                    Dim filename3 As String
                    ' The config is read from the program folder, while the page that shows it is
                    ' written to line_43.
                    filename3 = Application.StartupPath & "\Config_" & strsw & ".set"

                    ' File3 is either a reader on the config file or a reader on an empty
                    ' MemoryStream. Both are read the same way, so the code below follows a single
                    ' path.
                    Dim File3 As System.IO.StreamReader
                    ' If Config_<strsw>.set is missing, an empty reader is used, so every value
                    ' below reads as Nothing and the page is still completed and closed.
                    If System.IO.File.Exists(filename3) = True Then
                        ' Without an encoding argument, this StreamReader detects a byte order
                        ' mark and otherwise decodes as UTF-8. The set file reading in frmBackup
                        ' passes Encoding.Default instead.
                        File3 = New System.IO.StreamReader(filename3)
                    Else
                        File3 = New System.IO.StreamReader(New System.IO.MemoryStream())
                    End If
                    ' The first three config lines are the enable flag, the subject and the
                    ' message text. subCre6 holds the message text even though its name sits among
                    ' the recipient variables. The fourth line goes into strReserve.
                    strExport = File3.ReadLine() 'Email aktivieren
                    strControle = File3.ReadLine() 'Betreff
                    subCre6 = File3.ReadLine() 'Nachrichtentext
                    strReserve = File3.ReadLine()
                    subCre = File3.ReadLine()
                    subCre0 = File3.ReadLine()
                    subCre2 = File3.ReadLine()
                    subCre3 = File3.ReadLine()
                    subCre4 = File3.ReadLine()
                    subCre5 = File3.ReadLine()
                    subCre7 = File3.ReadLine()
                    strEmpf = File3.ReadLine()
                    strEmpf2 = File3.ReadLine()
                    strEmpf3 = File3.ReadLine()
                    strEmpf4 = File3.ReadLine()
                    strEmpf5 = File3.ReadLine()
                    strEmpf6 = File3.ReadLine()
                    strEmpf7 = File3.ReadLine()
                    strEmpf8 = File3.ReadLine()
                    strEmpf9 = File3.ReadLine()
                    strEmpf10 = File3.ReadLine()
                    strEmpf11 = File3.ReadLine()
                    strEmpf12 = File3.ReadLine()
                    strEmpf13 = File3.ReadLine()
                    strSyncNeuer = File3.ReadLine() 'Zieldatei überschreiben wenn Quelldatei neuer
                    strSyncGleich = File3.ReadLine() 'Zieldatei überschreiben ausser bei gleichem Änderungsdatum
                    strSyncImmer = File3.ReadLine() 'Zieldatei immer überschreiben
                    strPapierkorb = File3.ReadLine() 'Daten in Papierkorb verschieben
                    strFilter = File3.ReadLine() 'Filter aktivieren
                    strEmpfuebert = File3.ReadLine() 'Filter für alle Dateien anwenden
                    strEmpfaktive = File3.ReadLine() 'Filter nur auf neue Dateien anwenden
                    strEmpfveraend = File3.ReadLine() 'Filter nur auf bestehende Dateien anwenden
                    strEmpfgeloesch = File3.ReadLine() 'Filter auch bei Bereinigung anwenden
                    ' The reader is closed before any of the values are used, so the config file
                    ' is not held open while the page is written.
                    File3.Close()

                    ' Only the exact text "True" counts as enabled. Any other value, or a missing
                    ' line, shows (o). The same rule applies to every flag below.
                    If strExport = "True" Then
                        file1.WriteLine("      <li>aktiviert: (x)</li>")
                    Else
                        file1.WriteLine("      <li>aktiviert: (o)</li>")
                    End If
                    ' Subject and message text are written as read. If the config has fewer lines,
                    ' ReadLine returns Nothing and concatenation turns it into an empty string, so
                    ' the item shows only its label.
                    file1.WriteLine("      <li>Betreff: " & strControle & "</li>")
                    file1.WriteLine("      <li>Nachrichtentext: " & subCre6 & "</li>")
                    ' The recipient item stays open around its inner list. It is closed after the
                    ' last recipient, together with the e-mail list.
                    file1.WriteLine("      <li>Empfaengerliste")
                    file1.WriteLine("        <ul>")
                    ' ReadLine returns Nothing past the end of the file, and VB's string = treats
                    ' Nothing as "", so short config files and blank slots are both skipped here.
                    ' Recipients appear in file order: subCre, subCre0, subCre2 to subCre5,
                    ' subCre7, then strEmpf to strEmpf13.
                    If subCre = "" Then
                    Else
                        file1.WriteLine("          <li>" & subCre & "</li>")
                    End If
                    If subCre0 = "" Then
                    Else
                        file1.WriteLine("          <li>" & subCre0 & "</li>")
                    End If
                    If subCre2 = "" Then
                    Else
                        file1.WriteLine("          <li>" & subCre2 & "</li>")
                    End If
                    If subCre3 = "" Then
                    Else
                        file1.WriteLine("          <li>" & subCre3 & "</li>")
                    End If
                    If subCre4 = "" Then
                    Else
                        file1.WriteLine("          <li>" & subCre4 & "</li>")
                    End If
                    If subCre5 = "" Then
                    Else
                        file1.WriteLine("          <li>" & subCre5 & "</li>")
                    End If
                    If subCre7 = "" Then
                    Else
                        file1.WriteLine("          <li>" & subCre7 & "</li>")
                    End If
                    ' A slot holding only spaces is not equal to "" and is still listed, as an
                    ' item that looks blank. The strEmpf slots follow the same rule as the subCre
                    ' slots above.
                    If strEmpf = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf & "</li>")
                    End If
                    If strEmpf2 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf2 & "</li>")
                    End If
                    If strEmpf3 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf3 & "</li>")
                    End If
                    If strEmpf4 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf4 & "</li>")
                    End If
                    If strEmpf5 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf5 & "</li>")
                    End If
                    If strEmpf6 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf6 & "</li>")
                    End If
                    If strEmpf7 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf7 & "</li>")
                    End If
                    If strEmpf8 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf8 & "</li>")
                    End If
                    If strEmpf9 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf9 & "</li>")
                    End If
                    If strEmpf10 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf10 & "</li>")
                    End If
                    If strEmpf11 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf11 & "</li>")
                    End If
                    If strEmpf12 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf12 & "</li>")
                    End If
                    If strEmpf13 = "" Then
                    Else
                        file1.WriteLine("          <li>" & strEmpf13 & "</li>")
                    End If
                    file1.WriteLine("        </ul>")
                    file1.WriteLine("      </li>")
                    file1.WriteLine("    </ul></td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td colspan=""3"" class=""Stil11"">Synchronisationseinstellungen</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    ' The recycle bin line below always adds one item, so this list holds one to
                    ' four items in total.
                    file1.WriteLine("    <td colspan=""3"" class=""Stil11""><ul>")
                    ' The three overwrite options are checked independently. If several are "True"
                    ' all of them are listed, and if none is, the list stays empty.
                    If strSyncNeuer = "True" Then
                        file1.WriteLine("      <li>Zieldatei &uuml;berschreiben wenn das &Auml;nderungsdatum der Quelldatei neuer ist.</li>")

                    End If
                    If strSyncGleich = "True" Then
                        file1.WriteLine("      <li>Zieldatei &uuml;berschreiben ausser wenn das &Auml;nderungsdatum der Quelldatei und Zieldatei gleich sind.</li>")

                    End If
                    If strSyncImmer = "True" Then
                        file1.WriteLine("      <li>Zieldatei immer &uuml;berschreiben.</li>")
                    End If
                    ' Any value other than "True", including a missing line, gets the
                    ' non-recoverable wording.
                    If strPapierkorb = "True" Then
                        file1.WriteLine("      <li>Daten werden in den Papierkorb verschoben (Gilt nicht f&uuml;r Wechselmedien).</li>")
                    Else
                        file1.WriteLine("      <li>Daten werden nicht in den Papierkorb verschoben und k&ouml;nnen nicht wiederhergestellt werden.</li>")
                    End If
                    file1.WriteLine("    </ul></td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td colspan=""3"" class=""Stil11"">Filtereinstellungen</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td colspan=""3"" class=""Stil11""><ul>")
                    ' The scope and cleanup options are listed only while the filter flag is
                    ' "True". Otherwise their stored values are not shown.
                    If strFilter = "True" Then
                        file1.WriteLine("      <li>(x) Filter aktiviert</li>")
                        ' The three scope options are separate Ifs, so none, one or several of
                        ' them are listed. The cleanup option always gives exactly one line,
                        ' either its enabled or its disabled wording. An enabled filter therefore
                        ' shows two to five items.
                        If strEmpfuebert = "True" Then
                            file1.WriteLine("      <li>Filter auf alle Dateien anwenden (Standard)</li>")
                        End If
                        If strEmpfaktive = "True" Then
                            file1.WriteLine("      <li>Filter auf neue Dateien anwenden (Nur Dateien die neu kopiert werden)</li>")
                        End If
                        If strEmpfveraend = "True" Then
                            file1.WriteLine("      <li>Filter auf bestehende Dateien anwenden (Nur Dateien die &uuml;berschrieben werden)</li>")
                        End If
                        If strEmpfgeloesch = "True" Then
                            file1.WriteLine("      <li>Filter auch bei Bereinigung anwenden (Standard)</li>")
                        Else
                            file1.WriteLine("      <li>Filter nicht bei Bereinigung anwenden (Filter wird bei Dateien die gel&ouml;scht werden nicht angewendet)</li>")
                        End If
                    Else
                        ' When the filter is off, this single item is the only content of the
                        ' list.
                        file1.WriteLine("      <li>(0) Filter aktiviert</li>")
                    End If

                    file1.WriteLine("    </ul></td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td colspan=""3"" class=""Stil11"">Archivierung</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row"">&nbsp;</th>")
                    file1.WriteLine("    <td colspan=""3"" class=""Stil11""><ul>")
                    ' This section is written the same way for every set. No config value feeds
                    ' it.
                    file1.WriteLine("      <li>(x) Archivierung aktiv</li>")
                    file1.WriteLine("      <li>Synchronisation wird abgebrochen wenn Passwort nicht &uuml;bereinstimmt</li>")
                    file1.WriteLine("    </ul></td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    file1.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("    <td><span class=""Stil10""></span></td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("  <tr>")
                    ' The footer row closes every page. The index footer nests its spans
                    ' differently, but all four footers show the same text and target, so a change
                    ' has to be made in each of them.
                    file1.WriteLine("<th bgcolor=""#FFFFFF"" scope=""row""><div align=""left"" class=""Stil7""><span class=""Stil9""><span class=""Stil8"">Sample-</span><span class=""Stil1"">SW</span><span class=""Stil9"">Works&copy; </span><a href=""http://www.samplesw.example/"">&gt;&gt;&gt;&gt;</a></div></th>")
                    file1.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
                    file1.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
                    file1.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
                    file1.WriteLine("    <td>&nbsp;</td>")
                    file1.WriteLine("  </tr>")
                    file1.WriteLine("</table>")
                    file1.WriteLine("<p>&nbsp;</p>")
                    file1.WriteLine("</BODY>")
                    file1.WriteLine("</HTML>")
                    ' The set page is closed before the log page for the same set is opened.
                    file1.Close()

                    ' The log page is only written when the log exists. Nothing here removes a
                    ' log_<strsw>.html left in line_43 by an earlier run.
                    If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "log_" & strsw & ".txt") = True Then

                        Dim filename2 As String
                        ' For Set1 this gives line_43\log_Set1.html, the page that the log item in
                        ' the index points to.
                        filename2 = line_43 + "\" & "log_" & strsw & ".html"

                        Dim file2 As System.IO.StreamWriter
                        ' CreateText replaces the previous log page, so each run shows the log as
                        ' it is now instead of adding to an older page.
                        file2 = System.IO.File.CreateText(filename2)

                        file2.WriteLine("<HTML>")
                        file2.WriteLine("<HEAD><TITLE>GarvaVio Webadministration " & getversion & "</TITLE>")
                        file2.WriteLine("<style type=""text/css"">")
                        file2.WriteLine("<!--")
                        file2.WriteLine(".Stil1 {color: #FF0000}")
                        file2.WriteLine(".Stil2 {")
                        file2.WriteLine("	color: #666666;")
                        file2.WriteLine("	font-size: 12px;")
                        file2.WriteLine("}")
                        file2.WriteLine(".Stil4 {")
                        file2.WriteLine("	font-size: 36px")
                        file2.WriteLine("}")
                        file2.WriteLine(".Stil5 {font-size: 12px}")
                        file2.WriteLine("body {")
                        file2.WriteLine("	background-color: #400040;")
                        file2.WriteLine("}")
                        file2.WriteLine(".Stil6 {color: #FFFFFF}")
                        file2.WriteLine(".Stil7 {color: #FFFFFF; font-size: 12px; }")
                        file2.WriteLine(".Stil9 {color: #666666}")
                        file2.WriteLine(".Stil10 {font-family: Arial, Helvetica, sans-serif}")
                        file2.WriteLine(".Stil11 {color: #FFFFFF; font-family: Arial, Helvetica, sans-serif; }")
                        file2.WriteLine("-->")
                        file2.WriteLine("</style>")
                        file2.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1""></HEAD>")
                        file2.WriteLine("<BODY>")
                        file2.WriteLine("<p class=""Stil4""><span class=""Stil6"">SolviRel</span><span class=""Stil1"">2</span> <span class=""Stil6"">Webadministration <span class=""Stil5"">" & getversion & "</span></span></span></p>")
                        ' The log page uses a wider table than the other pages, with a 1555 column
                        ' for the log lines.
                        file2.WriteLine("<table width=""2125"" height=""90"" border=""0"">")
                        file2.WriteLine("  <tr>")
                        ' The first three header cells are 176 wide here, instead of 153, 179 and
                        ' 166 on the other pages.
                        file2.WriteLine("    <th width=""176"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> im Internet </span><a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php""><span class=""Stil5"">&gt;&gt;</span></a></div></th>")
                        file2.WriteLine("    <th width=""176"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Suppor<span class=""Stil5"">t</span></span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
                        file2.WriteLine("    <th width=""176"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Nesw</span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
                        file2.WriteLine("    <th width=""1555"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left"" class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Kontakt <a href=""https://www.samplesw.example/pages/startseite/kontakt.php"">&gt;&gt;</a></div></th>")
                        file2.WriteLine("    <th width=""20"" scope=""col"">&nbsp;</th>")
                        file2.WriteLine("  </tr>")
                        file2.WriteLine("  <tr>")
                        ' The back link is built the same way as on the set page, from line_44,
                        ' line_42 and line_41.
                        file2.WriteLine("    <th scope=""row""><span class=""Stil11"">&lt;&lt;</span> <span class=""Stil10""><a href=""http://" & line_44 & ":" & line_42 & "/" & line_41 & "/" & "index.html"" class=""Stil6"">Startseite</a> <span class=""Stil6"">&gt;&gt;</span></th>")
                        file2.WriteLine("    <td colspan=""3""><span class=""Stil10""></span></td>")
                        file2.WriteLine("    <td><span class=""Stil10""></span></td>")
                        file2.WriteLine("  </tr>")
                        file2.WriteLine("  <tr>")
                        file2.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
                        file2.WriteLine("    <td colspan=""3""><span class=""Stil10""></span></td>")
                        file2.WriteLine("    <td><span class=""Stil10""></span></td>")
                        file2.WriteLine("  </tr>")
                        file2.WriteLine("  <tr>")
                        file2.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
                        file2.WriteLine("    <td colspan=""3"" bordercolor=""#FFFFFF""><ol class=""Stil11"">")

                        ' A read failure on the log leaves a partial list, but the closing markup
                        ' below is still written.
                        Try
                            ' The log was already tested for existence just above. This second
                            ' test matters only if the file disappears in between.
                            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "log_" & strsw & ".txt") = True Then

                                ' Every log line becomes one numbered list item, in file order.
                                strseite = System.IO.File.ReadAllLines(Application.StartupPath & "\" & "log_" & strsw & ".txt")

                                Dim y As Integer
                                ' An empty log gives an array with UBound -1, so the page is
                                ' written with an empty list.
                                For y = 0 To UBound(strseite)

                                    ' Each log line becomes its own item exactly as read, without
                                    ' trimming. A blank log line gives an empty numbered item.
                                    file2.WriteLine("      <li>" & strseite(y) & "</li>")

                                Next
                            End If
                        Catch ex As Exception

                        End Try

                        file2.WriteLine("    </ol></td>")
                        file2.WriteLine("    <td><span class=""Stil10""></span></td>")
                        file2.WriteLine("  </tr>")
                        file2.WriteLine("  <tr>")
                        file2.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
                        file2.WriteLine("    <td><span class=""Stil10""></span></td>")
                        file2.WriteLine("    <td><span class=""Stil10""></span></td>")
                        file2.WriteLine("    <td><span class=""Stil10""></span></td>")
                        file2.WriteLine("    <td><span class=""Stil10""></span></td>")
                        file2.WriteLine("  </tr>")
                        file2.WriteLine("  <tr>")
                        file2.WriteLine("<th bgcolor=""#FFFFFF"" scope=""row""><div align=""left"" class=""Stil7""><span class=""Stil9""><span class=""Stil8"">Sample-</span><span class=""Stil1"">SW</span><span class=""Stil9"">Works&copy; </span><a href=""http://www.samplesw.example/"">&gt;&gt;&gt;&gt;</a></div></th>")
                        file2.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
                        file2.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
                        file2.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
                        file2.WriteLine("    <td>&nbsp;</td>")
                        file2.WriteLine("  </tr>")
                        file2.WriteLine("</table>")
                        file2.WriteLine("<p>&nbsp;</p>")
                        file2.WriteLine("</BODY>")
                        file2.WriteLine("</HTML>")
                        ' The log page is closed inside its If, so no writer from this set is
                        ' still open when the next set begins.
                        file2.Close()
                    End If
                End If

            Next
        Catch ex As Exception

        End Try

        ' This point is reached both after a normal loop and after the outer Catch, so the rest of
        ' index.html is always written once the loop has started.
        ProgressBar1.Value = 90
        ' This closes the backup set list opened before the loop. The history section follows in
        ' the same index.html.
        file.WriteLine("    </ul></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td><span class=""Stil10"">Verlaufsprotokoll:</span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("    <th scope=""row""><span class=""Stil9""></span></th>")
        file.WriteLine("    <td colspan=""3""><ul class=""Stil9"">")

        ' This list goes into index.html itself, not into a separate page.
        Try
            ' If sync_verlauf.txt is missing from the startup folder, the history list stays
            ' empty.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "sync_verlauf.txt") = True Then

                ' strline and strseite swap roles here compared with the job loop. strline holds
                ' the file lines and strseite holds the fields of one line.
                strline = System.IO.File.ReadAllLines(Application.StartupPath & "\" & "sync_verlauf.txt")


                Dim y As Integer
                ' Each history line must split into at least eight ";" fields. A shorter line
                ' throws, and the Catch stops the list at that line while index.html is still
                ' closed normally.
                For y = 0 To UBound(strline)

                    ' Split has no limit, so a line with more than eight fields is split fully and
                    ' only the first eight are shown. For "a;b;c;d;e;f;g;h;i", the item reads "a /
                    ' b / c / d / e / f / g / h" after its number, and i is dropped.
                    strseite = Split(strline(y), ";")
                    ' Entries are numbered from 0 using the loop index.
                    file.WriteLine("      <li class=""Stil6"">" & y & ": " & strseite(0) & " / " & strseite(1) & " / " & strseite(2) & " / " & strseite(3) & " / " & strseite(4) & " / " & strseite(5) & " / " & strseite(6) & " / " & strseite(7) & "</li>")
                    ' A dashed separator paragraph follows every history entry inside the list,
                    ' including the last one.
                    file.WriteLine("      <p class=""Stil6"">------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------</p>")
                Next
            End If
        Catch ex As Exception

        End Try

        ' This closes the history list in every case: when the loop ran to the end, when it
        ' stopped in its Catch, and when it never ran because the file is missing.
        file.WriteLine("    </ul></td>")
        file.WriteLine("    <td><span class=""Stil9""></span></td>")
        file.WriteLine("  </tr>")
        file.WriteLine("  <tr>")
        file.WriteLine("<th bgcolor=""#FFFFFF"" scope=""row""><div align=""left"" class=""Stil7""><span class=""Stil8"">Sample-<span class=""Stil1"">SW</span>Works&copy; <a href=""http://www.samplesw.example/"">&gt;&gt;&gt;&gt;</a></div></th>")
        file.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
        file.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
        file.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
        file.WriteLine("    <td>&nbsp;</td>")
        file.WriteLine("  </tr>")
        file.WriteLine("</table>")
        file.WriteLine("<p>&nbsp;</p>")
        file.WriteLine("</BODY>")
        file.WriteLine("</HTML>")
        ' index.html is closed before the info page is created.
        file.Close()


        ' 98 marks that index.html and every set and log page are finished and closed. Only the
        ' info page remains.
        ProgressBar1.Value = 98

        Dim filename4 As String
        ' Keep this name in step with the Server Info link written into index.html.
        filename4 = line_43 + "\" & "info_" & My.Computer.Name & ".html"

        Dim file4 As System.IO.StreamWriter
        ' The info page is replaced on each run. Its name follows the current computer name, so
        ' after a rename a page under the old name stays in line_43, because nothing here deletes
        ' it.
        file4 = System.IO.File.CreateText(filename4)

        file4.WriteLine("<HTML>")
        file4.WriteLine("<HEAD><TITLE>GarvaVio Webadministration " & getversion & "</TITLE>")
        file4.WriteLine("<style type=""text/css"">")
        file4.WriteLine("<!--")
        file4.WriteLine(".Stil1 {color: #FF0000}")
        file4.WriteLine(".Stil2 {")
        file4.WriteLine("	color: #666666;")
        file4.WriteLine("	font-size: 12px;")
        file4.WriteLine("}")
        file4.WriteLine(".Stil4 {")
        file4.WriteLine("	font-size: 36px")
        file4.WriteLine("}")
        file4.WriteLine(".Stil5 {font-size: 12px}")
        file4.WriteLine("body {")
        file4.WriteLine("	background-color: #400040;")
        file4.WriteLine("}")
        file4.WriteLine(".Stil6 {color: #FFFFFF}")
        file4.WriteLine(".Stil7 {color: #FFFFFF; font-size: 12px; }")
        file4.WriteLine(".Stil9 {color: #666666}")
        file4.WriteLine(".Stil10 {font-family: Arial, Helvetica, sans-serif}")
        file4.WriteLine(".Stil11 {color: #FFFFFF; font-family: Arial, Helvetica, sans-serif; }")
        file4.WriteLine("-->")
        file4.WriteLine("</style>")
        file4.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1""></HEAD>")
        file4.WriteLine("<BODY>")
        file4.WriteLine("<p class=""Stil4""><span class=""Stil6"">SolviRel</span><span class=""Stil1"">2</span> <span class=""Stil6"">Webadministration <span class=""Stil5"">" & getversion & "</span></span></span></p>")
        ' The info page reuses the table and column widths of index.html, not the wider log
        ' layout.
        file4.WriteLine("<table width=""1238"" height=""90"" border=""0"">")
        file4.WriteLine("  <tr>")
        file4.WriteLine("    <th width=""153"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> im Internet </span><a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php""><span class=""Stil5"">&gt;&gt;</span></a></div></th>")
        file4.WriteLine("    <th width=""179"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Suppor<span class=""Stil5"">t</span></span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
        file4.WriteLine("    <th width=""166"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left""><span class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Nesw</span><span class=""Stil5""> <a href=""https://www.samplesw.example/pages/startseite/produkte/garvavio.php"">&gt;&gt;</a></span></div></th>")
        file4.WriteLine("    <th width=""620"" bgcolor=""#FFFFFF"" scope=""col""><div align=""left"" class=""Stil2"">SolviRel<span class=""Stil1"">2</span> Kontakt <a href=""https://www.samplesw.example/pages/startseite/kontakt.php"">&gt;&gt;</a></div></th>")
        file4.WriteLine("    <th width=""46"" scope=""col"">&nbsp;</th>")
        file4.WriteLine("  </tr>")
        file4.WriteLine("  <tr>")
        file4.WriteLine("    <th scope=""row""><span class=""Stil11"">&lt;&lt;</span> <span class=""Stil10""><a href=""http://" & line_44 & ":" & line_42 & "/" & line_41 & "/" & "index.html"" class=""Stil6"">Startseite</a> <span class=""Stil6"">&gt;&gt;</span></th>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("  </tr>")
        file4.WriteLine("  <tr>")
        file4.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
        ' The info page lists only the four web settings and the address built from them. It reads
        ' no files.
        file4.WriteLine("    <td colspan=""3""><span class=""Stil11"">Web-Server Informationen</span></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("  </tr>")
        file4.WriteLine("  <tr>")
        file4.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
        file4.WriteLine("    <td colspan=""3"" bordercolor=""#FFFFFF""><ul class=""Stil11"">")
        ' These values are the same ones used to build every link, so the URL shown here matches
        ' the links in the pages.
        file4.WriteLine("      <li>Web Startverzeichnis: " & line_41 & "</li>")
        ' The port is shown as stored in line_42, which is the same text used in every link.
        file4.WriteLine("      <li>Anschlussnummer (Port): " & line_42 & "</li>")
        file4.WriteLine("      <li>Lokales Webverzeichnis: " & line_43 & "</li>")
        file4.WriteLine("      <li>IP-Adresse: " & line_44 & "</li>")
        file4.WriteLine("      <li>URL: http://" & line_44 & ":" & line_42 & "/" & line_41 & "/index.html</li>")
        file4.WriteLine("    </ul></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("  </tr>")
        file4.WriteLine("  <tr>")
        file4.WriteLine("    <th scope=""row""><span class=""Stil10""></span></th>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("    <td><span class=""Stil10""></span></td>")
        file4.WriteLine("  </tr>")
        file4.WriteLine("  <tr>")
        file4.WriteLine("<th bgcolor=""#FFFFFF"" scope=""row""><div align=""left"" class=""Stil7""><span class=""Stil9""><span class=""Stil8"">Sample-</span><span class=""Stil1"">SW</span><span class=""Stil9"">Works&copy; </span><a href=""http://www.samplesw.example/"">&gt;&gt;&gt;&gt;</a></div></th>")
        file4.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
        file4.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
        file4.WriteLine("    <td bgcolor=""#FFFFFF"">&nbsp;</td>")
        file4.WriteLine("    <td>&nbsp;</td>")
        file4.WriteLine("  </tr>")
        file4.WriteLine("</table>")
        file4.WriteLine("<p>&nbsp;</p>")
        file4.WriteLine("</BODY>")
        file4.WriteLine("</HTML>")
        file4.Close()

        ' This is shown only after every page has been written and closed.
        frmWebserver.Show()

        ProgressBar1.Value = 100
        ' The bar is hidden again only when the whole method completes.
        ProgressBar1.Visible = False

    End Sub
End Class
