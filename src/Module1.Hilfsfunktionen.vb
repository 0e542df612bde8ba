' Helper routines that rewrite a text file without one line, test whether a folder has no files
' and no subfolders, and copy the first two command-line arguments into Parameter1 and Parameter2.
Option Compare Text

Imports System.Management
Imports Ionic.Zip

Partial Module Module1

    Sub RemoveLine(ByVal fileName As String, ByVal line As Integer)
        If System.IO.File.Exists(fileName) = True Then
            Dim count As Integer = 1
            Dim sb As New System.Text.StringBuilder
            For Each sLine As String In System.IO.File.ReadAllLines(fileName, System.Text.Encoding.Default)
                ' Lines count from 1, so an out-of-range number rewrites the file with every line
                ' kept.
                If Not count = line Then
                    sb.AppendLine(sLine)
                End If
                count += 1
            Next
            System.IO.File.WriteAllText(fileName, sb.ToString, System.Text.Encoding.Default)
        End If
    End Sub

    Function IsFolderEmpty(Folder As String) As Boolean
        Try
            If System.IO.Directory.GetDirectories(Folder).Length = 0 AndAlso System.IO.Directory.GetFiles(Folder).Length = 0 Then
                Return True
            End If
        Catch ex As Exception
            ' A missing or unreadable folder also yields False, the same as a non-empty one.
            Return False
        End Try
    End Function

    Public Sub ExecuteParams()
        On Error Resume Next
        ' Index 0 holds the program path; with missing arguments, the failing assignments are
        ' skipped and the parameters keep their previous values.
        Dim cmdParams As String() = Environment.GetCommandLineArgs
        Parameter1 = cmdParams(1)
        Parameter2 = cmdParams(2)
    End Sub

End Module
