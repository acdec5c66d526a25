' Stand-in for the Jet Replication Objects library (JRO): the Jet engine's compaction, done here
' on the SQLite files that stand in for Access databases (see stubs/OleDb).
Imports Mono.Data.Sqlite

Namespace JRO

    Public Class JetEngine

        ''' <summary>
        ''' Compacts the database named by the source connection string into a new file named by the
        ''' destination's. As with Jet, the source must be a database and the destination must not exist.
        ''' </summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim source As String = DataSource(SourceConnection)
            Dim dest As String = DataSource(Destconnection)
            If Not IO.File.Exists(source) Then Throw New IO.FileNotFoundException("Could not find file '" & source & "'.")
            If IO.File.Exists(dest) Then Throw New IO.IOException("Database '" & dest & "' already exists.")
            Using cn As New SqliteConnection("Data Source=" & source & ";FailIfMissing=True")
                cn.Open()
                Using cmd As New SqliteCommand("VACUUM INTO @dest", cn)
                    cmd.Parameters.AddWithValue("@dest", dest)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Private Shared Function DataSource(ByVal connection As String) As String
            Dim builder As New Data.Common.DbConnectionStringBuilder()
            builder.ConnectionString = connection
            Return CStr(builder("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function
    End Class

End Namespace
