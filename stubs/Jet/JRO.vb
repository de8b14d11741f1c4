' Stands in for JRO.JetEngine (Jet and Replication Objects, a COM library): CompactDatabase writes the
' database of the first Jet connection string, compacted, to the file of the second (SQLite VACUUM INTO),
' which, as with Jet, must not exist yet.
Namespace Global.JRO

    Public Class JetEngine
        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Dim c As New System.Data.OleDb.OleDbConnection(SourceConnection)
            c.Open()
            Try
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("VACUUM INTO @file", c.Db)
                    cmd.Parameters.AddWithValue("@file", System.Data.OleDb.OleDbConnection.FileOf(Destconnection))
                    cmd.ExecuteNonQuery()
                End Using
            Finally
                c.Close()
            End Try
        End Sub
    End Class

End Namespace
