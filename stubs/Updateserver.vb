' Stand-in für den Updateserver, den der Code nicht nennt: liefert über HTTP auf 127.0.0.1 die Versionsdatei
' (/version.txt) und die Infodatei (/info.txt), die frmUpdate mit VersionDownload und InfoDownload liest
' (Adressen in set_update.set). Die Tests starten die Klasse selbst; von Hand startet sie
' stubs/Updateserver/Updateserver.vbproj (Aufruf: Updateserver.exe [Port] [Version] [Info]).
Imports System.Net
Imports System.Text
Imports System.Threading

Public Class Updateserver

    Private ReadOnly Horcher As New HttpListener
    Private ReadOnly Version As String
    Private ReadOnly Info As String

    Public Sub New(ByVal Port As Integer, ByVal Version As String, ByVal Info As String)
        Me.Version = Version
        Me.Info = Info
        Horcher.Prefixes.Add("http://127.0.0.1:" & Port & "/")
    End Sub

    Public Sub Starten()
        Horcher.Start()
        Dim Faden As New Thread(AddressOf Bedienen)
        Faden.IsBackground = True
        Faden.Start()
    End Sub

    Public Sub Beenden()
        Horcher.Close()
    End Sub

    Private Sub Bedienen()
        Do
            Dim Anfrage As HttpListenerContext
            Try
                Anfrage = Horcher.GetContext()
            Catch
                Exit Do
            End Try
            Dim Text As String = ""
            Select Case Anfrage.Request.Url.AbsolutePath
                Case "/version.txt"
                    Text = Version
                Case "/info.txt"
                    Text = Info
                Case Else
                    Anfrage.Response.StatusCode = 404
            End Select
            Dim Daten() As Byte = Encoding.UTF8.GetBytes(Text)
            Anfrage.Response.KeepAlive = False
            Anfrage.Response.ContentType = "text/plain; charset=utf-8"
            Anfrage.Response.ContentLength64 = Daten.Length
            Anfrage.Response.OutputStream.Write(Daten, 0, Daten.Length)
            Anfrage.Response.Close()
        Loop
    End Sub

#If UPDATESERVER_EXE Then
    'Start von Hand: Updateserver.exe [Port] [Version] [Info], beenden mit Enter (ohne Eingabe, z. B. < /dev/null: mit Ctrl+C)
    Public Shared Sub Main(ByVal Argumente() As String)
        Dim Port As Integer = If(Argumente.Length > 0, CInt(Argumente(0)), 8088)
        Dim Version As String = If(Argumente.Length > 1, Argumente(1), "9.9.9.9")
        Dim Info As String = If(Argumente.Length > 2, Argumente(2), "GarvaVio 9.9.9.9 ist erschienen.")
        Dim Server As New Updateserver(Port, Version, Info)
        Server.Starten()
        Console.WriteLine("Updateserver läuft auf http://127.0.0.1:" & Port & "/ (version.txt: " & Version & "); Enter oder Ctrl+C beendet ihn.")
        If Console.ReadLine() Is Nothing Then Thread.Sleep(Timeout.Infinite)
        Server.Beenden()
    End Sub
#End If

End Class
