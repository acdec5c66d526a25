' Loads rows from the external Jet database chosen earlier in the wizard and shows them in the
' list view for the user to check. The load handler builds a connection string from DataConn's
' path and password, runs DataConn.RSConnectionString as the query text, and fills the DataSet
' through the adapter field. The connection is kept as a field so the Closing handler can close it
' again.
Imports System.Data.OleDb
Public Class CheckDatabase2
    Dim sqlConn As OleDbConnection
    Dim strConn As String
    Dim aRStest As New OleDbDataAdapter
    Dim dsRStest As New DataSet

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
        Dim frmFinish As New Finish
        frmFinish.ShowDialog()
        Me.Close()

    End Sub

    ''' <summary>
    ''' An error anywhere in the load stops it and is reported to the user, so the list may be partly
    ''' filled or empty.
    ''' </summary>
    Private Sub CheckDatabase2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo LoadError
        'Connect to database
        If DataConn.ExtDatabasePassword = "" Then
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Mode=ReadWrite"
        Else
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Jet OLEDB:Database Password=" & DataConn.ExtDatabasePassword & ";Mode=ReadWrite"
        End If

        Dim oCmd As OleDbCommand
        Dim itemx As ListViewItem
        Dim i As Integer
        sqlConn = New OleDbConnection(strConn)
        sqlConn.Open()

        ' RSConnectionString supplies the SQL text run here, not a connection string.
        oCmd = New OleDbCommand(DataConn.RSConnectionString, sqlConn)
        oCmd.CommandType = CommandType.Text

        aRStest.SelectCommand = oCmd
        aRStest.Fill(dsRStest)
        ' Each row becomes one item with a blank first column, a 1-based row number (row 0 shows
        ' 1), then the row's first two fields; a result with fewer than two columns raises an
        ' error here.
        For i = 0 To dsRStest.Tables(0).Rows.Count - 1
            itemx = Me.lvwSMSRS.Items.Add("")
            itemx.SubItems.Add(CStr(i + 1))
            itemx.SubItems.Add(dsRStest.Tables(0).Rows(i).Item(0).ToString)
            itemx.SubItems.Add(dsRStest.Tables(0).Rows(i).Item(1).ToString)
        Next

        sqlConn.Close()
        Exit Sub
LoadError:
        MsgBox("The list could not be loaded: " & Err.Description, MsgBoxStyle.Exclamation)
        If sqlConn IsNot Nothing Then sqlConn.Close()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Close()
    End Sub

    Private Sub CheckDatabase2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Errors are ignored so closing still works when the load failed before the connection was
        ' created.
        On Error Resume Next
        sqlConn.Close()
        aRStest = Nothing
        dsRStest = Nothing
    End Sub
End Class
