' Stand-in for ADOX, the COM catalog library that creates Jet databases. Catalog.Create makes a new,
' empty database file on the engine that the OleDb stand-in uses (SQLite).
Imports Mono.Data.Sqlite

Namespace Global.ADOX

    Public Class Catalog
        Public Sub Create(ByVal connectString As String)
            SqliteConnection.CreateFile(System.Data.OleDb.OleDbConnection.DataSourceOf(connectString))
        End Sub
    End Class

End Namespace
