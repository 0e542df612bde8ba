' Runs a small HTTP file server inside a Windows form and logs each request in a list box. Loading
' the form starts a background thread. That thread opens an HttpListener on the configured host,
' port and subdirectory, and hands each accepted request to its own worker thread. Closing the
' form aborts the listener and waits for that thread. Workers send log lines back to the UI
' thread, serve one HTML file from the configured folder, and answer 404 or 500 otherwise; Option
' Compare Text makes the = string comparisons here case-insensitive.
Option Compare Text
Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.Text


Public Class frmWebserver
    ''' <summary>
    ''' Read once when the form is constructed; the listener prefix uses this field, while the admin
    ''' link and labels read line_42 directly.
    ''' </summary>
    Public Port As Integer = line_42

    Private listener As HttpListener
    Private Shared validExtensions As String() = {".HTM", ".HTML", ".htm", ".html", ".php"}
    Private mainThread As Thread

#Region " Server Thread von aussen beenden" 'Legt bzw. entfernt die Schutzaktivierung des Servers

    ' Dieser Eintrag wurde geschrieben, um zu verhindern, dass sich der Webserver nach dem Beenden anderer 
    ' Module (zB Lisenzsystem) nicht sauber beendet, so dass der Port für den nächsten Start nicht sauber freigegeben wird 
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' Aborting makes the blocked GetContext call throw, which ends the request loop so Join
        ' can return and the port is released.
        Me.listener.Abort()
        Me.mainThread.Join()
    End Sub
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Started after MyBase.OnLoad, so the Load handler has already run AppSetRead.
        Me.mainThread = New Thread(New ThreadStart(AddressOf mainRequestLoop))
        Me.mainThread.Start()
    End Sub


#End Region

#Region " Fenster initialisieren - im Submenü Thread Programm gestartet - druch Form aufruf" 'Startet SmallHTTP WebServer

    Public Sub UpdateListBox(ByVal msg As String)
        If Me.InvokeRequired Then
            ' Invoke is synchronous, so the calling worker waits until the UI thread has added the
            ' line.
            Me.Invoke(New updateListBoxHandler(AddressOf UpdateListBox), New String() {msg})
        Else
            Me.ListBox1.Items.Add(msg)
        End If
    End Sub

    ' Server Funktion
    Private Sub mainRequestLoop()
        Call AppSetRead() ' Hier sind die Definitionen aus APP Setup abgelegt
        Me.listener = New HttpListener()
        Try
            Me.listener.Prefixes.Add("http://" & line_44 & ":" & Me.Port.ToString & "/" & line_41 & "/")
            ' Änderung für Subdirectory der WEBIste berüchsichtigen 
            Me.listener.Start()
            While True
                ' Blocks until a request arrives; after Abort it throws and control leaves the
                ' loop through the Catch.
                Dim ctx As HttpListenerContext = Me.listener.GetContext()
                Dim worker As HttpRequestWorker =
                    New HttpRequestWorker(ctx, Me)
                Dim requestThread As Thread =
                    New Thread(AddressOf worker.ProcessRequest)
                requestThread.Start()
            End While
        Catch e As System.Exception
            ' Probably no big deal
        End Try
    End Sub

#End Region

