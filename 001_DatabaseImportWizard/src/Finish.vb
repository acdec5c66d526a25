' Final wizard step that copies rows from an external Jet database into the application's local
' Database.mdb. Each Accept button builds a connection to the external file from DataConn's path
' and password, runs the stored select text there, and inserts every row whose first column is
' non-blank into tblSMSTelNo or tblSMSRS, stepping a progress bar per row. The local connection is
' a form field shared by both imports. Both connections are opened at the start of an import and
' closed in its Finally block. The Write buttons save edited select text through DataConn, and
' Back reopens the column-selection form matching DataConn's table choice.
Imports System.data.oledb
Imports System.ComponentModel
Public Class Finish

    Dim strAppPath As String = Application.StartupPath
    ''' <summary>
    ''' Points at Database.mdb in the folder the executable was started from, opened read-write.
    ''' </summary>
    Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=YOUR_PASSWORD;Mode=ReadWrite"

    ''' <summary>
    ''' Created once with the form and reused: each Accept handler opens it and closes it again in
    ''' Finally, so the two imports cannot both hold it open.
    ''' </summary>
    Dim sqlConn As New OleDbConnection(strConn)

    ''' <summary>
    ''' Rebuilt on every Accept click from the current external path and password.
    ''' </summary>
    Dim sqlConn2 As OleDbConnection
    Dim strConn2 As String

    Dim aPNtest As New OleDbDataAdapter()
    Dim dsPNtest As New DataSet()

    Dim aRStest As New OleDbDataAdapter()
    Dim dsRStest As New DataSet()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Form Controls"
    ''' <summary>
    ''' Shows the stored select text for each import so the user can review or edit it before
    ''' running it.
    ''' </summary>
    Private Sub Finish_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPNConnectionString.Text = DataConn.PNConnectionString
        txtRSConnectionString.Text = DataConn.RSConnectionString
    End Sub

    ''' <summary>
    ''' The form is hidden before the modal column-selection dialog runs and closed once that dialog
    ''' returns.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Hide()
        Select Case DataConn.eIntDatatable
            Case DatabaseConnection.IntDatatable.Phonebook
                Dim frmScelectColumns As New SelectDataColumns()
                frmScelectColumns.ShowDialog()
            Case DatabaseConnection.IntDatatable.ReceiveSend
                Dim frmScelectColumns As New SelectDataColumns2()
                frmScelectColumns.ShowDialog()
        End Select
        Me.Close()
    End Sub
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Me.Close()
    End Sub
    Private Sub chkPNConnString_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPNConnString.CheckedChanged
        txtPNConnectionString.Enabled = chkPNConnString.Checked
    End Sub
#End Region

    Private Sub btnAcceptPN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcceptPN.Click
        ' An empty password leaves the Jet password clause out of the connection string entirely.
        If DataConn.ExtDatabasePassword = "" Then
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Mode=ReadWrite"
        Else
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Jet OLEDB:Database Password=" & DataConn.ExtDatabasePassword & ";Mode=ReadWrite"
        End If
        sqlConn2 = New OleDbConnection(strConn2)

        sqlConn2.Open()
        sqlConn.Open()

        Dim rs As Integer
        Dim sqlSelect As OleDbCommand
        Dim sqlUpdate As OleDbCommand

        Try
        ' Despite its name, PNConnectionString holds the SQL text that is executed as the SELECT
        ' against the external database.
        sqlSelect = New OleDbCommand(DataConn.PNConnectionString, sqlConn2)
        sqlSelect.CommandType = CommandType.Text

        aPNtest.SelectCommand = sqlSelect
        ' Clearing first keeps rows from an earlier click from being inserted a second time.
        dsPNtest.Clear()
        aPNtest.Fill(dsPNtest)

        With pbPN
            .Value = 0
            ' The bar is stepped once per source row, including skipped rows, so its range matches
            ' the row count.
            .Maximum = dsPNtest.Tables(0).Rows.Count
            .Visible = True
        End With

        ' Source columns are read by position: 0 TelNo, 1 Name, 2 Email, 3 Fax, 4 Group, 5
        ' Authorized, 6 SMS2Meny, 7 Credits. The query must return at least eight columns in that
        ' order.
        For rs = 0 To dsPNtest.Tables(0).Rows.Count - 1

            'Add the data from the current source row to the local database
            If Trim(dsPNtest.Tables(0).Rows(rs).Item(0).ToString).Length > 0 Then
                ' Jet OLE DB binds ? placeholders by the order parameters are added, so the @
                ' names are ignored. Group is bracketed because it is a reserved word.
                sqlUpdate = New OleDbCommand("INSERT INTO tblSMSTelNo (TelNo,Name,Email,Fax,[Group],Authorized,SMS2Meny,Credits) VALUES (?,?,?,?,?,?,?,?)", sqlConn)
                sqlUpdate.CommandType = CommandType.Text
                sqlUpdate.Parameters.AddWithValue("@TelNo", dsPNtest.Tables(0).Rows(rs).Item(0).ToString)
                sqlUpdate.Parameters.AddWithValue("@Name", dsPNtest.Tables(0).Rows(rs).Item(1).ToString)
                sqlUpdate.Parameters.AddWithValue("@Email", dsPNtest.Tables(0).Rows(rs).Item(2).ToString)
                sqlUpdate.Parameters.AddWithValue("@Fax", dsPNtest.Tables(0).Rows(rs).Item(3).ToString)
                ' Columns 4 to 7 are passed as raw values rather than strings, so their types and
                ' DBNull reach the insert unchanged.
                sqlUpdate.Parameters.AddWithValue("@Group", dsPNtest.Tables(0).Rows(rs).Item(4))
                sqlUpdate.Parameters.AddWithValue("@Authorized", dsPNtest.Tables(0).Rows(rs).Item(5))
                sqlUpdate.Parameters.AddWithValue("@SMS2Meny", dsPNtest.Tables(0).Rows(rs).Item(6))
                sqlUpdate.Parameters.AddWithValue("@Credits", dsPNtest.Tables(0).Rows(rs).Item(7))
                ' A failing row, such as one that violates a key, is dropped and the loop carries
                ' on with the next row.
                Try
                    sqlUpdate.ExecuteNonQuery()
                Catch ex As Exception
                    sqlUpdate.Cancel()
                End Try
            End If
            pbPN.PerformStep()
        Next
        pbPN.Visible = False

        Finally
        ' Closing here also covers a failure in Fill or in the progress-bar setup.
        sqlConn2.Close()
        sqlConn.Close()
        End Try
    End Sub

    Private Sub chkRSConnString_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRSConnString.CheckedChanged
        txtRSConnectionString.Enabled = chkRSConnString.Checked
    End Sub

    Private Sub btnAcceptRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcceptRS.Click
        If DataConn.ExtDatabasePassword = "" Then
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Mode=ReadWrite"
        Else
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Jet OLEDB:Database Password=" & DataConn.ExtDatabasePassword & ";Mode=ReadWrite"
        End If
        sqlConn2 = New OleDbConnection(strConn2)

        sqlConn2.Open()
        sqlConn.Open()

        Dim rs As Integer
        Dim sqlSelect As OleDbCommand
        Dim sqlUpdate As OleDbCommand

        Try
        sqlSelect = New OleDbCommand(DataConn.RSConnectionString, sqlConn2)
        sqlSelect.CommandType = CommandType.Text

        aRStest.SelectCommand = sqlSelect
        dsRStest.Clear()
        aRStest.Fill(dsRStest)

        With pbRS
            .Value = 0
            .Maximum = dsRStest.Tables(0).Rows.Count
            .Visible = True
        End With

        For rs = 0 To dsRStest.Tables(0).Rows.Count - 1

            'Add the data from the current source row to the local database
            If Trim(dsRStest.Tables(0).Rows(rs).Item(0).ToString).Length > 0 Then
                ' The RS source must return at least two columns: received text first, then sent
                ' text.
                sqlUpdate = New OleDbCommand("INSERT INTO tblSMSRS (SMSRecieve,SMSSend) VALUES (?,?)", sqlConn)
                sqlUpdate.CommandType = CommandType.Text
                sqlUpdate.Parameters.AddWithValue("@SMSRecieve", dsRStest.Tables(0).Rows(rs).Item(0).ToString)
                ' Single quotes are removed from the sent text, so "don't" is stored as "dont".
                sqlUpdate.Parameters.AddWithValue("@SMSSend", dsRStest.Tables(0).Rows(rs).Item(1).ToString.Replace("'", ""))
                Try
                    sqlUpdate.ExecuteNonQuery()
                Catch ex As Exception
                    sqlUpdate.Cancel()
                End Try
            End If
            pbRS.PerformStep()
        Next
        pbRS.Visible = False

        ' After a successful RS import the edited select text is saved. The PN import saves
        ' nothing; only btnWrittePN_Click stores the PN text.
        DataConn.RSConnectionString = txtRSConnectionString.Text
        DataConn.WritteRegConnRS()
        DataConn.WritteRegistryDatabaseConn()

        Finally
        sqlConn2.Close()
        sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the edited PN select text without running an import.
    ''' </summary>
    Private Sub btnWrittePN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrittePN.Click
        DataConn.PNConnectionString = txtPNConnectionString.Text
        DataConn.WritteRegConnPN()
        DataConn.WritteRegistryDatabaseConn()
    End Sub

    Private Sub btnWritteRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWritteRS.Click
        DataConn.RSConnectionString = txtRSConnectionString.Text
        DataConn.WritteRegConnRS()
        DataConn.WritteRegistryDatabaseConn()
    End Sub

    Private Sub Finish_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Lets closing continue when sqlConn2 was never created because no Accept button was
        ' clicked.
        On Error Resume Next
        sqlConn2.Close()
        sqlConn.Close()

        aPNtest = Nothing
        dsPNtest = Nothing

        aRStest = Nothing
        dsRStest = Nothing
    End Sub
End Class
