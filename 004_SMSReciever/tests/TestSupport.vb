Imports Mono.Data.Sqlite

' Tests run the program's forms in the test process. Its start-up folder (where the program keeps
' Database.mdb) is the test host's: Database.mdb is made there, and the registry, fresh each test.
<CollectionDefinition("Program", DisableParallelization:=True)>
Public Class ProgramCollection
End Class

Public Module TestSupport

    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Db As String = Path.Combine(Folder, "Database.mdb")

    Public Sub FreshStart()
        For Each company As String In {"Software\LansaVik Co", "Software\DORLALIA Software Co"}
            Registry.LocalMachine.DeleteSubKeyTree(company, False)
            Registry.CurrentUser.DeleteSubKeyTree(company, False)
        Next
        SqliteConnection.ClearAllPools()
        File.Delete(Db)
        Using cn As New SqliteConnection("Data Source=" & Db)
            cn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Using cn As New SqliteConnection("Data Source=" & Db & ";FailIfMissing=True")
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Dim table As New DataTable()
                table.Load(cmd.ExecuteReader())
                Return table
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Answers each dialog the program opens while the returned timer runs: the handler gets the
    ''' dialog (a form, or Mono's message box form) and closes it, or leaves it for the next tick.
    ''' </summary>
    Public Function AnswerDialogs(ByVal handler As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Modal OrElse f.GetType().Name = "MessageBoxForm" Then handler(f)
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(target)
    End Function

End Module
