' Stand-in for the FileListBox of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility),
' which can't be had here. A ListBox that lists the names of the files in Path that match Pattern.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits System.Windows.Forms.ListBox

        Private pfad As String = System.IO.Directory.GetCurrentDirectory()
        Private muster As String = "*.*"

        ' The folder whose files are listed; the list is read again when it is set.
        Public Property Path() As String
            Get
                Return pfad
            End Get
            Set(ByVal value As String)
                pfad = value
                Refresh()
            End Set
        End Property

        ' The file pattern, such as "Backupset*.set"; the list is read again when it is set.
        Public Property Pattern() As String
            Get
                Return muster
            End Get
            Set(ByVal value As String)
                muster = value
                Refresh()
            End Set
        End Property

        ' The selected file name, "" when none is selected.
        Public ReadOnly Property FileName() As String
            Get
                If SelectedIndex < 0 Then Return ""
                Return CStr(Items(SelectedIndex))
            End Get
        End Property

        Public Overrides Sub Refresh()
            Items.Clear()
            If System.IO.Directory.Exists(pfad) Then
                Dim namen As New System.Collections.Generic.List(Of String)
                For Each datei As String In System.IO.Directory.GetFiles(pfad, muster)
                    namen.Add(System.IO.Path.GetFileName(datei))
                Next
                namen.Sort(System.StringComparer.OrdinalIgnoreCase)
                Items.AddRange(namen.ToArray())
            End If
            MyBase.Refresh()
        End Sub

    End Class

End Namespace
