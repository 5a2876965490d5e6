' Stand-in for the VB6 compatibility library's FileListBox: a list of the names of the files in
' Path that match Pattern, in name order.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits ListBox

        ''' <summary>
        ''' Path starts empty here, so nothing lists until set; the library's FileListBox starts at
        ''' the current directory.
        ''' </summary>
        Private folder As String = ""
        Private filePattern As String = "*.*"

        Public Property Path As String
            Get
                Return folder
            End Get
            Set(ByVal value As String)
                folder = value
                Refresh()
            End Set
        End Property

        Public Property Pattern As String
            Get
                Return filePattern
            End Get
            Set(ByVal value As String)
                filePattern = value
                Refresh()
            End Set
        End Property

        Public Overrides Sub Refresh()
            Items.Clear()
            If folder <> "" AndAlso IO.Directory.Exists(folder) Then
                Dim names As New List(Of String)
                For Each file As String In IO.Directory.GetFiles(folder, filePattern)
                    names.Add(IO.Path.GetFileName(file))
                Next
                names.Sort(StringComparer.OrdinalIgnoreCase)
                Items.AddRange(names.ToArray())
            End If
            MyBase.Refresh()
        End Sub
    End Class

End Namespace