#Region " Anfrage Threads - je nach Einstellungen des Fensters" 'Thread wird bei jedem neuen, anfragen geöffnet

    Private Class HttpRequestWorker

        Private context As HttpListenerContext
        Private caller As frmWebserver

        Public Sub New(ByVal context As HttpListenerContext, ByVal f As frmWebserver)
            Me.context = context
            Me.caller = f
        End Sub

        Public Sub ProcessRequest()
            Dim msg As String = context.Request.HttpMethod & " " & context.Request.Url.ToString
            caller.UpdateListBox(msg)
            Dim link As Uri = context.Request.Url
            Dim fi As String = link.GetComponents(UriComponents.Path, UriFormat.SafeUnescaped)
            Dim parts() As String = New String() {}
            Dim localPath As String = String.Empty
            Dim extension As String = String.Empty
            Dim response As HttpListenerResponse = context.Response
            Try
                ' Only GET with a non-empty path is served; anything else ends as 404.
                Dim skip As Boolean = Not (context.Request.HttpMethod.ToUpper = "GET" AndAlso Not String.IsNullOrEmpty(fi))
                If Not skip Then
                    parts = fi.Split("/"c)
                End If
                If Not skip Then
                    ' The path component comes without its leading slash, so /web/page.html splits
                    ' into web and page.html and only the file name is joined to line_43; a
                    ' single-segment path has no parts(1), throws and ends as 500.
                    localPath = Path.Combine(line_43, parts(1))
                    extension = Path.GetExtension(parts(1).ToUpper)
                    ' Names such as ..\x that resolve outside the folder are answered with 404.
                    skip = Not IsInsideFolder(line_43, localPath)
                End If
                If Not skip Then
                    response.AddHeader("Cache-Control", "no-cache")
                    response.AddHeader("Pragma", "no-cache")
                    response.StatusCode = 200
                    ' Verwendet Zeichensatz aus Server
                    Dim textEncoding As Encoding = Encoding.Default
                    ' The file text is re-encoded with the system default encoding, and that same
                    ' encoding is declared so the charset sent matches the bytes.
                    response.ContentEncoding = textEncoding
                    response.ContentType = "text/html"
                    Dim data As String = IO.File.ReadAllText(localPath)
                    Dim buffer As Byte() = textEncoding.GetBytes(data)
                    ' Length is set before writing so the body is sent with a fixed length rather
                    ' than chunked.
                    response.ContentLength64 = buffer.Length
                    Dim os As Stream = response.OutputStream
                    os.Write(buffer, 0, buffer.Length)
                    os.Close()
                Else
                    response.StatusCode = 404
                End If
            Catch e As System.Exception
                ' Any failure while reading or sending, such as a missing file, becomes a 500.
                response.StatusCode = 500
            Finally
                ' Closing in Finally completes the response on every path, so clients are not left
                ' waiting.
                response.Close()
            End Try
        End Sub

        Private Shared Function IsInsideFolder(ByVal baseFolder As String, ByVal candidate As String) As Boolean
            ' An empty base falls back to the current directory; GetFullPath resolves .. segments
            ' before the comparison.
            Dim root As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder))
            If Not root.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                ' The trailing separator makes C:\web\ reject C:\webold\a.html, which a bare
                ' C:\web prefix would accept.
                root &= Path.DirectorySeparatorChar
            End If
            Dim full As String = Path.GetFullPath(candidate)
            Return full.StartsWith(root, StringComparison.OrdinalIgnoreCase)
        End Function

    End Class

    ''' <summary>
    ''' Matches UpdateListBox's signature so Invoke can re-enter it on the UI thread.
    ''' </summary>
    Private Delegate Sub updateListBoxHandler(ByVal msg As String)

#End Region

#Region " von MenuleisteSystemkonfiguration aufrufbar"

    Private Sub frmWebserver_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub frmWebserver_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmWebserver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call AppSetRead() ' Hier sind die Definitionen aus APP Setup abgelegt
    End Sub

#End Region

#Region " Webserver Administration aufrufen"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Same address as the listener prefix plus index.html, passed to CallUrl.
        CallUrl("http://" & line_44 & ":" & line_42 & "/" & line_41 & "/index.html")
    End Sub

#End Region

#Region " Werte des Form anpassen"

    Private Sub frmWebserver_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Refreshed on each visibility change so the labels show the values loaded by AppSetRead.
        Me.Label10.Text = "http://" & line_44 & ":" & line_42 & "/" & line_41 & "/index.html"
        Me.Label9.Text = line_43
        Me.Label8.Text = line_41
        Me.Label7.Text = line_42
        Me.Label6.Text = line_44
    End Sub

#End Region

End Class
