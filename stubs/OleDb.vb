' Stand-in for the Microsoft Jet OLE DB engine, which Linux does not have. These classes take the
' place of System.Data.OleDb's inside Inventory.exe and hand the work to SQLite (Mono.Data.Sqlite):
' the file named by the connection string's Data Source is an SQLite database, "?" markers are
' bound by position as OLE DB does, and the SQL runs as the callers wrote it.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Inner As SqliteConnection
        Private ReadOnly readers As New List(Of SqliteDataReader)
        Private ReadOnly commands As New List(Of OleDbCommand)

        Public Sub New(ByVal connectionString As String)
            Inner = New SqliteConnection("Data Source=" & DataSourceOf(connectionString) & ";FailIfMissing=True")
        End Sub

        ''' <summary>The Data Source of an OLE DB connection string, with the path made native.</summary>
        Friend Shared Function DataSourceOf(ByVal connectionString As String) As String
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return pair(1).Trim().Replace("\", "/")
                End If
            Next
            Throw New ArgumentException("No Data Source in the connection string.")
        End Function

        Public Sub Open()
            Inner.Open()
        End Sub

        Friend Sub Track(ByVal reader As SqliteDataReader)
            readers.Add(reader)
        End Sub

        Friend Sub Track(ByVal command As OleDbCommand)
            If Not commands.Contains(command) Then commands.Add(command)
        End Sub

        ''' <summary>
        ''' Jet lets a connection close under an open reader; SQLite needs the reader closed first.
        ''' The commands' SQLite statements are released here too, not left to the garbage collector.
        ''' </summary>
        Public Sub Close()
            For Each reader As SqliteDataReader In readers
                reader.Close()
            Next
            readers.Clear()
            For Each command As OleDbCommand In commands
                command.Release()
            Next
            commands.Clear()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend Inner As SqliteCommand
        Private ReadOnly connection As OleDbConnection

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.connection = connection
            Inner = New SqliteCommand(commandText, connection.Inner)
            Parameters = New OleDbParameterCollection(Me)
        End Sub

        Public ReadOnly Property Parameters As OleDbParameterCollection

        ''' <summary>Frees the command's SQLite statements; its text and parameters stay for another run.</summary>
        Friend Sub Release()
            Dim fresh As SqliteCommand = CType(Inner.Clone(), SqliteCommand)
            Inner.Dispose()
            Inner = fresh
        End Sub

        Public Function ExecuteNonQuery() As Integer
            connection.Track(Me)
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            connection.Track(Me)
            Dim reader As SqliteDataReader = Inner.ExecuteReader()
            connection.Track(reader)
            Return New OleDbDataReader(reader)
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly command As OleDbCommand

        Friend Sub New(ByVal command As OleDbCommand)
            Me.command = command
        End Sub

        ''' <summary>OLE DB ignores the name: each value fills the next "?" in the statement.</summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            Dim parameter As New SqliteParameter()
            parameter.Value = value
            command.Inner.Parameters.Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly inner As SqliteDataReader

        Friend Sub New(ByVal inner As SqliteDataReader)
            Me.inner = inner
        End Sub

        ''' <summary>The reader is closed once it runs out of rows, so it holds no lock on the file.</summary>
        Public Function Read() As Boolean
            If inner.IsClosed Then Return False
            If inner.Read() Then Return True
            inner.Close()
            Return False
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return inner.GetValue(index)
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return inner.FieldCount
            End Get
        End Property

        Public Sub Close()
            inner.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly connection As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal connection As OleDbConnection)
            Me.connection = connection
            SelectCommand = New OleDbCommand(selectCommandText, connection)
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal connectionString As String)
            Me.New(selectCommandText, New OleDbConnection(connectionString))
        End Sub

        Public ReadOnly Property SelectCommand As OleDbCommand
        Public ReadOnly Property TableMappings As New Common.DataTableMappingCollection()

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        ''' <summary>A closed connection is opened for the fill and closed after, as the OLE DB adapter does.</summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim wasClosed As Boolean = connection.Inner.State = ConnectionState.Closed
            connection.Track(SelectCommand)
            Using adapter As New SqliteDataAdapter(SelectCommand.Inner)
                For Each mapping As Common.DataTableMapping In TableMappings
                    adapter.TableMappings.Add(mapping.SourceTable, mapping.DataSetTable)
                Next
                If wasClosed Then connection.Open()
                Try
                    Return adapter.Fill(dataSet, srcTable)
                Finally
                    If wasClosed Then connection.Close()
                End Try
            End Using
        End Function
    End Class

End Namespace
