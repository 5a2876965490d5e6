Imports System.Net.Sockets

''' <summary>
''' A server from Debian's packages on 127.0.0.1 and a free port, for one fixture: it keeps what
''' the server prints, and stops with the fixture.
''' </summary>
Public Class LocalServer
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly server As New Process
    Private ReadOnly printed As New Text.StringBuilder

    Public Sub New(ByVal pythonModule As String, ByVal arguments As String)
        ' Port 0 lets the system choose a free port; the listener is stopped right away so the
        ' server can bind that port.
        Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        ' -u keeps python3 unbuffered so lines reach Keep as they are printed; {0} in the
        ' arguments receives the port.
        server.StartInfo = New ProcessStartInfo("/usr/bin/python3", "-u -m " & pythonModule & " " & String.Format(arguments, Port)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        ' Standard output and error both feed one buffer from other threads, which is why Keep and
        ' Output lock it.
        AddHandler server.OutputDataReceived, AddressOf Keep
        AddHandler server.ErrorDataReceived, AddressOf Keep
        server.Start()
        server.BeginOutputReadLine()
        server.BeginErrorReadLine()
        ' Up to 100 connection tries 100 ms apart, about ten seconds; the first connection that
        ' succeeds ends the constructor, and otherwise the exception carries all the server
        ' printed.
        For attempt As Integer = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", Port)
                    Exit Sub
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New InvalidOperationException(pythonModule & " did not start: " & Output)
    End Sub

    Private Sub Keep(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        SyncLock printed
            ' At the end of a stream Data is Nothing, which AppendLine turns into an empty line.
            printed.AppendLine(e.Data)
        End SyncLock
    End Sub

    Public ReadOnly Property Output As String
        Get
            SyncLock printed
                Return printed.ToString()
            End SyncLock
        End Get
    End Property

    ''' <summary>The last message an SMTP sink printed that holds the text, waiting a few seconds for it.</summary>
    Public Function Message(ByVal containing As String) As String
        For attempt As Integer = 1 To 50
            ' Output is split on the sink's separator line and the last piece holding the text
            ' wins; 50 tries with Pump(100) between them, and an empty string if none matched.
            Dim found As String = Output.Split({"---------- MESSAGE FOLLOWS ----------"}, StringSplitOptions.None).LastOrDefault(Function(m) m.Contains(containing))
            If found IsNot Nothing Then Return found
            Pump(100)
        Next
        Return ""
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill, then WaitForExit, so the server process has ended when Dispose returns.
        server.Kill()
        server.WaitForExit()
    End Sub
End Class
