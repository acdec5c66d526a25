' Maintains a table of SMS rules, each pairing a message start text with an action number, plus an
' on/off flag kept in the registry. On load the form fills a DataSet through one shared connection
' and adapter, lists the rows and reads the flag; the Save button writes the flag back. Add,
' Delete and Change each ask for confirmation, edit a DataSet row, set the matching adapter
' command, push it with Update, then call RefreshData to reload the list from the database. The
' action is stored as the combo box index, so list text and stored number are translated through
' cboAction.Items in both directions.
Imports System.Data.OleDb
Imports System.ComponentModel


Public Class frmUserCtrl
    ''' <summary>
    ''' The DataSet, adapter and connection are shared by every method, and the connection is opened
    ''' only around each database call and closed in Finally.
    ''' </summary>
    Dim dsUsersCtrl As New DataSet
    Dim aUsersCtrl As New OleDbDataAdapter
    ''' <summary>
    ''' Holds the SELECT built in Load, which RefreshData reuses, so Load must run before any
    ''' refresh.
    ''' </summary>
    Dim cmdTable As OleDbCommand
    Dim strAppPath As String = Application.StartupPath
    ''' <summary>
    ''' The database file is expected in the executable's startup folder.
    ''' </summary>
    Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Mode=ReadWrite"
    Dim sqlConn As New OleDbConnection(strConn)

    ''' <summary>
    ''' Sets the check box from the stored Enabled value. If the key is absent, OpenSubKey returns
    ''' Nothing and the resulting error falls to the Catch, leaving the box unchecked.
    ''' </summary>
    Private Sub ReadRegEnableUsers()
        Dim subkey As Microsoft.Win32.RegistryKey
        Dim skey As Microsoft.Win32.RegistryKey

        skey = Microsoft.Win32.Registry.LocalMachine
        Try
            subkey = skey.OpenSubKey("Software\LansaVik Co\MarketSMS\UsersCtrl")
            chkEnabled.Checked = PrivateKey.Decrypt(subkey.GetValue("Enabled"))
            subkey.Close()
        Catch
            chkEnabled.Checked = False
        End Try
    End Sub

    ''' <summary>
    ''' Creates the key if needed and stores the check box state through PrivateKey.Encrypt, which
    ''' ReadRegEnableUsers reverses with PrivateKey.Decrypt.
    ''' </summary>
    Private Sub WritteRegEnableUsers()
        Dim subkey As Microsoft.Win32.RegistryKey
        Dim skey As Microsoft.Win32.RegistryKey

        skey = Microsoft.Win32.Registry.LocalMachine
        subkey = skey.CreateSubKey("Software\LansaVik Co\MarketSMS\UsersCtrl")
        subkey.SetValue("Enabled", PrivateKey.Encrypt(chkEnabled.Checked))
        subkey.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus from the text box to the combo, then to the Add button, and back to the
    ''' text box, so rules can be keyed in without the mouse.
    ''' </summary>
    Private Sub txtSmsStartText_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSmsStartText.KeyUp
        If e.KeyValue = Keys.Enter Then Me.cboAction.Focus()
    End Sub

    Private Sub cboAction_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAction.KeyUp
        If e.KeyValue = Keys.Enter Then Me.btnAdd.Focus()
    End Sub

    Private Sub btnAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAdd.KeyUp
        If e.KeyValue = Keys.Enter Then Me.txtSmsStartText.Focus()
    End Sub

    ''' <summary>
    ''' Function keys mirror the buttons: F2 adds, F3 deletes, F4 changes and F8 closes the form.
    ''' </summary>
    Private Sub frmUserCtrl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyValue
            Case Keys.F2
                Call AddData()
            Case Keys.F3
                Call DeleteData()
            Case Keys.F4
                Call ChangeData()
            Case Keys.F8
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The list is built from the filled DataSet. A failed fill is logged but still leads on to
    ''' populating, which then finds no table and logs again.
    ''' </summary>
    Private Sub frmUserCtrl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            sqlConn.Open()
            cmdTable = New OleDbCommand("SELECT SmsStartText,Action FROM tblUsersControl", sqlConn)
            cmdTable.CommandType = CommandType.Text
            aUsersCtrl.SelectCommand = cmdTable
            aUsersCtrl.Fill(dsUsersCtrl)
        Catch
            ErrorLogger("frmUserCtrl_Load", Err)
        Finally
            sqlConn.Close()
        End Try
        Call PopulateLvwUsersCtrl()
        Call ReadRegEnableUsers()
    End Sub

    ''' <summary>
    ''' List items are added in the table's row order, so a list item's Index equals its DataRow
    ''' index; DeleteData and ChangeData rely on this.
    ''' </summary>
    Private Sub PopulateLvwUsersCtrl()
        Dim i As Integer
        Try
            For i = 0 To dsUsersCtrl.Tables(0).Rows.Count - 1
                Dim lvi As ListViewItem = Me.lvwUserCtrl.Items.Add(dsUsersCtrl.Tables(0).Rows(i).Item(0).ToString)
                ' The stored Action number is turned to text and back to an Integer by late
                ' binding to pick the combo entry shown. For example, Action 2 shows the third
                ' entry. An error ends the loop and is logged, so later rows are not listed.
                lvi.SubItems.Add(Me.cboAction.Items.Item(dsUsersCtrl.Tables(0).Rows(i).Item(1).ToString))
            Next
        Catch
            ErrorLogger("frmUserCtrl_PopulateLvwUsersCtrl", Err)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call WritteRegEnableUsers()
    End Sub

    Private Sub frmUserCtrl_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Call ExitCleanout()
    End Sub

    ''' <summary>
    ''' Runs on close. On Error Resume Next lets every step run even if closing the connection
    ''' fails.
    ''' </summary>
    Private Sub ExitCleanout()
        On Error Resume Next
        sqlConn.Close()
        dsUsersCtrl = Nothing
        aUsersCtrl = Nothing
        cmdTable = Nothing
    End Sub

    Private Sub lvwUserCtrl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUserCtrl.SelectedIndexChanged
        On Error Resume Next
        ' SelectedIndexChanged also fires when the selection is cleared, and then there is no row to
        ' show.
        If lvwUserCtrl.SelectedItems.Count = 0 Then Exit Sub
        Dim index As Integer = lvwUserCtrl.SelectedItems(0).Index
        txtSmsStartText.Text = lvwUserCtrl.Items(index).SubItems(0).Text
        ' IndexOf maps the displayed action text back to its position, which is the stored action
        ' number.
        cboAction.SelectedIndex = cboAction.Items.IndexOf(lvwUserCtrl.Items(index).SubItems(1).Text)
        Call ShowExample()
    End Sub

    Private Sub ShowExample()
        ' Picks the sample by that same position, so cases 0 to 3 are the first four combo
        ' entries. Any other position, including -1 for text not found, clears both labels. It
        ' reads SelectedItems(0), so it may be called only while a row is selected.
        Select Case cboAction.Items.IndexOf(lvwUserCtrl.SelectedItems(0).SubItems(1).Text)
            Case 0
                lblExample.Text = lvwUserCtrl.SelectedItems(0).SubItems(0).Text & "_<name>" & vbCrLf & vbCrLf & "will make new entery in Phone numbers data."
                lblExample2.Text = "Warning:" & vbCrLf & "Include '<' and '>' characters!" & vbCrLf & "Character '_' is 'space'!"
            Case 1
                lblExample.Text = lvwUserCtrl.SelectedItems(0).SubItems(0).Text & "_<name>" & vbCrLf & vbCrLf & "will change '<name>' in Phone numbers data."
                lblExample2.Text = "Warning:" & vbCrLf & "Include '<' and '>' characters!" & vbCrLf & "Character '_' is 'space'!"
            Case 2
                lblExample.Text = lvwUserCtrl.SelectedItems(0).SubItems(0).Text & "_<send2many>" & vbCrLf & vbCrLf & "will change '<send2many>' in Phone numbers."
                lblExample2.Text = "Warning:" & vbCrLf & "Include '<' and '>' characters!" & vbCrLf & "Character '_' is 'space'!"
            Case 3
                lblExample.Text = lvwUserCtrl.SelectedItems(0).SubItems(0).Text & "_" & vbCrLf & vbCrLf & "will delete value in Phone numbers data."
                lblExample2.Text = "Warning:" & vbCrLf & "Include '<' and '>' characters!" & vbCrLf & "Character '_' is 'space'!"

            Case Else
                lblExample.Text = ""
                lblExample2.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds everything from the database. Clearing the DataSet also drops any row an Update
    ''' failed to save, so the list shows what was read back. Setting SelectedIndex to 0 needs the
    ''' combo to have items.
    ''' </summary>
    Private Sub RefreshData()
        Me.lvwUserCtrl.Items.Clear()

        Me.txtSmsStartText.Text = ""
        Me.cboAction.SelectedIndex = 0

        dsUsersCtrl.Clear()
        aUsersCtrl.SelectCommand = cmdTable
        Try
            sqlConn.Open()
            aUsersCtrl.Fill(dsUsersCtrl)
        Catch
            ErrorLogger("frmUserCtrl_RefreshData", Err)
        Finally
            sqlConn.Close()
        End Try
        Call PopulateLvwUsersCtrl()
    End Sub

    ''' <summary>
    ''' Adds a rule after a Yes answer; both fields must be filled or nothing happens. The new row
    ''' enters the DataTable in Added state, and Update sends only that row through InsertCommand,
    ''' binding the two ? marks in order. The action is saved as the combo index, not its text.
    ''' </summary>
    Private Sub AddData()
        If (txtSmsStartText.Text = "") Or (cboAction.Text = "") Then Exit Sub
        Dim message As String
        Dim result As MsgBoxResult
        Dim cmdAdd As OleDbCommand
        Dim drRow As DataRow

        message = "Are You sure You want to ADD:" & vbCr
        message = message & "Message start text:" & txtSmsStartText.Text & vbCr
        message = message & "Action:" & Me.cboAction.Text & "?"

        result = MsgBox(message, MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                               "User control")

        Select Case result
            Case MsgBoxResult.Yes
                Try
                    sqlConn.Open()
                    drRow = dsUsersCtrl.Tables(0).NewRow
                    drRow.Item(0) = txtSmsStartText.Text
                    drRow.Item(1) = Me.cboAction.SelectedIndex

                    dsUsersCtrl.Tables(0).Rows.Add(drRow)
                    cmdAdd = New OleDbCommand("INSERT INTO tblUsersControl (SmsStartText,[Action]) VALUES (?,?)", sqlConn)
                    cmdAdd.Parameters.AddWithValue("@SmsStartText", txtSmsStartText.Text)
                    cmdAdd.Parameters.AddWithValue("@Action", Me.cboAction.SelectedIndex)
                    cmdAdd.CommandType = CommandType.Text
                    aUsersCtrl.InsertCommand = cmdAdd
                    aUsersCtrl.Update(dsUsersCtrl)
                Catch
                    ErrorLogger("frmUserCtrl_AddData", Err)
                Finally
                    sqlConn.Close()
                End Try
                Call RefreshData()
            Case MsgBoxResult.No
        End Select
    End Sub

    ''' <summary>
    ''' Deletes the row selected in the list; the text boxes only fill the guard and the
    ''' confirmation. With no selection, SelectedItems(0) throws, and the error is logged before the
    ''' refresh.
    ''' </summary>
    Private Sub DeleteData()
        If (txtSmsStartText.Text = "") Or (cboAction.Text = "") Then Exit Sub
        Dim message As String
        Dim result As MsgBoxResult
        Dim cmdDelete As OleDbCommand
        Dim index As Integer

        message = "Are You sure You want to DELETE:" & vbCr
        message = message & "Message start text:" & txtSmsStartText.Text & vbCr
        message = message & "Action:" & Me.cboAction.Text & "?"

        result = MsgBox(message, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                               "User control")

        Select Case result
            Case MsgBoxResult.Yes
                Try
                    sqlConn.Open()
                    index = lvwUserCtrl.SelectedItems(0).Index
                    ' Delete marks the row Deleted, after which its current values can no longer
                    ' be read, so the parameters below take the Original version.
                    dsUsersCtrl.Tables(0).Rows(index).Delete()

                    ' The row is matched by its stored start text and action, so identical rules
                    ' are removed together.
                    cmdDelete = New OleDbCommand("DELETE FROM tblUsersControl  WHERE SmsStartText = ? AND [Action] = ?", sqlConn)
                    cmdDelete.Parameters.AddWithValue("@SmsStartText", dsUsersCtrl.Tables(0).Rows(index).Item(0, DataRowVersion.Original))
                    cmdDelete.Parameters.AddWithValue("@Action", dsUsersCtrl.Tables(0).Rows(index).Item(1, DataRowVersion.Original))
                    cmdDelete.CommandType = CommandType.Text
                    aUsersCtrl.DeleteCommand = cmdDelete
                    aUsersCtrl.Update(dsUsersCtrl)
                Catch ex As Exception
                    ErrorLogger("frmUserCtrl_DeleteData", Err)
                Finally
                    sqlConn.Close()
                End Try
                Call RefreshData()
            Case MsgBoxResult.No
        End Select
    End Sub

    ''' <summary>
    ''' Changes the selected row to the text box and combo values. Setting the items makes the row
    ''' Modified, so Update sends it through UpdateCommand, while Original keeps the loaded values
    ''' for the WHERE clause.
    ''' </summary>
    Private Sub ChangeData()
        If (txtSmsStartText.Text = "") Or (cboAction.Text = "") Then Exit Sub
        Dim message As String
        Dim result As MsgBoxResult
        Dim cmdUpdate As OleDbCommand
        Dim index As Integer

        message = "Are You sure You want to CHANGE:" & vbCr
        message = message & "Message start text:" & txtSmsStartText.Text & vbCr
        message = message & "Action:" & Me.cboAction.Text & "?"

        result = MsgBox(message, MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                               "User control")

        Select Case result
            Case MsgBoxResult.Yes
                Try
                    sqlConn.Open()
                    index = lvwUserCtrl.SelectedItems(0).Index
                    ' The database row is matched by the row's stored values, and both columns are
                    ' written there.
                    dsUsersCtrl.Tables(0).Rows(index).Item(0) = txtSmsStartText.Text
                    dsUsersCtrl.Tables(0).Rows(index).Item(1) = Me.cboAction.SelectedIndex

                    ' OLE DB parameters bind by position, so they are added in the order of the ?
                    ' marks: new values first, then the stored ones.
                    cmdUpdate = New OleDbCommand("UPDATE tblUsersControl  SET SmsStartText = ?, [Action] = ? WHERE SmsStartText = ? AND [Action] = ?", sqlConn)
                    cmdUpdate.Parameters.AddWithValue("@NewSmsStartText", txtSmsStartText.Text)
                    cmdUpdate.Parameters.AddWithValue("@Action", Me.cboAction.SelectedIndex)
                    cmdUpdate.Parameters.AddWithValue("@SmsStartText", dsUsersCtrl.Tables(0).Rows(index).Item(0, DataRowVersion.Original))
                    cmdUpdate.Parameters.AddWithValue("@OldAction", dsUsersCtrl.Tables(0).Rows(index).Item(1, DataRowVersion.Original))
                    cmdUpdate.CommandType = CommandType.Text
                    aUsersCtrl.UpdateCommand = cmdUpdate
                    aUsersCtrl.Update(dsUsersCtrl)

                Catch ex As Exception
                    ErrorLogger("frmUserCtrl_ChangeData", Err)
                Finally
                    sqlConn.Close()
                End Try
                Call RefreshData()
            Case MsgBoxResult.No
        End Select
    End Sub

    ''' <summary>
    ''' The buttons call the same routines as F2, F3 and F4.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Call AddData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Call DeleteData()
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Call ChangeData()
    End Sub
End Class
