' Stand-in for the clsFTP FTP client class: a small FTP client over a socket (RFC 959 control
' connection, passive data connection). MessageString keeps the server's last reply. The file and
' folder actions log in by themselves when no session is open.
Imports System.Net.Sockets

Namespace Global.FTP

    Public Class clsFTP
        Public Property RemoteHost As String
        Public Property RemoteUser As String
        Public Property RemotePassword As String
        Public Property RemotePort As Integer = 21
        Public Property MessageString As String = ""

        Private client As TcpClient
        Private reader As IO.StreamReader
        Private writer As IO.StreamWriter

        Public Function Login() As Boolean
            CloseConnection()
            client = New TcpClient(RemoteHost, RemotePort)
            reader = New IO.StreamReader(client.GetStream(), Text.Encoding.ASCII)
            writer = New IO.StreamWriter(client.GetStream(), Text.Encoding.ASCII)
            writer.NewLine = vbCrLf
            writer.AutoFlush = True
            If ReadReply() <> 220 Then Return False
            Dim code As Integer = Send("USER " & RemoteUser)
            If code = 331 Then code = Send("PASS " & RemotePassword)
            Return code = 230
        End Function

        Public Function ChangeDirectory(ByVal directory As String) As Boolean
            Return Command("CWD " & directory) = 250
        End Function

        Public Function SetBinaryMode(ByVal binary As Boolean) As Boolean
            Return Command("TYPE " & If(binary, "I", "A")) = 200
        End Function

        ''' <summary>Stores the local file under its own name in the current remote folder.</summary>
        Public Sub UploadFile(ByVal fileName As String)
            Using source As IO.Stream = IO.File.OpenRead(fileName)
                If Command("PASV") <> 227 Then Throw New IO.IOException(MessageString)
                Dim numbers() As String = MessageString.Substring(MessageString.IndexOf("("c) + 1).Split(")"c)(0).Split(","c)
                Using data As New TcpClient(String.Join(".", numbers, 0, 4), CInt(numbers(4)) * 256 + CInt(numbers(5)))
                    Dim code As Integer = Send("STOR " & fileName.Substring(fileName.Replace("\", "/").LastIndexOf("/"c) + 1))
                    If code <> 150 AndAlso code <> 125 Then Throw New IO.IOException(MessageString)
                    source.CopyTo(data.GetStream())
                End Using
            End Using
            If ReadReply() <> 226 Then Throw New IO.IOException(MessageString)
        End Sub

        Public Function CreateDirectory(ByVal directory As String) As Boolean
            Return Command("MKD " & directory) = 257
        End Function

        Public Function DeleteFile(ByVal fileName As String) As Boolean
            Return Command("DELE " & fileName) = 250
        End Function

        Public Function RemoveDirectory(ByVal directory As String) As Boolean
            Return Command("RMD " & directory) = 250
        End Function

        Public Function RenameFile(ByVal oldName As String, ByVal newName As String) As Boolean
            Return Command("RNFR " & oldName) = 350 AndAlso Send("RNTO " & newName) = 250
        End Function

        Public Sub CloseConnection()
            If client Is Nothing Then Exit Sub
            Try
                Send("QUIT")
            Catch ex As Exception
            End Try
            client.Close()
            client = Nothing
        End Sub

        ''' <summary>Sends a command in the open session, logging in first when there is none.</summary>
        Private Function Command(ByVal line As String) As Integer
            If client Is Nothing AndAlso Not Login() Then Throw New IO.IOException("Login failed: " & MessageString)
            Return Send(line)
        End Function

        Private Function Send(ByVal line As String) As Integer
            writer.WriteLine(line)
            Return ReadReply()
        End Function

        ''' <summary>Reads one reply, single or multi-line, and returns its three-digit code.</summary>
        Private Function ReadReply() As Integer
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Throw New IO.IOException("The FTP server closed the connection.")
            MessageString = line
            If line.Length > 3 AndAlso line(3) = "-"c Then
                Do
                    line = reader.ReadLine()
                    MessageString &= vbCrLf & line
                Loop Until line Is Nothing OrElse (line.Length > 3 AndAlso line.StartsWith(MessageString.Substring(0, 3)) AndAlso line(3) = " "c)
            End If
            Return CInt(MessageString.Substring(0, 3))
        End Function
    End Class

End Namespace
