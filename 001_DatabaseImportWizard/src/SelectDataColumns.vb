' A wizard step that maps columns of an external database onto eight output fields and builds a
' SELECT statement from them. On load it opens the database named by the DataConn path and
' password. It then reads the columns of each table in DataConn.ExtDatatableList and offers each
' one as "table.column" in the list view and in both join combo boxes. The user drags those names
' into the field text boxes and can build an INNER JOIN clause from the combos. Next and Test both
' write the assembled query to DataConn.PNConnectionString, then open the Finish or CheckDatabase
' form. Back rebuilds the table-selection form from the same shared table list.
Imports System.Data.OleDb


Public Class SelectDataColumns
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only inside the Load handler, which opens it and closes it in its Finally block.
    ''' </summary>
    Private sqlConn As OleDbConnection
    Private strConn As String


    Private Sub SelectDataColumns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An empty password selects the connection string without the password part, and any other
        ' value is added as the database password, both opened read-write.
        If DataConn.ExtDatabasePassword = "" Then
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DataConn.ExtDatabasePath + ";Mode=ReadWrite"
        Else
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DataConn.ExtDatabasePath + ";Jet OLEDB:Database Password=" + DataConn.ExtDatabasePassword + ";Mode=ReadWrite"
        End If

        sqlConn = New OleDbConnection(strConn)
        ' Open is outside the Try, so the Finally close runs only once the connection has actually
        ' opened.
        sqlConn.Open()
        Try


        'get access database
        Dim i, j As Integer

        ' Each table gets its own adapter and a fresh DataSet, so Tables(0) is always that table's
        ' SELECT * result and its Columns give the table's schema.
        For i = 0 To DataConn.ExtDatatableList.Count - 1 Step 1

            Dim sqlDataAdapter As New OleDbDataAdapter()
            Dim ds As New DataSet()

            Dim sqlcmd As OleDbCommand = New OleDbCommand("SELECT * FROM " & DataConn.ExtDatatableList(i), sqlConn)
            sqlcmd.CommandType = CommandType.Text

            sqlDataAdapter.SelectCommand = sqlcmd

            sqlDataAdapter.Fill(ds)

            For j = 0 To ds.Tables(0).Columns.Count - 1 Step 1

                ' The item text, for example "Orders.Id", is what ItemDrag later sends, and the
                ' sub-item shows the column's .NET type name, for example "System.Int32".
                lvwDataColumns.Items.Add(DataConn.ExtDatatableList(i) & "." & ds.Tables(0).Columns(j).ColumnName).SubItems.Add(ds.Tables(0).Columns(j).DataType.ToString)

                ' The combos get the same "table.column" strings so btnAddPN can split them on the
                ' dot to recover the table name.
                cboCombo1.Items.Add(DataConn.ExtDatatableList(i) & "." & ds.Tables(0).Columns(j).ColumnName)
                cboCombo2.Items.Add(DataConn.ExtDatatableList(i) & "." & ds.Tables(0).Columns(j).ColumnName)

            Next
        Next

        Finally
            sqlConn.Close()
        End Try

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' A new SelectDatatables form is filled from the shared table list. ShowDialog blocks while it
    ''' is open, and this hidden form closes only after it returns.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Dim sft As New SelectDatatables

        Dim ii As Integer

        'Add datatables to listbox
        For ii = 0 To DataConn.ExtDatatableList.Count - 1 Step 1
            sft.lstDatatables.Items.Add(DataConn.ExtDatatableList(ii))
        Next

        Me.Hide()
        sft.ShowDialog()
        Me.Close()


    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Dim datatables As String
        Dim j As Integer

        ' The query is rebuilt only when a phone column is set; otherwise PNConnectionString keeps
        ' whatever value it already held.
        If txtPhone.Text.Length > 0 Then
            'SELECT output FROM table1 INNER JOIN table2 ON table1.joinfield = table2.joinfield

            DataConn.PNConnectionString = "SELECT " & txtPhone.Text & "," & txtName.Text & "," & txtEmail.Text & "," & txtFax.Text _
                                          & "," & txtGroup.Text & "," & txtAuthorized.Text & "," & txtSend2Many.Text & "," & txtCredits.Text

            ' For several tables with no join text, the FROM list is comma-separated; for example,
            ' tables A and B give " FROM A,B". Join text, when present, replaces the table list
            ' entirely.
            If DataConn.ExtDatatableList.Count > 1 Then
                datatables = DataConn.ExtDatatableList(0)

                For j = 1 To DataConn.ExtDatatableList.Count - 1 Step 1
                    datatables += "," & DataConn.ExtDatatableList(j)
                Next

                If txtJoinPN.Text.Length = 0 Then
                    DataConn.PNConnectionString = DataConn.PNConnectionString + " FROM " + datatables
                Else
                    DataConn.PNConnectionString = DataConn.PNConnectionString + " FROM " + txtJoinPN.Text
                End If

            Else
                ' With a single table, its name alone forms the FROM clause unless join text has
                ' been built.
                If txtJoinPN.Text.Length = 0 Then
                    DataConn.PNConnectionString += " FROM " & DataConn.ExtDatatableList(0)
                Else
                    DataConn.PNConnectionString = DataConn.PNConnectionString + " FROM " + txtJoinPN.Text
                End If
            End If

        End If


        'Stop wizard. Open next form
        Me.Hide()
        ' The Finish form is shown modally while this form is hidden, and this form closes after
        ' Finish returns.
        Dim e1 As New Finish
        e1.ShowDialog()
        Me.Close()

    End Sub

    Private Sub txtPhone_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtPhone.DragEnter

        ' Setting Copy here is what lets the box accept a drop; every field box below uses the
        ' same pattern.
        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtPhone_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtPhone.DragDrop

        ' The dropped text is the "table.column" string sent by lvwDataColumns_ItemDrag, and it
        ' replaces the box contents.
        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        txtPhone.Text = dragItem

    End Sub


    Private Sub lvwDataColumns_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvwDataColumns.ItemDrag


        ' Only the first selected item's text is dragged, so a multi-item selection still drops a
        ' single column name.
        lvwDataColumns.DoDragDrop(lvwDataColumns.SelectedItems(0).SubItems(0).Text, DragDropEffects.Copy)

    End Sub


    Private Sub txtName_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtName.DragEnter

        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtName.DragDrop

        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        ' A length under 3 means the box is empty or still holds the two-character placeholder '',
        ' so the drop replaces it. Otherwise the column is appended with the delimiter as an SQL
        ' concatenation; for example, "C.First" plus "C.Last" with a space delimiter gives
        ' "C.First + ' ' + C.Last".
        If txtName.Text.Length < 3 Then
            txtName.Text = dragItem
        Else
            txtName.Text = txtName.Text & " + '" & txtDelimiter.Text & "' + " & dragItem
        End If


    End Sub

    Private Sub txtEmail_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtEmail.DragEnter

        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtEmail_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtEmail.DragDrop

        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        txtEmail.Text = dragItem

    End Sub

    Private Sub txtGroup_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtGroup.DragEnter

        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtGroup_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtGroup.DragDrop

        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        txtGroup.Text = dragItem

    End Sub

    Private Sub txtAuthorized_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAuthorized.DragEnter

        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtAuthorized_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAuthorized.DragDrop

        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        txtAuthorized.Text = dragItem

    End Sub

    Private Sub txtSend2Many_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSend2Many.DragEnter

        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtSend2Many_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSend2Many.DragDrop

        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        txtSend2Many.Text = dragItem

    End Sub


    Private Sub txtCredits_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtCredits.DragEnter

        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtCredits_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtCredits.DragDrop

        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        txtCredits.Text = dragItem

    End Sub


    Private Sub txtFax_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtFax.DragEnter

        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub txtFax_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtFax.DragDrop

        Dim dragItem As String = e.Data.GetData(DataFormats.Text).ToString()

        txtFax.Text = dragItem

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' These reset values are SQL literals (empty strings, 0 and False), so the SELECT still
        ' has eight valid expressions when a field has no column mapped.
        txtPhone.Text = "''"
        txtName.Text = "''"
        txtEmail.Text = "''"
        txtFax.Text = "''"
        txtGroup.Text = "0"
        txtAuthorized.Text = "False"
        txtSend2Many.Text = "False"
        txtCredits.Text = "0"

        ' Clearing the join makes the FROM clause fall back to the plain table list.
        txtJoinPN.Text = ""

    End Sub


    Private Sub btnAddPN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPN.Click

        ' The part before the first dot is taken as the table name; for example, "Orders.CustId"
        ' gives "Orders".
        Dim table1 As String = cboCombo1.Text.Split(".").GetValue(0)
        Dim table2 As String = cboCombo2.Text.Split(".").GetValue(0)

        ' For example, "Orders.CustId" and "Customers.Id" give "(Orders INNER JOIN Customers ON
        ' Orders.CustId = Customers.Id)".
        txtJoinPN.Text = "(" + table1 + " INNER JOIN " + table2 + " ON " + cboCombo1.Text + " = " + cboCombo2.Text + ")"

    End Sub


    ''' <summary>
    ''' Builds the same query as btnNext_Click but stays on this form, opening CheckDatabase modally
    ''' and returning here afterward.
    ''' </summary>
    Private Sub btnTestPN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestPN.Click

        Dim datatables As String
        Dim j As Integer

        If txtPhone.Text.Length > 0 Then
            'SELECT output FROM table1 INNER JOIN table2 ON table1.joinfield = table2.joinfield

            DataConn.PNConnectionString = "SELECT " & txtPhone.Text & "," & txtName.Text & "," & txtEmail.Text & "," & txtFax.Text _
                                          & "," & txtGroup.Text & "," & txtAuthorized.Text & "," & txtSend2Many.Text & "," & txtCredits.Text

            ' Same FROM selection as in Next: comma-separated tables, a single table, or the join
            ' text when it is present.
            If DataConn.ExtDatatableList.Count > 1 Then
                datatables = DataConn.ExtDatatableList(0)

                For j = 1 To DataConn.ExtDatatableList.Count - 1 Step 1
                    datatables += "," & DataConn.ExtDatatableList(j)
                Next

                If txtJoinPN.Text.Length = 0 Then
                    DataConn.PNConnectionString = DataConn.PNConnectionString + " FROM " + datatables
                Else
                    DataConn.PNConnectionString = DataConn.PNConnectionString + " FROM " + txtJoinPN.Text
                End If

            Else
                If txtJoinPN.Text.Length = 0 Then
                    DataConn.PNConnectionString += " FROM " & DataConn.ExtDatatableList(0)
                Else
                    DataConn.PNConnectionString = DataConn.PNConnectionString + " FROM " + txtJoinPN.Text
                End If
            End If

        End If


        Dim cdb As New CheckDatabase
        cdb.ShowDialog()

    End Sub


End Class
