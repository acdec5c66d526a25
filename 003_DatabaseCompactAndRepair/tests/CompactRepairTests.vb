Imports Mono.Data.Sqlite
Imports Database_Compact_And_Repair

Public Class CompactRepairTests

    Private ReadOnly Folder As String = Application.StartupPath
    ''' <summary>
    ''' The file the form works on, beside the executable.
    ''' </summary>
    Private ReadOnly Db As String = Path.Combine(Application.StartupPath, "Database.mdb")
    ''' <summary>
    ''' One colour per image-list slot (0 gray, 1 green, 2 red), so the colour of the shown picture
    ''' tells which slot the form chose.
    ''' </summary>
    Private Shared ReadOnly Shown As Color() = {Color.Gray, Color.Green, Color.Red}

    ''' <summary>
    ''' Each row adds a 20000-byte blob that is deleted at the end; the freed pages make a compacted
    ''' file smaller than the original.
    ''' </summary>
    Private Sub MakeDatabase(ByVal rows As Integer)
        Using cn As New SqliteConnection("Data Source=" & Db)
            cn.Open()
            Using cmd As New SqliteCommand("CREATE TABLE t (x TEXT); CREATE TABLE junk (b BLOB);", cn)
                cmd.ExecuteNonQuery()
            End Using
            For i As Integer = 1 To rows
                Using cmd As New SqliteCommand("INSERT INTO t VALUES (@x); INSERT INTO junk VALUES (zeroblob(20000));", cn)
                    cmd.Parameters.AddWithValue("@x", "row" & i)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            Using cmd As New SqliteCommand("DELETE FROM junk", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function RowCount() As Long
        ' FailIfMissing turns a missing file into an error instead of creating a new empty
        ' database.
        Using cn As New SqliteConnection("Data Source=" & Db & ";FailIfMissing=True")
            cn.Open()
            Using cmd As New SqliteCommand("SELECT COUNT(*) FROM t", cn)
                Return CLng(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ' Runs a button on the real window, with images told apart by colour, and returns the shown colour.
    Private Function Click(ByVal repair As Boolean) As Color
        Using f As New frmCompactRepair()
            f.Show()
            f.ImageList1.Images.Clear()
            For Each c As Color In Shown
                Dim b As New Bitmap(16, 16)
                Using g As Graphics = Graphics.FromImage(b)
                    g.Clear(c)
                End Using
                f.ImageList1.Images.Add(b)
            Next
            Dim box As PictureBox = If(repair, f.pboRepair, f.pboCompact)
            If repair Then f.btnRepair.PerformClick() Else f.btnCompact.PerformClick()
            ' The centre pixel of the 16x16 solid bitmap gives its colour.
            Return CType(box.Image, Bitmap).GetPixel(8, 8)
        End Using
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub CompactKeepsRowsAndReplacesTheFile(ByVal repair As Boolean)
        ' Pooled connections keep the file open, so they are cleared first to let File.Delete and
        ' the form replace the file.
        SqliteConnection.ClearAllPools()
        File.Delete(Db)
        MakeDatabase(50)
        Dim before As Long = New FileInfo(Db).Length

        ' Green (slot 1) means success, and the checks below confirm the rows survive and the file
        ' shrinks.
        Assert.Equal(Shown(1).ToArgb(), Click(repair).ToArgb())
        Assert.Equal(50L, RowCount())
        Assert.True(New FileInfo(Db).Length < before)
        ' No working copy named Database2.mdb is left behind.
        Assert.False(File.Exists(Path.Combine(Folder, "Database2.mdb")))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub MissingDatabaseShowsFailure(ByVal repair As Boolean)
        SqliteConnection.ClearAllPools()
        File.Delete(Db)

        ' Red (slot 2) means failure, and no database is created.
        Assert.Equal(Shown(2).ToArgb(), Click(repair).ToArgb())
        Assert.False(File.Exists(Db))
    End Sub

End Class
