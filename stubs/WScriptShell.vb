' Stand-in für das COM-Objekt WScript.Shell (Windows Script Host), das es hier nicht gibt.
' CreateObject("WScript.Shell") findet diese Klasse über ihr ProgId-Attribut (VerknüpfungErstellen,
' Module1.Bereinigung.vb). Nur CreateShortcut und die Verknüpfung mit TargetPath, WindowStyle, IconLocation,
' WorkingDirectory und Save. Save schreibt die Verknüpfung als lesbare Textdatei (statt des
' binären .lnk-Formats) an den angegebenen Pfad.
<System.Runtime.InteropServices.ProgId("WScript.Shell")> _
Public Class WshShell

    Public Function CreateShortcut(ByVal PathLink As String) As Object
        Return New WshShortcut(PathLink)
    End Function

End Class

Public Class WshShortcut

    Private ReadOnly pfad As String

    Public Property TargetPath As String = ""
    Public Property WindowStyle As Integer = 1
    Public Property IconLocation As String = ""
    Public Property WorkingDirectory As String = ""

    Friend Sub New(ByVal PathLink As String)
        pfad = PathLink
    End Sub

    Public Sub Save()
        IO.File.WriteAllLines(pfad, New String() {"[Verknüpfung]", _
            "TargetPath=" & TargetPath, _
            "WorkingDirectory=" & WorkingDirectory, _
            "IconLocation=" & IconLocation, _
            "WindowStyle=" & WindowStyle})
    End Sub

End Class
