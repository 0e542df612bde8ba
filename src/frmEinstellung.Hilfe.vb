' Four help buttons on the settings form each show a fixed German explanation in a modal message
' box, titled after the setting it describes. The handlers share no state, can be clicked in any
' order and change no setting.
Partial Public Class frmEinstellung
    Inherits Form

#Region "Hilfe"
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Explains the web start directory name, which becomes the first path segment of the
        ' server address, ahead of index.html.
        MsgBox("Definieren Sie den Namen für das Startverzeichnis. Zum Beispiel MeinWeb, dann würde die Adresse so lauten: http://127.0.0.127:9090/MeinWeb/index.html", , "Web Startverzeichnis")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' States the default port 9090 and a range of 1 to 65000; the range is only text and is
        ' not checked here.
        MsgBox("Standard ist der Anschluss 9090 definiert. Wenn diese Besetzt ist dann müssen Sie einen anderen wählen 1-65000. Standard für Web ist 80, dieser ist meistens auf einem Server schon besetzt.", , "Anschlussnummer für Webserver")
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Help for the local web folder where the HTML files are created; the program needs
        ' administrator rights on it while the server runs.
        MsgBox("Wählen Sie das Lokales Webverzeichnis aus wo sich die html Dateien sich befinden. GarvaVio wird dann in diesem Verzeichnis die HTML Dateien erstellen und bearbeiten. Standard ist das Programmverzeichnis definiert. Sie können aber aus Administratorischen Gründen ein anderes Verzeichnis wählen. Die einzige bedinngung, GarvaVio muss Administrator Rechte auf diesem Verzeichnis haben, und immer Zugriff haben so lange der Webserver läuft.", , "Lokales Webverzeichnis")
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Tells the user that starting the web server requires running the program as
        ' administrator.
        MsgBox("Web-Server starten. Um den Web-Server starten zu können müssen Sie Administrationsrechte auf dem Rechner haben. Starten Sie GarvaVio als Administrator (Rechte Maustaste auf Desktopicon von GarvaVio und im Kontextmenu als Administrator starten).", , "Web-Server")
    End Sub
#End Region
End Class
