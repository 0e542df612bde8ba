Option Compare Text
Imports System.IO
Imports System.Text
''' <summary>
''' Dialog that writes sc_&lt;set&gt;.bat into the program folder from the active rows of the
''' current backup set. Five check boxes control the pause prompts, the desktop shortcut and the /F,
''' /Y and /C switches.
''' </summary>
Public Class frmScriptsetting

    ''' <summary>
    ''' Builds the batch in two near-identical halves chosen by config_backupset29. With filters,
    ''' the filter file is rewritten and every xcopy line gets /EXCLUDE. Without them, the filter
    ''' file is deleted. A change to the header, job layout or footer must be made in both halves.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' When the dialog is shown with ShowDialog, setting DialogResult closes it once this
        ' handler returns. Me.Close at the end also covers a dialog shown with Show.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK


        ' ReadF holds one row of the job list named in frmBackup.Label8.
        Dim ReadF, txtdate, txttime, ausgabedatei As String
        ' Filled once on the next statement and then used unchanged for the batch name, the filter
        ' name, every log name and both messages, so all files of one run share one base name.
        Dim dateiname_ohne_erw As String = ""
        ' GetFileNameWithoutExtension turns the set path shown in frmBackup.Label6 into the base
        ' of every generated name. For example, C:\Sets\Arbeit.dat gives Arbeit, so the files are
        ' sc_Arbeit.bat, sc_filter_Arbeit.txt and sc_log_<n>_Arbeit.txt. Two sets with the same
        ' file name in different folders write to the same files.
        dateiname_ohne_erw = IO.Path.GetFileNameWithoutExtension(frmBackup.Label6.Text)

        ' Under Option Compare Text this comparison ignores case, so "true" also selects the
        ' filter branch.
        If config_backupset29 = "True" Then

            ' Full path of the filter file. For a set named Arbeit and a program folder C:\Prog it
            ' is C:\Prog\sc_filter_Arbeit.txt. The header echo line and every xcopy line below
            ' rebuild this same string inline instead of reading this variable, so a change to the
            ' file name has to be made in each of those places too.
            Dim ausgabe_filter_datei_name As String = ""

            ' The filter file sits next to the batch in the program folder, and every xcopy line
            ' refers to it by absolute path. The batch finds it from any working directory, but
            ' both files must stay where they were written.
            ausgabe_filter_datei_name = Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt"
            ' Writer used only for the filter file inside this branch. It is closed once the last
            ' slot has been tested, before the batch itself is opened.
            Dim fs2 As System.IO.StreamWriter
            ' CreateText replaces an earlier filter file of the same name, so filters removed from
            ' the set do not remain in it.
            fs2 = System.IO.File.CreateText(ausgabe_filter_datei_name)
            ' Each non-empty slot becomes one line, in the order tested here; only the slots
            ' listed in this chain reach the file. xcopy /EXCLUDE skips any file whose absolute
            ' path contains one of these lines anywhere. So ".tmp" also excludes a folder named
            ' "x.tmp" and everything below it. If every slot is empty, the file is written empty.
            If filter_backupset2 = "" Then
            Else
                ' WriteLine ends each exclusion string with a carriage return and line feed. xcopy
                ' reads the exclude file line by line, so each slot becomes one independent search
                ' string.
                fs2.WriteLine(filter_backupset2)
            End If
            ' VB's = on strings treats Nothing as equal to "". A slot that was never assigned is
            ' therefore skipped like an empty one and does not produce a blank line in the file.
            If filter_backupset4 = "" Then
            Else
                fs2.WriteLine(filter_backupset4)
            End If
            ' A slot holding only spaces is not equal to "" and is written as it is. The substring
            ' test in xcopy would then skip every path that contains that run of spaces.
            If filter_backupset6 = "" Then
            Else
                fs2.WriteLine(filter_backupset6)
            End If
            ' Values are written exactly as stored, with no trimming or quoting. Leading or
            ' trailing spaces therefore become part of the text that xcopy searches for in each
            ' path.
            If filter_backupset8 = "" Then
            Else
                fs2.WriteLine(filter_backupset8)
            End If
            ' The same value in two slots is written twice. A repeated line does not change which
            ' files are skipped, because one matching line is enough to exclude a path.
            If filter_backupset10 = "" Then
            Else
                fs2.WriteLine(filter_backupset10)
            End If
            ' The order of lines in the file has no effect on xcopy. A path is skipped as soon as
            ' it contains any one of them, so the order of this chain only decides the layout of
            ' the text file.
            If filter_backupset12 = "" Then
            Else
                fs2.WriteLine(filter_backupset12)
            End If
            If filter_backupset14 = "" Then
            Else
                fs2.WriteLine(filter_backupset14)
            End If
            If filter_backupset16 = "" Then
            Else
                fs2.WriteLine(filter_backupset16)
            End If
            If filter_backupset18 = "" Then
            Else
                fs2.WriteLine(filter_backupset18)
            End If
            If filter_backupset20 = "" Then
            Else
                fs2.WriteLine(filter_backupset20)
            End If
            If filter_backupset22 = "" Then
            Else
                fs2.WriteLine(filter_backupset22)
            End If
            If filter_backupset24 = "" Then
            Else
                fs2.WriteLine(filter_backupset24)
            End If
            If filter_backupset26 = "" Then
            Else
                fs2.WriteLine(filter_backupset26)
            End If
            If filter_backupset28 = "" Then
            Else
                fs2.WriteLine(filter_backupset28)
            End If
            If filter_backupset30 = "" Then
            Else
                fs2.WriteLine(filter_backupset30)
            End If
            If filter_backupset32 = "" Then
            Else
                fs2.WriteLine(filter_backupset32)
            End If
            If filter_backupset34 = "" Then
            Else
                fs2.WriteLine(filter_backupset34)
            End If
            If filter_backupset36 = "" Then
            Else
                fs2.WriteLine(filter_backupset36)
            End If
            If filter_backupset38 = "" Then
            Else
                fs2.WriteLine(filter_backupset38)
            End If
            If filter_backupset40 = "" Then
            Else
                fs2.WriteLine(filter_backupset40)
            End If
            If filter_backupset42 = "" Then
            Else
                fs2.WriteLine(filter_backupset42)
            End If
            If filter_backupset44 = "" Then
            Else
                fs2.WriteLine(filter_backupset44)
            End If
            If filter_backupset46 = "" Then
            Else
                fs2.WriteLine(filter_backupset46)
            End If
            If filter_backupset48 = "" Then
            Else
                fs2.WriteLine(filter_backupset48)
            End If
            If filter_backupset50 = "" Then
            Else
                fs2.WriteLine(filter_backupset50)
            End If
            If filter_backupset52 = "" Then
            Else
                fs2.WriteLine(filter_backupset52)
            End If
            ' From this slot on the tested numbers run consecutively. The written lines still
            ' follow the order of this chain.
            If filter_backupset53 = "" Then
            Else
                fs2.WriteLine(filter_backupset53)
            End If
            If filter_backupset54 = "" Then
            Else
                fs2.WriteLine(filter_backupset54)
            End If
            If filter_backupset55 = "" Then
            Else
                fs2.WriteLine(filter_backupset55)
            End If
            If filter_backupset56 = "" Then
            Else
                fs2.WriteLine(filter_backupset56)
            End If
            If filter_backupset57 = "" Then
            Else
                fs2.WriteLine(filter_backupset57)
            End If
            If filter_backupset58 = "" Then
            Else
                fs2.WriteLine(filter_backupset58)
            End If
            If filter_backupset59 = "" Then
            Else
                fs2.WriteLine(filter_backupset59)
            End If
            If filter_backupset60 = "" Then
            Else
                fs2.WriteLine(filter_backupset60)
            End If
            If filter_backupset61 = "" Then
            Else
                fs2.WriteLine(filter_backupset61)
            End If
            If filter_backupset62 = "" Then
            Else
                fs2.WriteLine(filter_backupset62)
            End If
            If filter_backupset63 = "" Then
            Else
                fs2.WriteLine(filter_backupset63)
            End If
            If filter_backupset64 = "" Then
            Else
                fs2.WriteLine(filter_backupset64)
            End If
            If filter_backupset65 = "" Then
            Else
                fs2.WriteLine(filter_backupset65)
            End If
            If filter_backupset66 = "" Then
            Else
                fs2.WriteLine(filter_backupset66)
            End If
            If filter_backupset67 = "" Then
            Else
                fs2.WriteLine(filter_backupset67)
            End If
            If filter_backupset68 = "" Then
            Else
                fs2.WriteLine(filter_backupset68)
            End If
            If filter_backupset69 = "" Then
            Else
                fs2.WriteLine(filter_backupset69)
            End If
            If filter_backupset70 = "" Then
            Else
                fs2.WriteLine(filter_backupset70)
            End If
            If filter_backupset71 = "" Then
            Else
                fs2.WriteLine(filter_backupset71)
            End If
            If filter_backupset72 = "" Then
            Else
                fs2.WriteLine(filter_backupset72)
            End If
            If filter_backupset73 = "" Then
            Else
                fs2.WriteLine(filter_backupset73)
            End If
            If filter_backupset74 = "" Then
            Else
                fs2.WriteLine(filter_backupset74)
            End If
            If filter_backupset75 = "" Then
            Else
                fs2.WriteLine(filter_backupset75)
            End If
            If filter_backupset76 = "" Then
            Else
                fs2.WriteLine(filter_backupset76)
            End If
            If filter_backupset77 = "" Then
            Else
                fs2.WriteLine(filter_backupset77)
            End If
            If filter_backupset78 = "" Then
            Else
                fs2.WriteLine(filter_backupset78)
            End If
            If filter_backupset79 = "" Then
            Else
                fs2.WriteLine(filter_backupset79)
            End If
            If filter_backupset80 = "" Then
            Else
                fs2.WriteLine(filter_backupset80)
            End If
            If filter_backupset81 = "" Then
            Else
                fs2.WriteLine(filter_backupset81)
            End If
            If filter_backupset82 = "" Then
            Else
                fs2.WriteLine(filter_backupset82)
            End If
            If filter_backupset83 = "" Then
            Else
                fs2.WriteLine(filter_backupset83)
            End If
            If filter_backupset84 = "" Then
            Else
                fs2.WriteLine(filter_backupset84)
            End If
            If filter_backupset85 = "" Then
            Else
                fs2.WriteLine(filter_backupset85)
            End If
            If filter_backupset86 = "" Then
            Else
                fs2.WriteLine(filter_backupset86)
            End If
            If filter_backupset87 = "" Then
            Else
                fs2.WriteLine(filter_backupset87)
            End If
            If filter_backupset88 = "" Then
            Else
                fs2.WriteLine(filter_backupset88)
            End If
            If filter_backupset89 = "" Then
            Else
                fs2.WriteLine(filter_backupset89)
            End If
            If filter_backupset90 = "" Then
            Else
                fs2.WriteLine(filter_backupset90)
            End If
            If filter_backupset91 = "" Then
            Else
                fs2.WriteLine(filter_backupset91)
            End If
            If filter_backupset92 = "" Then
            Else
                fs2.WriteLine(filter_backupset92)
            End If
            If filter_backupset94 = "" Then
            Else
                fs2.WriteLine(filter_backupset94)
            End If
            If filter_backupset95 = "" Then
            Else
                fs2.WriteLine(filter_backupset95)
            End If
            If filter_backupset96 = "" Then
            Else
                fs2.WriteLine(filter_backupset96)
            End If
            If filter_backupset97 = "" Then
            Else
                fs2.WriteLine(filter_backupset97)
            End If
            If filter_backupset98 = "" Then
            Else
                fs2.WriteLine(filter_backupset98)
            End If
            If filter_backupset99 = "" Then
            Else
                fs2.WriteLine(filter_backupset99)
            End If
            If filter_backupset100 = "" Then
            Else
                fs2.WriteLine(filter_backupset100)
            End If
            If filter_backupset101 = "" Then
            Else
                fs2.WriteLine(filter_backupset101)
            End If
            If filter_backupset102 = "" Then
            Else
                fs2.WriteLine(filter_backupset102)
            End If
            If filter_backupset103 = "" Then
            Else
                fs2.WriteLine(filter_backupset103)
            End If
            If filter_backupset104 = "" Then
            Else
                fs2.WriteLine(filter_backupset104)
            End If
            If filter_backupset105 = "" Then
            Else
                fs2.WriteLine(filter_backupset105)
            End If
            If filter_backupset106 = "" Then
            Else
                fs2.WriteLine(filter_backupset106)
            End If
            If filter_backupset107 = "" Then
            Else
                fs2.WriteLine(filter_backupset107)
            End If
            If filter_backupset108 = "" Then
            Else
                fs2.WriteLine(filter_backupset108)
            End If
            If filter_backupset109 = "" Then
            Else
                fs2.WriteLine(filter_backupset109)
            End If
            If filter_backupset110 = "" Then
            Else
                fs2.WriteLine(filter_backupset110)
            End If
            If filter_backupset111 = "" Then
            Else
                fs2.WriteLine(filter_backupset111)
            End If
            If filter_backupset112 = "" Then
            Else
                fs2.WriteLine(filter_backupset112)
            End If
            If filter_backupset113 = "" Then
            Else
                fs2.WriteLine(filter_backupset113)
            End If
            ' Closing flushes the buffered filter lines. The xcopy commands below name this file.
            fs2.Close()
            ' Job counter for this branch. It counts only rows that actually produce a block, and
            ' its value feeds the @echo heading, the :kopieren label and the log names of that
            ' block.
            Dim j As Integer = 0
            ' Both flags are reset at the start of each generation. Afterwards they describe only
            ' the batch just written: each is "true" only if at least one job of its kind was
            ' written.
            bereinigung_aktiv = "false"
            ' These two flags are not locals. They are declared outside this method, so their
            ' values remain after the dialog closes. A job list that yields no blocks leaves both
            ' at "false".
            sync_zwei_richtung = "false"
            ' HH gives a 24-hour clock, e.g. 14:05:09. The dots in "dd.MM.yyyy" are literal in a
            ' custom format, while ":" is replaced by the culture's time separator.
            txttime = Format(Date.Now, "HH:mm:ss")
            ' The date pattern puts the day before the month whatever the system culture, and dd
            ' and MM are zero-padded. For example, the fifth day of the third month starts 05.03
            ' before the four-digit year.
            txtdate = Format(Date.Now, "dd.MM.yyyy")
            ' This writer only serves to create or empty the batch. It writes no text itself.
            Dim fileobj As System.IO.StreamWriter
            ' Creating and closing the file right away empties any batch left from an earlier run.
            ' The FileStream below opens in Append mode, which by itself would add this run's
            ' lines after the old ones.
            fileobj = System.IO.File.CreateText(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat")
            fileobj.Close()
            ' Same path that was just emptied. It is used for the FileStream below, while the job
            ' lines further down pass the path inline to each datei_schreiben call.
            ausgabedatei = Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat"
            ' Append opens the now zero-length file and positions at its end, which is offset 0,
            ' so the header starts at the top of the file.
            Dim fobj As System.IO.FileStream = New System.IO.FileStream(ausgabedatei, IO.FileMode.Append)
            ' Encoding.Default is the system ANSI code page, which writes no byte order mark. A
            ' mark in front of "@echo off" would stop cmd from recognising the first command.
            Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(fobj, System.Text.Encoding.Default)
            ' @echo off stops cmd from printing each later command before running it. The leading
            ' @ hides this one line as well.
            sw.WriteLine("@echo off")
            ' The © sign is stored as one byte of the ANSI code page. How it appears in the
            ' console depends on the console's own code page.
            sw.WriteLine("@echo GarvaVio© Batch-Datei.")
            sw.WriteLine("@echo Batch-Datei erstellt von: GarvaVio Scriptgenerator")
            ' The stamp is written as time, then "/", then date.
            sw.WriteLine("@echo Batch-Datei erstellt am: " & txttime & "/" & txtdate)
            ' This line prints the same absolute path that every xcopy line below passes to
            ' /EXCLUDE. A user watching the console can therefore find the file that controls the
            ' exclusions of this run.
            sw.WriteLine("@echo Batch-Datei mit Filtereinstellung: Ja (Die Angaben dazu Betreff ausgeschlossenen Verzeichnisse / Dateien / Dateierweiterungen befinden sich in einer Textdatei " & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt.)")
            sw.WriteLine("@echo Dateien werden jetzt synchronisiert...")
            ' cmd skips an empty line. It only separates the echo header from the Rem block.
            sw.WriteLine("")
            ' Rem lines for /C, /F and /Y are written only when the matching box is ticked, so
            ' they list the same switches the xcopy lines below use.
            If CheckBox5.Checked = True Then
                sw.WriteLine("Rem /C Setzt das Kopieren fort, auch wenn Fehler auftreten.")
            End If
            ' Rem lines are comments and do nothing when the batch runs. The /D, /E and /I lines
            ' are written unconditionally because every xcopy line in this branch carries those
            ' three switches.
            sw.WriteLine("Rem /D bedeutet nur neuere Dateien")
            sw.WriteLine("Rem /E Unterverzeichnisse mitnehmen")
            If CheckBox3.Checked = True Then
                sw.WriteLine("Rem /F Zeigt die Namen der Quell- und Zieldateien beim Kopieren an")
            End If
            If CheckBox4.Checked = True Then
                sw.WriteLine("Rem /Y Dateien ohne Nachfragen überschreiben")
            End If
            sw.WriteLine("Rem /I neuen Ordner anlegen, falls nicht vorhanden")
            ' Written unconditionally in this branch because every xcopy line here ends its switch
            ' list with /EXCLUDE.
            sw.WriteLine("Rem /EXCLUDE Vom Kopiervorgang ausschliessen")
            sw.WriteLine("Rem Achtung: Bereinigung wird im Script nicht unterstüzt.")
            ' Two rows of dots printed to the console mark the end of the header text before any
            ' prompt or job output.
            sw.WriteLine("@echo ..............................................................................")
            sw.WriteLine("@echo ..............................................................................")
            ' This pause comes before the first job. With CheckBox1 ticked, the user can close the
            ' window or press Ctrl+C before anything is copied. The pause in the footer keeps the
            ' console open after the last job.
            If CheckBox1.Checked = True Then
                ' pause prints cmd's press-any-key prompt and waits for one key before the first
                ' job heading is shown.
                sw.WriteLine("pause")
            End If
            sw.WriteLine("")

            ' Two empty lines end the header. The first job block starts directly after them.
            sw.WriteLine("")
            ' The writer must be closed before the rows are read. Closing flushes the header into
            ' the file. While open, the FileStream holds the file with read-only sharing, so a
            ' second writer on the same path could not open it.
            sw.Close()
            ' Declared outside the Try so that the Finally block can reach it. It is still Nothing
            ' if the StreamReader constructor throws.
            Dim dr As StreamReader
            ' There is no Catch, so any exception in the loop leaves the handler after Finally has
            ' run. The footer, the shortcut, the message box and Me.Close are then skipped, and
            ' the batch keeps only the header and the blocks written so far.
            Try
                ' The job list is read in the same ANSI code page the batch is written in, so the
                ' bytes of each path are carried over as read.
                dr = New StreamReader(frmBackup.Label8.Text, System.Text.Encoding.Default)
                dr.BaseStream.Seek(0, SeekOrigin.Begin)
                ' Peek returns -1 only at the end of the stream, so the loop stops after the last
                ' line. An empty job list gives zero passes and a batch that holds only header and
                ' footer.
                Do While dr.Peek > -1
                    ' ReadLine strips the line break, so the last field of a row ending in ;True
                    ' is exactly True and matches the test below. A trailing space after it would
                    ' make the row count as inactive.
                    ReadF = dr.ReadLine
                    ' Each row is split on ";" with no limit on the count. For example,
                    ' "---->;C:\Daten;D:\Sicherung;True" gives Fields(0) "---->", Fields(1) the
                    ' source "C:\Daten", Fields(2) the target "D:\Sicherung" and Fields(3) "True".
                    ' Fields after the fourth are ignored. A blank line throws
                    ' IndexOutOfRangeException at Fields(1). A row with only two or three fields
                    ' throws at Fields(3) once its source exists. Either way the handler leaves
                    ' through Finally with the batch only partly written.
                    Dim Fields() As String = Split(ReadF, ";", -1, CompareMethod.Text)
                    ' Directory.Exists returns False rather than throwing for an empty or
                    ' malformed path. Such rows, and rows whose source is missing at generation
                    ' time, are left out and take no job number.
                    If Directory.Exists(Fields(1)) = True Then

                        ' Under Option Compare Text this test and the marker tests below ignore
                        ' case, so "true" or "TRUE" also marks an active row. The marker tests
                        ' still compare whole strings, so "---->" never matches a "----> x" row.
                        If Fields(3) = "True" Then
                            ' SyncPfeil is declared outside this method. After the loop it still
                            ' holds the marker of the last active row whose source folder existed.
                            SyncPfeil = Fields(0)
                            ' A row whose marker is none of "----> x", "---->" or "<---->" writes
                            ' nothing and does not advance j.
                            If SyncPfeil = "----> x" Then
                                ' j is raised before it is used, so jobs are numbered from 1. All
                                ' three marker types share this one counter, so :kopieren labels
                                ' and log names never repeat within the file.
                                j = j + 1
                                ' Each datei_schreiben call receives the full batch path and one
                                ' line of text. With j = 1 this call passes @echo 1. Auftrag, the
                                ' heading cmd prints for the first job.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo " & j & ". Auftrag")
                                ' Plain echo without @ is still silent about itself here, because
                                ' echo off from the header is already in force.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ***********")
                                ' Empty line between the job heading and the run-time existence
                                ' check.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")

                                ' The source is checked again when the batch runs, because it may
                                ' be gone by then. The warning lines sit between the jump and its
                                ' label. When the source is missing they are printed and execution
                                ' then reaches the label anyway; the jump only skips the warning.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "if exist """ & Fields(1) & """ goto kopieren" & j)
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo Synchronisation in einer Richtung: Quellverzeichnis existiert nicht mehr. Es kann nicht synchronisiert werden da nur in einer Richtung, Quelle nach Ziel.")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                ' The label carries the same number as the goto two lines above.
                                ' With j = 2 the check reads goto kopieren2 and this line writes
                                ' :kopieren2.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", ":kopieren" & j)


                                ' Exactly one of these eight blocks matches, one for each
                                ' combination of CheckBox3 (/F), CheckBox4 (/Y) and CheckBox5
                                ' (/C). A further option would double the number of blocks. xcopy
                                ' accepts the switches in any order. /D copies only files newer
                                ' than the target copy, /E includes subdirectories even when
                                ' empty, and /I treats a missing target as a directory instead of
                                ' prompting. /EXCLUDE names the filter file written above.
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    ' ">" replaces this job's log on every run and captures only
                                    ' xcopy's standard output; error messages still go to the
                                    ' console. With a set named Arbeit, job 2 logs to
                                    ' sc_log_2_Arbeit.txt in the program folder.
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")

                                End If
                                ' No box ticked: only /D /E /I plus /EXCLUDE. Without /Y, xcopy's
                                ' own overwrite confirmation applies to target files that already
                                ' exist.
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /F alone: xcopy lists the full source and target name of each
                                ' copied file. Because standard output is redirected, those names
                                ' land in sc_log_<j>_<set>.txt rather than on the screen.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C with /Y: a file that fails to copy does not stop the job, and
                                ' existing targets are overwritten without a question.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' All three boxes ticked: the full switch set /C /D /E /F /Y /I
                                ' together with the filter file.
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")

                                End If
                                ' /C alone: errors do not stop the job, but overwriting existing
                                ' target files is still left to xcopy's confirmation.
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C and /F without /Y: errors are skipped and each copied name is
                                ' logged, while overwrites are not confirmed automatically.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /Y alone: existing target files are overwritten without a
                                ' question, and the first failing file ends that xcopy command.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' Two dashed lines printed after the copy mark the end of this job
                                ' in the console output.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                ' Three empty lines separate this block from the next job or from
                                ' the footer.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                ' Only "----> x" rows set bereinigung_aktiv.
                                bereinigung_aktiv = "true"


                            End If
                            ' Writes the same lines as the "----> x" block above, in the same
                            ' order, and uses the same counter j. The only difference is that this
                            ' block leaves bereinigung_aktiv unchanged.
                            If SyncPfeil = "---->" Then
                                ' Raised before use, as in the block above. If the first active
                                ' row with an existing source is "---->", this block becomes job
                                ' 1.
                                j = j + 1
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo " & j & ". Auftrag")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ***********")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")

                                ' The source is quoted, so a path with spaces still forms a single
                                ' argument of if exist.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "if exist """ & Fields(1) & """ goto kopieren" & j)
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo Synchronisation in einer Richtung: Quellverzeichnis existiert nicht mehr. Es kann nicht synchronisiert werden da nur in einer Richtung, Quelle nach Ziel.")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                ' The label matches the goto above, so a present source jumps
                                ' straight to the copy command below.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", ":kopieren" & j)

                                ' These are the same eight switch combinations as in the "----> x"
                                ' block. A change to one xcopy line has to be repeated here, in
                                ' the two-way block, and again in the branch without filters.
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' Same job footer as in the "----> x" block.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                            End If
                            ' Two-way job: the same heading, check and label as a one-way job,
                            ' followed by two xcopy commands for the chosen switch combination.
                            If SyncPfeil = "<---->" Then
                                ' Shares j with the one-way blocks. A "---->" row followed by a
                                ' "<---->" row gives jobs 1 and 2, and the second job logs to
                                ' sc_log_2_<set>.txt and sc_log_2_2_<set>.txt.
                                j = j + 1
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo " & j & ". Auftrag")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ***********")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                ' In a two-way job only the first folder is tested before copying,
                                ' although both directions use it.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "if exist """ & Fields(1) & """ goto kopieren" & j)
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo Synchronisation in beiden Richtungen: Quellverzeichnis existiert nicht mehr. Es kann nicht synchronisiert werden da nur in einer Richtung, Quelle nach Ziel.")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                ' Both xcopy commands of the chosen combination run after this
                                ' label, forward first and then back.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", ":kopieren" & j)
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    ' The second command copies from the target back to the source
                                    ' with the same switches. With /D, each side therefore
                                    ' receives the files that are newer on the other side.
                                    ' Deletions are not carried over. Files copied in the first
                                    ' pass keep their time stamp, so /D does not send them back.
                                    ' The reverse log repeats the number: job 3 writes
                                    ' sc_log_3_Arbeit.txt and sc_log_3_3_Arbeit.txt.
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If

                                ' Forward copy first, then the reverse one. Each command redirects
                                ' to its own log, so the second redirect does not replace the
                                ' first log within a run.
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /F in both directions, so each of the two logs lists the files
                                ' copied in its own direction.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C and /Y in both directions: failed files are skipped and
                                ' targets are overwritten without a question on either side.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /F and /Y in both directions, without /C.
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /F /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C alone in both directions.
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C and /F in both directions, without /Y.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /F /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /Y alone in both directions.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /Y /I /EXCLUDE:" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt > """ & Application.StartupPath & "\sc_log_" & j & "_" & j & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' Footer of the two-way job, identical to the one-way footer.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                ' Only "<---->" rows set sync_zwei_richtung.
                                sync_zwei_richtung = "true"

                            End If
                        End If
                    End If
                Loop
                ' Closes the reader after the last row. The Finally block below closes it a second
                ' time, which has no further effect on a StreamReader that is already closed.
                dr.Close()
            Finally
                ' Runs on both the normal and the exception path. If the StreamReader constructor
                ' threw, for example because the job list named in Label8 does not exist, dr was
                ' never assigned and the test skips Close.
                If dr IsNot Nothing Then dr.Close()
            End Try
            txttime = Format(Date.Now, "HH:mm:ss")
            txtdate = Format(Date.Now, "dd.MM.yyyy")
            Dim dateiname_ohne_erw_ende As String = ""
            ' This yields the same name from the same label, so ausgabedatei_ende is the path that
            ' the header and the jobs were written to.
            dateiname_ohne_erw_ende = IO.Path.GetFileNameWithoutExtension(frmBackup.Label6.Text)
            Dim ausgabedatei_ende As String
            ausgabedatei_ende = Application.StartupPath & "\sc_" & dateiname_ohne_erw_ende & ".bat"
            ' Append places the footer at the current end of the file, after the header and
            ' whatever job lines were written.
            Dim fobj_ende As System.IO.FileStream = New System.IO.FileStream(ausgabedatei_ende, IO.FileMode.Append)
            ' Same ANSI encoding as the header, so the whole batch uses a single code page.
            Dim sw_ende As System.IO.StreamWriter = New System.IO.StreamWriter(fobj_ende, System.Text.Encoding.Default)
            ' These calls use the WriteLine(format, arg) overload, with 0 as an argument that no
            ' placeholder uses. Each text is therefore parsed as a composite format string. A "{"
            ' or "}" added to any of these lines would throw FormatException. The single-argument
            ' WriteLine calls in the header carry no such risk.
            sw_ende.WriteLine("echo +-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
            ' In VB a backslash is an ordinary character, and the composite format parser gives it
            ' no special meaning either, so the row of backslashes reaches the file as typed.
            ' Appending "" adds nothing.
            sw_ende.WriteLine("echo \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\" & "", 0)
            sw_ende.WriteLine("echo ///////////////////////////////////////////////////////////////", 0)
            ' With an empty format string, WriteLine writes only a line break.
            sw_ende.WriteLine("", 0)
            sw_ende.WriteLine("", 0)
            ' The script tests no exit codes, so this line is printed at the end of every run.
            sw_ende.WriteLine("@echo Synchronisation erfolgreich", 0)

            ' Closing pause, controlled by CheckBox1, the same box that controls the pause before
            ' the first job.
            If CheckBox1.Checked = True Then
                sw_ende.WriteLine("pause", 0)
            End If

            ' Closing flushes the footer and releases the file.
            sw_ende.Close()

            ' The shortcut is created only after sw_ende is closed, so it points at a finished
            ' batch.
            If CheckBox2.Checked = True Then
                ' Passes the batch path, the current user's Desktop folder, the name Batch_<set>
                ' and the program folder. For a set named Arbeit the shortcut name is
                ' Batch_Arbeit.
                Call VerknüpfungErstellen(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", My.Computer.FileSystem.SpecialDirectories.Desktop, "Batch_" & dateiname_ohne_erw, Application.StartupPath)
                ' MsgBox is modal, so the code after it, including Me.Close, runs only after the
                ' user dismisses the message.
                MsgBox("Batch-Datei (" & Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat) inkl. eine Verknüpfung auf dem Desktop dazu wurde erfolgreich erstellt. Zusätzlich wurde eine Textdatei (" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt) für die Filtereinstellung Betreff ausgeschlossene Dateiname / Dateierweiterung / Verzeichnisse erstellt. Diese Textdatei ist in der Batchdatei mit eingebunden.", MsgBoxStyle.Information, Title:="Batch - Datei mit Filtereinstellung erfolgreich erstellt")
            Else
                ' Without CheckBox2 no shortcut is made. This handler does not touch a Batch_<set>
                ' shortcut left on the desktop by an earlier run.
                MsgBox("Batch-Datei (" & Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat) wurde erfolgreich erstellt. Zusätzlich wurde eine Textdatei (" & Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt) für die Filtereinstellung Betreff ausgeschlossene Dateiname / Dateierweiterung / Verzeichnisse erstellt. Diese Textdatei ist in der Batchdatei mit eingebunden.", MsgBoxStyle.Information, Title:="Batch - Datei mit Filtereinstellung erfolgreich erstellt")
            End If

        Else

            ' This branch writes commands without /EXCLUDE, so a filter file left from an earlier
            ' run with filters is removed rather than kept beside a batch that no longer refers to
            ' it. File.Delete does not throw when the file is absent, so this also runs on a first
            ' generation. It does throw on a read-only file, so RemoveWriteProtection is called on
            ' the same path first.
            Call RemoveWriteProtection(Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt")
            System.IO.File.Delete(Application.StartupPath & "\sc_filter_" & dateiname_ohne_erw & ".txt")
            ' Job counter of this branch, kept separate from j. It numbers the written blocks from
            ' 1 in exactly the same way.
            Dim k As Integer = 0
            ' Reset in this branch as well. Without it, flags set by an earlier run with filters
            ' would survive a later run without filters.
            bereinigung_aktiv = "false"
            sync_zwei_richtung = "false"
            Dim texttime, textdate As String
            ' Taken before anything is written, so the header time is the moment generation
            ' started.
            texttime = Format(Date.Now, "HH:mm:ss")
            textdate = Format(Date.Now, "dd.MM.yyyy")
            Dim fileobjnew As System.IO.StreamWriter
            ' As in the filter branch, the batch is emptied first, because the stream below
            ' appends.
            fileobjnew = System.IO.File.CreateText(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat")
            ' Closing right away releases the file before the FileStream below opens it.
            fileobjnew.Close()
            Dim ausgabedate As String

            ' Same batch path as in the filter branch. A set that switches between the two
            ' branches keeps overwriting one and the same file.
            ausgabedate = Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat"
            ' Append on the emptied file starts writing at offset 0.
            Dim fobjnew As System.IO.FileStream = New System.IO.FileStream(ausgabedate, IO.FileMode.Append)
            ' ANSI code page without a byte order mark, as in the filter branch, so "@echo off"
            ' stays the first command cmd sees.
            Dim swnew As System.IO.StreamWriter = New System.IO.StreamWriter(fobjnew, System.Text.Encoding.Default)
            ' These header lines match the filter branch except for the filter line below. The two
            ' headers have to be kept in step by hand.
            swnew.WriteLine("@echo off")
            swnew.WriteLine("@echo GarvaVio© Batch-Datei.")
            swnew.WriteLine("@echo Batch-Datei erstellt von: GarvaVio Scriptgenerator")
            swnew.WriteLine("@echo Batch-Datei erstellt am: " & texttime & "/" & textdate)
            ' Takes the place of the filter branch's line that names the filter file. No path is
            ' printed here, because the filter file was deleted above.
            swnew.WriteLine("@echo Batch-Datei mit Filtereinstellung: Nein (Filter wird in diesem Backupset nicht verwendet.)")
            swnew.WriteLine("@echo Dateien werden jetzt synchronisiert...")
            swnew.WriteLine("")
            If CheckBox5.Checked = True Then
                swnew.WriteLine("Rem /C Setzt das Kopieren fort, auch wenn Fehler auftreten.")
            End If
            ' As in the filter branch, /D, /E and /I are described unconditionally because every
            ' xcopy line in this branch carries them.
            swnew.WriteLine("Rem /D bedeutet nur neuere Dateien")
            swnew.WriteLine("Rem /E Unterverzeichnisse mitnehmen")
            If CheckBox3.Checked = True Then
                swnew.WriteLine("Rem /F Zeigt die Namen der Quell- und Zieldateien beim Kopieren an")
            End If
            If CheckBox4.Checked = True Then
                swnew.WriteLine("Rem /Y Dateien ohne Nachfragen überschreiben")
            End If
            swnew.WriteLine("Rem /I neuen Ordner anlegen, falls nicht vorhanden")
            ' No /EXCLUDE Rem line here, because no command in this branch uses a filter file.
            swnew.WriteLine("Rem Achtung: Bereinigung wird im Script nicht unterstüzt.")
            swnew.WriteLine("@echo ..............................................................................")
            swnew.WriteLine("@echo ..............................................................................")
            ' Opening pause, following the same rule as in the filter branch.
            If CheckBox1.Checked = True Then
                swnew.WriteLine("pause")
            End If
            swnew.WriteLine("")
            swnew.WriteLine("")
            ' Closed before the rows are read, for the same sharing reason as in the filter
            ' branch.
            swnew.Close()
            ' Declared outside the Try for the Finally block, just as dr is in the other branch.
            Dim vr As StreamReader
            ' No Catch here either. An unreadable job list or a short row ends the handler after
            ' Finally, with no footer, no shortcut and no message.
            Try
                ' Opens the same job list as the filter branch, in the same ANSI code page.
                vr = New StreamReader(frmBackup.Label8.Text, System.Text.Encoding.Default)
                vr.BaseStream.Seek(0, SeekOrigin.Begin)
                ' Stops at the end of the stream. A job list with no lines gives a batch with only
                ' header and footer.
                Do While vr.Peek > -1
                    ReadF = vr.ReadLine
                    ' Same row layout, and the same exceptions on short rows, as in the filter
                    ' branch.
                    Dim Fields() As String = Split(ReadF, ";", -1, CompareMethod.Text)
                    ' Rows whose source folder is missing take no number, so job numbers can
                    ' differ from row positions. With three active rows and the second source
                    ' missing, the third row becomes job 2.
                    If Directory.Exists(Fields(1)) = True Then
                        ' Active-row test, which ignores case under Option Compare Text, as in the
                        ' filter branch.
                        If Fields(3) = "True" Then
                            ' Marker of this row, compared below as a whole string against the
                            ' three known forms.
                            SyncPfeil = Fields(0)
                            ' One-way job. Of the three block types, this is the only one that
                            ' sets bereinigung_aktiv.
                            If SyncPfeil = "----> x" Then
                                ' Raised before use, so the first written block is job 1.
                                k = k + 1
                                ' With k = 3 this call passes @echo 3. Auftrag as the job heading.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo " & k & ". Auftrag")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ***********")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")

                                ' Run-time check on the quoted source. The jump target carries k,
                                ' the same number as the heading.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "if exist """ & Fields(1) & """ goto kopieren" & k)
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo Synchronisation in einer Richtung: Quellverzeichnis existiert nicht mehr. Es kann nicht synchronisiert werden da nur in einer Richtung, Quelle nach Ziel.")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                ' Label with the same number as the jump above, for example
                                ' :kopieren3 when k = 3.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", ":kopieren" & k)
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    ' Same commands as the filter branch without /EXCLUDE.
                                    ' Numbering, labels and log names follow k exactly as they
                                    ' follow j there.
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")

                                End If
                                ' Worked example: with k = 1 and a set named Arbeit this writes
                                ' xcopy "<source>" "<target>" /D /E /I > "<program
                                ' folder>\sc_log_1_Arbeit.txt".
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /F only. The listed file names go into the log through the >
                                ' redirect, not onto the screen.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C and /Y: copying continues past failed files and overwrites
                                ' without a question.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /F and /Y without /C.
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C alone.
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C and /F without /Y.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /Y alone.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' Job footer, the same as in the filter branch.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                ' Records that the batch holds at least one "----> x" job. Further
                                ' rows of that kind set the same value again.
                                bereinigung_aktiv = "true"
                            End If
                            ' Writes the same lines as the "----> x" block of this branch, without
                            ' touching bereinigung_aktiv.
                            If SyncPfeil = "---->" Then
                                ' Shares k with the other two block types, so numbers continue
                                ' across marker kinds.
                                k = k + 1
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo " & k & ". Auftrag")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ***********")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")

                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "if exist """ & Fields(1) & """ goto kopieren" & k)
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo Synchronisation in einer Richtung: Quellverzeichnis existiert nicht mehr. Es kann nicht synchronisiert werden da nur in einer Richtung, Quelle nach Ziel.")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", ":kopieren" & k)
                                ' These are the same eight combinations as in the block above, all
                                ' without /EXCLUDE.
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If

                                ' Same job footer as above.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                            End If
                            ' Two-way job: one number, one existence check on the first folder,
                            ' then a forward and a reverse xcopy.
                            If SyncPfeil = "<---->" Then
                                ' A "----> x" row followed by this row makes this block job 2,
                                ' with logs sc_log_2_<set>.txt and sc_log_2_2_<set>.txt.
                                k = k + 1
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo " & k & ". Auftrag")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ***********")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")

                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "if exist """ & Fields(1) & """ goto kopieren" & k)
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo Synchronisation in beiden Richtungen: Quellverzeichnis existiert nicht mehr. Es kann nicht synchronisiert werden da nur in einer Richtung, Quelle nach Ziel.")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "echo ********************************************************************************")
                                ' Label for the forward and reverse commands below.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", ":kopieren" & k)
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    ' Forward direction, logging to sc_log_<k>_<set>.txt.
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    ' The reverse command swaps Fields(2) and Fields(1) and logs
                                    ' to sc_log_<k>_<k>_<set>.txt. With k = 4 and a set named
                                    ' Arbeit that is sc_log_4_4_Arbeit.txt.
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If

                                ' No box ticked: /D /E /I in both directions.
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /F in both directions, so each log lists its own direction's
                                ' files.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C and /Y in both directions.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /F and /Y in both directions, without /C.
                                If CheckBox3.Checked = True And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /F /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C alone in both directions.
                                If CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /C and /F in both directions, without /Y.
                                If CheckBox3.Checked = True And CheckBox4.Checked = False And CheckBox5.Checked = True Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /C /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /C /D /E /F /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' /Y alone in both directions.
                                If CheckBox3.Checked = False And CheckBox4.Checked = True And CheckBox5.Checked = False Then
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(1) & """ """ & Fields(2) & """ /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                    datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "xcopy """ & Fields(2) & """ """ & Fields(1) & """ /D /E /Y /I > """ & Application.StartupPath & "\sc_log_" & k & "_" & k & "_" & dateiname_ohne_erw & ".txt""")
                                End If
                                ' Footer of the two-way job.
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "@echo --------------------------------------------------------------")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                datei_schreiben(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", "")
                                ' Records that the batch holds at least one two-way job.
                                sync_zwei_richtung = "true"
                            End If
                        End If
                    End If

                Loop
                ' Normal close after the last row. The Finally block closes it again without
                ' further effect.
                vr.Close()
            Finally
                ' If the StreamReader constructor threw, vr is still Nothing and Close is skipped.
                If vr IsNot Nothing Then vr.Close()
            End Try
            texttime = Format(Date.Now, "HH:mm:ss")
            textdate = Format(Date.Now, "dd.MM.yyyy")
            Dim dateiname_ohne_erw_ende_new As String = ""
            ' Same name as dateiname_ohne_erw, so this is the batch path written above.
            dateiname_ohne_erw_ende_new = IO.Path.GetFileNameWithoutExtension(frmBackup.Label6.Text)
            Dim ausgabedatei_ende_new As String
            ausgabedatei_ende_new = Application.StartupPath & "\sc_" & dateiname_ohne_erw_ende_new & ".bat"
            ' Append places the footer after the job blocks, as in the filter branch.
            Dim fobj_ende_new As System.IO.FileStream = New System.IO.FileStream(ausgabedatei_ende_new, IO.FileMode.Append)
            ' Same ANSI encoding as the header of this branch.
            Dim sw_ende_new As System.IO.StreamWriter = New System.IO.StreamWriter(fobj_ende_new, System.Text.Encoding.Default)
            ' Same overload as in the filter branch: the text is a format string, so braces in it
            ' would throw FormatException.
            sw_ende_new.WriteLine("echo +-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+", 0)
            sw_ende_new.WriteLine("echo \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\" & "", 0)
            sw_ende_new.WriteLine("echo ///////////////////////////////////////////////////////////////", 0)
            sw_ende_new.WriteLine("", 0)
            sw_ende_new.WriteLine("", 0)
            sw_ende_new.WriteLine("@echo Synchronisation erfolgreich", 0)
            ' Closing pause, controlled by CheckBox1 as in the filter branch.
            If CheckBox1.Checked = True Then
                sw_ende_new.WriteLine("pause", 0)
            End If

            ' Closed before the shortcut is made, so the shortcut points at a finished file.
            sw_ende_new.Close()

            ' Shortcut step of this branch. Its messages differ from the filter branch only in
            ' leaving out the filter file.
            If CheckBox2.Checked = True Then
                Call VerknüpfungErstellen(Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat", My.Computer.FileSystem.SpecialDirectories.Desktop, "Batch_" & dateiname_ohne_erw, Application.StartupPath)
                ' Modal message, so the dialog closes only after the user confirms it.
                MsgBox("Batch-Datei (" & Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat) inkl. eine Verknüpfung auf dem Desktop dazu wurde erfolgreich erstellt.", MsgBoxStyle.Information, Title:="Batch - Datei erfolgreich erstellt")
            Else
                MsgBox("Batch-Datei (" & Application.StartupPath & "\sc_" & dateiname_ohne_erw & ".bat) wurde erfolgreich erstellt.", MsgBoxStyle.Information, Title:="Batch - Datei erfolgreich erstellt")
            End If
        End If

        ' Puts the main window back into its normal state, whether minimized or maximized, before
        ' this dialog closes.
        frmBackup.WindowState = FormWindowState.Normal
        ' Closes the dialog. A caller using ShowDialog then sees the DialogResult.OK set at the
        ' start of this handler.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves every file, the set options and both flags exactly as they were.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel_Button is also the form's CancelButton, so Esc leads here too. No file is written
        ' on this path.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Closes with DialogResult.Cancel already set, so a caller using ShowDialog can tell this
        ' path from OK.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The help text says the batch can run without the main program, for example from a login
    ''' script or at startup, and that the options change how it runs. MsgBox is modal, so the
    ''' dialog waits behind it unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shows help text only; nothing is written.
        MsgBox("Zweck: Batchdatei wird für die Synchronisation nicht gebraucht außer Sie wollen ohne GarvaVio synchronisieren also nur über die Batchdatei. Batchdatei kann unabhängig von GarvaVio genutzt werden. Die Batchdatei kann zum Beispiel für Loginscripte gebraucht werden oder um automatisch beim aufstarrten vom PC die Synchronisation zu starten in dem man diese Datei im Autostart einbindet usw. Beschreibung: Scripteditor um eine Batchdatei vom Backupset mit allen aktiven Aufträge zu erstellen. Über verschiedene Optionen kann die Batchdatei nach Ihren Wünschen angepasst werden. Zum Beispiel das bestätigen der Synchronisation deaktivieren so wird nach dem starten der Datei ohne Eingabeaufforderung die Synchronisation gestartet usw.", MsgBoxStyle.Information, Title:="Batch-Datei")
    End Sub
End Class
