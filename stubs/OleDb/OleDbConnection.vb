' Stands in for System.Data.OleDb.OleDbConnection (Jet 4.0 provider): the .mdb named by
' "Data Source" is a SQLite file, opened through Mono.Data.Sqlite. Provider, password, Mode and
' the other Jet keys are accepted and ignored.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Friend ReadOnly Sqlite As New SqliteConnection
        Private m_ConnectionString As String = ""
        Private m_DataSource As String = ""

        Shared Sub New()
            ' Mono.Data.Sqlite also finds these by their attribute, but only in assemblies already
            ' loaded when it first looks.
            SqliteFunction.RegisterFunction(GetType(JetCDbl))
            SqliteFunction.RegisterFunction(GetType(JetCDate))
            SqliteFunction.RegisterFunction(GetType(JetDateValue))
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return m_ConnectionString
            End Get
            Set(value As String)
                m_DataSource = ""
                For Each part As String In value.Split(";"c)
                    Dim pair() As String = part.Split(New Char() {"="c}, 2)
                    If pair.Length = 2 AndAlso String.Equals(pair(0).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        m_DataSource = pair(1).Trim().Replace("\"c, "/"c)
                    End If
                Next
                ' Jet does not create a missing database file, so neither does this.
                Sqlite.ConnectionString = "Data Source=" & m_DataSource & ";FailIfMissing=True"
                m_ConnectionString = value
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return m_DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Sqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Overrides Sub Open()
            Sqlite.Open()
        End Sub

        Public Overrides Sub Close()
            Sqlite.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Sqlite.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction(isolationLevel))
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>
        ''' The Tables rowset from sqlite_master: TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE
        ''' ("TABLE" or "VIEW"; SQLite's own tables are "SYSTEM TABLE"), filtered by the restrictions
        ''' that are not Nothing.
        ''' </summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions() As Object) As DataTable
            Dim tables As New DataTable("Tables")
            For Each name As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                tables.Columns.Add(name, GetType(String))
            Next
            Using cmd As New SqliteCommand("SELECT name, CASE WHEN name LIKE 'sqlite\_%' ESCAPE '\' THEN 'SYSTEM TABLE' ELSE upper(type) END FROM sqlite_master WHERE type IN ('table','view') ORDER BY name", Sqlite)
                Using rows As SqliteDataReader = cmd.ExecuteReader()
                    While rows.Read()
                        Dim row() As Object = {Nothing, Nothing, rows.GetString(0), rows.GetString(1)}
                        Dim fits As Boolean = True
                        For i As Integer = 0 To If(restrictions Is Nothing, -1, Math.Min(restrictions.Length, 4) - 1)
                            If restrictions(i) IsNot Nothing AndAlso Not String.Equals(CStr(restrictions(i)), CStr(row(i)), StringComparison.OrdinalIgnoreCase) Then fits = False
                        Next
                        If fits Then tables.Rows.Add(row)
                    End While
                End Using
            End Using
            Return tables
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Sqlite.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>Stands in for System.Data.OleDb.OleDbSchemaGuid: the rowset GUIDs the code asks for.</summary>
    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    ''' <summary>
    ''' Stands in for System.Data.OleDb.OleDbTransaction: the SQLite transaction of the connection,
    ''' which every command on that connection runs in until Commit or Rollback.
    ''' </summary>
    Public Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly m_Connection As OleDbConnection
        Private ReadOnly m_Sqlite As DbTransaction

        Friend Sub New(connection As OleDbConnection, sqlite As DbTransaction)
            m_Connection = connection
            m_Sqlite = sqlite
        End Sub

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return m_Sqlite.IsolationLevel
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return m_Connection
            End Get
        End Property

        Public Overrides Sub Commit()
            m_Sqlite.Commit()
        End Sub

        Public Overrides Sub Rollback()
            m_Sqlite.Rollback()
        End Sub

    End Class

End Namespace
