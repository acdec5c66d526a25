' Loads rows from the external Access database named in DataConn into the list view when the form
' opens. It opens a Jet OLE DB connection, runs the query text held in
' DataConn.PNConnectionString, and adds each row with a running number in front. The adapter and
' dataset are form fields that are filled once on load. The closing handler, also reached through
' the back button, closes the connection again and releases both fields.
Option Strict Off
Option Explicit On
' De Form waarin de tabel SMSPN wordt getoond
Public Class CheckDatabase
    Dim sqlConn As OleDb.OleDbConnection
    Dim strConn As String
    Dim aPNtest As New OleDb.OleDbDataAdapter
    Dim dsPNtest As New DataSet

    Private Sub CheckDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error stops the load and is reported, so a failed load can leave the list empty or
        ' partly filled.
        On Error GoTo LoadFailed


        'Maak verbinding met Database
        If DataConn.ExtDatabasePassword = "" Then
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Mode=ReadWrite"
        Else
            ' The password clause is added only when a password is set; both branches open the
            ' file read-write.
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Jet OLEDB:Database Password=" & DataConn.ExtDatabasePassword & ";Mode=ReadWrite"
        End If

        sqlConn = New OleDb.OleDbConnection(strConn)
        sqlConn.Open()
        Dim sqlSelect As New OleDb.OleDbCommand(DataConn.PNConnectionString, sqlConn)
        sqlSelect.CommandType = CommandType.Text
        aPNtest.SelectCommand = sqlSelect
        aPNtest.Fill(dsPNtest)

        Dim i As Integer
        For i = 0 To dsPNtest.Tables(0).Rows.Count - 1
            ' Each item gets a blank first cell, then the row number counting from 1, then columns
            ' 0 to 7.
            With lvwSMSPN.Items.Add("")
                .SubItems.Add(i + 1).ToString()
                .SubItems.Add(dsPNtest.Tables(0).Rows(i).Item(0).ToString)
                .SubItems.Add(dsPNtest.Tables(0).Rows(i).Item(1).ToString)
                .SubItems.Add(dsPNtest.Tables(0).Rows(i).Item(2).ToString)
                .SubItems.Add(dsPNtest.Tables(0).Rows(i).Item(3).ToString)
                ' A null here is shown as an empty sub-item, so later values keep their columns.
                .SubItems.Add(IntText(dsPNtest.Tables(0).Rows(i).Item(4)))
                ' CBool on a null raises an error, which jumps to LoadFailed and stops filling at
                ' this row.
                .SubItems.Add(CStr(CBool(dsPNtest.Tables(0).Rows(i).Item(5))))
                .SubItems.Add(CStr(CBool(dsPNtest.Tables(0).Rows(i).Item(6))))
                .SubItems.Add(IntText(dsPNtest.Tables(0).Rows(i).Item(7)))
            End With
        Next
        sqlConn.Close()
        Exit Sub

LoadFailed:
        MsgBox("The list could not be loaded: " & Err.Description, MsgBoxStyle.Exclamation)
        ' sqlConn is still Nothing when the error happened before the connection was created.
        If Not sqlConn Is Nothing Then sqlConn.Close()
    End Sub

    Private Function IntText(ByVal value As Object) As String
        If IsDBNull(value) Then
            Return ""
        End If
        ' CInt rounds fractions to the nearest even integer, so 2.5 shows as 2.
        Return CStr(CInt(value))
    End Function
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub CheckDatabase_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Errors are ignored here, so closing works even when load never opened a connection.
        On Error Resume Next
        sqlConn.Close()
        aPNtest = Nothing
        dsPNtest = Nothing
    End Sub
End Class
