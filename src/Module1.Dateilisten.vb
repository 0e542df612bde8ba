' Collects directory paths and file lists for folder trees. Four recursive walkers return every
' subfolder under a starting directory, depth first, and echo each path into a list box on
' frmStatus: the Bereinigung variants use ListBox5, the others ListBox1. Four GetFileList wrappers
' each create an empty list, pass it with the root and SubFolders flag to the matching SeekFiles
' routine, and return that same list.
Option Compare Text

Imports System.IO

Partial Module Module1
    Private Function getAllFolders(Verzeichnis As String) As String()
        ' Errors inside the walk are suppressed instead of being raised to the caller.
        On Error Resume Next

        Dim DI As New DirectoryInfo(Verzeichnis)
        ' An upper bound of -1 makes a zero-length array, so a folder without subfolders yields an
        ' empty array, never Nothing.
        Dim result(-1) As String
        For Each d As DirectoryInfo In DI.GetDirectories()
            ' Grows the array by one slot: with 2 entries, ReDim result(2) gives 3 slots and the
            ' path goes into index 2.
            ReDim Preserve result(result.Length)
            result(result.Length - 1) = d.FullName
            frmStatus.ListBox1.Items.Add(d.FullName)
            ' Each subfolder comes before its own descendants, e.g. Root\A, Root\A\X, Root\B.
            For Each f As String In getAllFolders(d.FullName)
                ReDim Preserve result(result.Length)
                result(result.Length - 1) = f
            Next
        Next
        Return result
    End Function

    ''' <summary>
    ''' Same walk as getAllFolders, but it recurses only into itself.
    ''' </summary>
    Private Function getAllFoldersPlaner(Verzeichnis As String) As String()
        On Error Resume Next

        Dim DI As New DirectoryInfo(Verzeichnis)
        Dim result(-1) As String
        For Each d As DirectoryInfo In DI.GetDirectories()
            ReDim Preserve result(result.Length)
            result(result.Length - 1) = d.FullName
            frmStatus.ListBox1.Items.Add(d.FullName)
            For Each f As String In getAllFoldersPlaner(d.FullName)
                ReDim Preserve result(result.Length)
                result(result.Length - 1) = f
            Next
        Next
        Return result
    End Function

    Public Function GetFileList(ByVal Root As String, Optional ByVal SubFolders As Boolean = True) As List(Of String)
        Dim R As New List(Of String)
        ' Callers get back the list object passed here, after SeekFiles has run on it.
        SeekFiles(Root, R, SubFolders)
        Return R
    End Function

    Public Function GetFileListPlaner(ByVal Root As String, Optional ByVal SubFolders As Boolean = True) As List(Of String)
        Dim R As New List(Of String)
        SeekFilesPlaner(Root, R, SubFolders)
        Return R
    End Function

    ''' <summary>
    ''' Same walk, but paths are shown in ListBox5.
    ''' </summary>
    Private Function getAllFoldersBereinigung(Verzeichnis As String) As String()
        On Error Resume Next

        Dim DI As New DirectoryInfo(Verzeichnis)
        Dim result(-1) As String
        For Each d As DirectoryInfo In DI.GetDirectories()
            ReDim Preserve result(result.Length)
            result(result.Length - 1) = d.FullName
            frmStatus.ListBox5.Items.Add(d.FullName)
            For Each f As String In getAllFoldersBereinigung(d.FullName)
                ReDim Preserve result(result.Length)
                result(result.Length - 1) = f
            Next
        Next
        Return result
    End Function

    ''' <summary>
    ''' Same walk as getAllFoldersBereinigung, recursing into itself.
    ''' </summary>
    Private Function getAllFoldersBereinigungPlaner(Verzeichnis As String) As String()
        On Error Resume Next

        Dim DI As New DirectoryInfo(Verzeichnis)
        Dim result(-1) As String
        For Each d As DirectoryInfo In DI.GetDirectories()
            ReDim Preserve result(result.Length)
            result(result.Length - 1) = d.FullName
            frmStatus.ListBox5.Items.Add(d.FullName)
            For Each f As String In getAllFoldersBereinigungPlaner(d.FullName)
                ReDim Preserve result(result.Length)
                result(result.Length - 1) = f
            Next
        Next
        Return result
    End Function


    Public Function GetFileListBereinigung(ByVal Root As String, Optional ByVal SubFolders As Boolean = True) As List(Of String)
        Dim R As New List(Of String)
        SeekFilesBereinigung(Root, R, SubFolders)
        Return R
    End Function

    ''' <summary>
    ''' Works like GetFileListBereinigung but delegates to SeekFilesBereinigungPlaner.
    ''' </summary>
    Public Function GetFileListBereinigungPlaner(ByVal Root As String, Optional ByVal SubFolders As Boolean = True) As List(Of String)
        Dim R As New List(Of String)
        SeekFilesBereinigungPlaner(Root, R, SubFolders)
        Return R
    End Function
End Module
