' Lists every column of the tables named in DataConn.ExtDatatableList, lets the user drag
' "table.column" names into two expression boxes and build an inner join from chosen column pairs,
' then assembles a SELECT statement into DataConn.RSConnectionString. DataConn is the shared state
' between this form and the others in the wizard. Back rebuilds the table list on
' SelectDatatables, Test opens CheckDatabase2 after building the statement, and Next builds the
' statement and moves on to Finish.
Imports System.Data
Imports System.Data.OleDb

Public Class SelectDataColumns2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Opened only for the duration of the Load handler, then closed in its Finally block.
    ''' </summary>
    Dim sqlConn As OleDbConnection
    Dim strConn As String

    Private Sub SelectDataColumns2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The password clause is appended only when DataConn.ExtDatabasePassword is non-empty.
        If DataConn.ExtDatabasePassword = "" Then strConn = _
        "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Mode=ReadWrite" _
        Else strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & _
        ";Jet OLEDB:Database Password=" & DataConn.ExtDatabasePassword & ";Mode=ReadWrite"

        sqlConn = New OleDbConnection(strConn)

        sqlConn.Open()
        Try
        ' Each table is read with SELECT * only so that the column schema of the filled DataTable
        ' can be taken from ds.Tables(0).
        For n As Integer = 0 To DataConn.ExtDatatableList.Count - 1
            Dim da As New OleDbDataAdapter
            Dim ds As New DataSet
            Dim sqlCmd As New OleDbCommand("SELECT * FROM " & DataConn.ExtDatatableList.Item(n), sqlConn)
            sqlCmd.CommandType = CommandType.Text
            da.SelectCommand = sqlCmd
            da.Fill(ds)

            For i As Integer = 0 To ds.Tables.Item(0).Columns.Count - 1
                ' The list item text is "table.column", for example "Orders.CustID", with the
                ' column's .NET type name as a sub-item. The same text feeds all eight combo
                ' boxes, so they all offer identical choices.
                With lvwDataColumns.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName).SubItems
                    .Add(ds.Tables.Item(0).Columns.Item(i).DataType.ToString)
                End With
                cboCombo1.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
                cboCombo2.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
                cboCombo3.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
                cboCombo4.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
                cboCombo5.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
                cboCombo6.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
                cboCombo7.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
                cboCombo8.Items.Add(DataConn.ExtDatatableList.Item(n) & "." & ds.Tables.Item(0).Columns.Item(i).ColumnName)
            Next
        Next
        Finally
            ' Runs even if a query or Fill throws, so the connection does not stay open when the
            ' form fails to load.
            sqlConn.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' The table list is copied from DataConn into a new SelectDatatables form. This form is
        ' hidden while that dialog is modal, and closed when it returns.
        Dim SelectTable As New SelectDatatables
        For i As Integer = 0 To DataConn.ExtDatatableList.Count - 1
            SelectTable.lstDatatables.Items.Add(DataConn.ExtDatatableList.Item(i))
        Next
        Me.Hide()
        SelectTable.ShowDialog()
        Close()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' If either expression box is empty, RSConnectionString keeps whatever value it held
        ' before, and the wizard still moves on to Finish.
        If txtReceive.Text.Length > 0 And txtSend.Text.Length > 0 Then
            DataConn.RSConnectionString = "SELECT " & txtReceive.Text & "," & txtSend.Text
            ' With tables T1 and T2, receive "T1.A", send "T1.B" and no join text, the result is
            ' "SELECT T1.A,T1.B FROM T1,T2". A join built by btnAddRS replaces the comma list
            ' entirely.
            If DataConn.ExtDatatableList.Count > 1 Then
                Dim tmpstr As String = DataConn.ExtDatatableList.Item(0)
                For i As Integer = 1 To DataConn.ExtDatatableList.Count - 1
                    tmpstr += "," & DataConn.ExtDatatableList.Item(i)
                Next
                If txtJoinRS.Text.Length = 0 Then DataConn.RSConnectionString += _
                " FROM " & tmpstr Else DataConn.RSConnectionString += _
                " FROM " & txtJoinRS.Text
            Else
                If txtJoinRS.Text.Length = 0 Then DataConn.RSConnectionString += _
               " FROM " & DataConn.ExtDatatableList.Item(0) Else DataConn.RSConnectionString += _
               " FROM " & txtJoinRS.Text
            End If
        End If

        ' Finish is shown modally while this form is hidden; this form closes only after Finish
        ' returns.
        Me.Hide()
        Dim SelectTable As New Finish
        SelectTable.ShowDialog()
        Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Two quote characters give a length of 2, under the 3-character threshold in the drop
        ' handlers, so the next dropped column replaces the placeholder instead of being appended
        ' to it.
        txtReceive.Text = "''"
        txtSend.Text = "''"
        txtJoinRS.Text = ""
    End Sub

    Private Sub lvwDataColumns_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvwDataColumns.ItemDrag
        ' Drags the "table.column" text of the first selected list item. Sub-item 0 is the item's
        ' own text, not the type column.
        lvwDataColumns.DoDragDrop(lvwDataColumns.SelectedItems.Item(0).SubItems.Item(0).Text, DragDropEffects.Copy)
    End Sub

    Private Sub btnAddRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRS.Click
        ' The table name is the text before the first dot. Text with no dot yields the whole
        ' string.
        Dim tbl1 As String = cboCombo1.Text.Split("."c).GetValue(0)
        Dim tbl2 As String = cboCombo2.Text.Split("."c).GetValue(0)
        ' Produces, for example, "(Orders INNER JOIN Customers ON Orders.CustID = Customers.ID)".
        ' Only combos 1 and 2 feed this join.
        txtJoinRS.Text = "(" & tbl1 & " INNER JOIN " & tbl2 & " ON " & cboCombo1.Text & " = " & cboCombo2.Text & ")"
    End Sub

    Private Sub btnTestRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestRS.Click
        ' Builds RSConnectionString exactly as btnNext does, so CheckDatabase2 sees the same
        ' statement that Next would pass on.
        If txtReceive.Text.Length > 0 And txtSend.Text.Length > 0 Then
            DataConn.RSConnectionString = "SELECT " & txtReceive.Text & "," & txtSend.Text
            If DataConn.ExtDatatableList.Count > 1 Then
                Dim tmpstr As String = DataConn.ExtDatatableList.Item(0)
                For i As Integer = 1 To DataConn.ExtDatatableList.Count - 1
                    tmpstr += "," & DataConn.ExtDatatableList.Item(i)
                Next
                If txtJoinRS.Text.Length = 0 Then DataConn.RSConnectionString += _
                " FROM " & tmpstr Else DataConn.RSConnectionString += _
                " FROM " & txtJoinRS.Text
            Else
                If txtJoinRS.Text.Length = 0 Then DataConn.RSConnectionString += _
               " FROM " & DataConn.ExtDatatableList.Item(0) Else DataConn.RSConnectionString += _
               " FROM " & txtJoinRS.Text
            End If
        End If
        Dim CheckRecordset As New CheckDatabase2
        CheckRecordset.ShowDialog()
    End Sub


    Private Sub txtReceive_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtReceive.DragEnter
        ' Allowing Copy here is what lets the drop handler below fire for drags started from the
        ' column list.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtReceive_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtReceive.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.Text) Then Exit Sub
        ' Text shorter than 3 characters is treated as a placeholder and replaced. Otherwise the
        ' column is concatenated with the delimiter as a quoted literal; for example, "T.A" with
        ' delimiter "-" plus a dropped "T.B" gives "T.A + '-' + T.B".
        If txtReceive.Text.Length < 3 Then txtReceive.Text = e.Data.GetData(DataFormats.Text).ToString Else _
        txtReceive.Text = txtReceive.Text & " + '" & txtDelimiter.Text & "' + " & e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub txtSend_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSend.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtSend_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSend.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.Text) Then Exit Sub
        ' Same replace-or-append rule as the receive box, using the same delimiter text.
        If txtSend.Text.Length < 3 Then txtSend.Text = e.Data.GetData(DataFormats.Text).ToString Else _
        txtSend.Text = txtSend.Text & " + '" & txtDelimiter.Text & "' + " & e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub cboCombo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCombo1.SelectedIndexChanged
        ' Combos unlock in pairs: 3 and 4 once both 1 and 2 have text, 5 and 6 after 3 and 4, and
        ' 7 and 8 after 5 and 6. Nothing here disables them again.
        If cboCombo1.Text.Length > 0 AndAlso cboCombo2.Text.Length > 0 Then
            cboCombo3.Enabled = True
            cboCombo4.Enabled = True
        End If
    End Sub

    Private Sub cboCombo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCombo2.SelectedIndexChanged
        If cboCombo1.Text.Length > 0 AndAlso cboCombo2.Text.Length > 0 Then
            cboCombo3.Enabled = True
            cboCombo4.Enabled = True
        End If
    End Sub

    Private Sub cboCombo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCombo3.SelectedIndexChanged
        If cboCombo3.Text.Length > 0 AndAlso cboCombo4.Text.Length > 0 Then
            cboCombo5.Enabled = True
            cboCombo6.Enabled = True
        End If
    End Sub

    Private Sub cboCombo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCombo4.SelectedIndexChanged
        If cboCombo3.Text.Length > 0 AndAlso cboCombo4.Text.Length > 0 Then
            cboCombo5.Enabled = True
            cboCombo6.Enabled = True
        End If
    End Sub

    Private Sub cboCombo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCombo5.SelectedIndexChanged
        ' Final step of the cascade; filling combos 5 and 6 unlocks the last pair.
        If cboCombo5.Text.Length > 0 AndAlso cboCombo6.Text.Length > 0 Then
            cboCombo7.Enabled = True
            cboCombo8.Enabled = True
        End If
    End Sub

    Private Sub cboCombo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCombo6.SelectedIndexChanged
        If cboCombo5.Text.Length > 0 AndAlso cboCombo6.Text.Length > 0 Then
            cboCombo7.Enabled = True
            cboCombo8.Enabled = True
        End If
    End Sub


End Class
