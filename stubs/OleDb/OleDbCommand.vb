' Stands in for System.Data.OleDb.OleDbCommand (Jet 4.0 provider): each execution hands the
' statement, turned from Jet SQL into SQLite SQL (JetSql), and its parameters to Mono.Data.Sqlite.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Has only the parameterless constructor and the one taking text and a connection; the real
    ''' OleDbCommand also has one that takes a transaction.
    ''' </summary>
    Public Class OleDbCommand
        Inherits DbCommand

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>
        ''' CommandType is stored but never read, so the text always runs as SQL; the real
        ''' OleDbCommand treats StoredProcedure and TableDirect text differently.
        ''' </summary>
        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Public Shadows Property Connection As OleDbConnection
        Public Shadows ReadOnly Property Parameters As New OleDbParameterCollection
        ''' <summary>
        ''' Kept but never handed to the SQLite command or checked. The real OleDbCommand throws
        ''' InvalidOperationException when its connection has a pending local transaction and that
        ''' transaction is not set here.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(value As DbConnection)
                Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return Parameters
            End Get
        End Property

        ''' <summary>The SQLite statement: placeholders become @p0, @p1... bound in the order the parameters were added.</summary>
        Private Function ToSqlite() As SqliteCommand
            Dim count As Integer
            Dim cmd As New SqliteCommand(JetSql.ToSqlite(CommandText, count), Connection.Sqlite)
            For i As Integer = 0 To count - 1
                Dim value As Object = Parameters.Item(i).Value
                ' A Jet Date/Time keeps whole seconds.
                If TypeOf value Is Date Then value = CDate(value).AddTicks(-(CDate(value).Ticks Mod TimeSpan.TicksPerSecond))
                cmd.Parameters.AddWithValue("@p" & i, value)
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(ExecuteDbDataReader(behavior))
        End Function

        ''' <summary>
        ''' Gives Mono.Data.Sqlite's own reader, not an OleDbDataReader as the real command does.
        ''' </summary>
        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ToSqlite().ExecuteReader(behavior)
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>
        ''' Does nothing in this stub; the real Cancel tries to stop a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing in this stub; the real Prepare builds a prepared statement and throws
        ''' InvalidOperationException when the connection is not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

    End Class

    ''' <summary>
    ''' The Jet SQL the program's statements use that SQLite reads otherwise: ? and @name
    ''' placeholders (bound by position), DELETE * FROM, the reserved words index and Group used
    ''' bare as names, and + beside a string literal (Jet's string concatenation). Text in quotes
    ''' and [brackets] is copied as it is.
    ''' </summary>
    Friend Module JetSql

        Function ToSqlite(sql As String, ByRef count As Integer) As String
            Dim out As New Text.StringBuilder
            Dim afterString As Boolean = False
            Dim i As Integer = 0
            count = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim start As Integer = i
                If c = "'"c OrElse c = "["c Then
                    Dim close As Char = If(c = "'"c, "'"c, "]"c)
                    i = sql.IndexOf(close, i + 1) + 1
                    While c = "'"c AndAlso i > 0 AndAlso i < sql.Length AndAlso sql(i) = "'"c
                        i = sql.IndexOf(close, i + 1) + 1
                    End While
                    If i = 0 Then i = sql.Length
                    out.Append(sql, start, i - start)
                    afterString = (c = "'"c)
                    Continue While
                ElseIf c = "?"c OrElse (c = "@"c AndAlso i + 1 < sql.Length AndAlso IsWordChar(sql(i + 1))) Then
                    i += 1
                    If c = "@"c Then i = WordEnd(sql, i)
                    out.Append("@p").Append(count)
                    count += 1
                ElseIf IsWordChar(c) Then
                    i = WordEnd(sql, i)
                    Dim word As String = sql.Substring(start, i - start)
                    Dim nextWord As String = NextToken(sql, i)
                    If word.Equals("index", StringComparison.OrdinalIgnoreCase) OrElse
                       (word.Equals("group", StringComparison.OrdinalIgnoreCase) AndAlso Not nextWord.Equals("by", StringComparison.OrdinalIgnoreCase)) Then
                        out.Append("["c).Append(word).Append("]"c)
                    Else
                        out.Append(word)
                        If word.Equals("delete", StringComparison.OrdinalIgnoreCase) AndAlso nextWord = "*" Then i = sql.IndexOf("*"c, i) + 1
                    End If
                ElseIf c = "+"c AndAlso (afterString OrElse NextToken(sql, i + 1).StartsWith("'")) Then
                    i += 1
                    out.Append("||")
                Else
                    i += 1
                    out.Append(c)
                    If Char.IsWhiteSpace(c) Then Continue While
                End If
                afterString = False
            End While
            Return out.ToString()
        End Function

        Private Function IsWordChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c
        End Function

        Private Function WordEnd(sql As String, i As Integer) As Integer
            While i < sql.Length AndAlso IsWordChar(sql(i))
                i += 1
            End While
            Return i
        End Function

        ''' <summary>The next word, or the next single character, after white space.</summary>
        Private Function NextToken(sql As String, i As Integer) As String
            While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i))
                i += 1
            End While
            If i >= sql.Length Then Return ""
            If Not IsWordChar(sql(i)) Then Return sql(i)
            Return sql.Substring(i, WordEnd(sql, i) - i)
        End Function

    End Module

End Namespace
