' Stand-in for the Scripting runtime's FileSystemObject (a COM object): the calls the program makes,
' done with System.IO. CreateObject("Scripting.FileSystemObject") finds it by its full name.
Namespace Global.Scripting

    Public Class FileSystemObject
        Public Function FileExists(ByVal path As String) As Boolean
            Return IO.File.Exists(path)
        End Function

        Public Function GetFile(ByVal path As String) As File
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("File not found", path)
            Return New File(New IO.FileInfo(path).Length)
        End Function

        Public Class File
            Friend Sub New(ByVal size As Long)
                Me.Size = size
            End Sub

            Public ReadOnly Property Size As Long
        End Class
    End Class

End Namespace
