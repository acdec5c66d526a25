' Keeps a table of SMS start texts, each paired with an action index, in an Access database read
' through OLE DB, and lets the user add, change or delete entries after a confirmation box. On
' load the form fills a DataSet from tblAdminControl, builds the list view from it, loads admin
' phone numbers from a text file beside the executable, and reads a saved admin number and enabled
' flag from the local machine registry. Registry values pass through PrivateKey.Encrypt on write
' and PrivateKey.Decrypt on read. Each edit opens the shared connection, runs one command and
' closes it, then RefreshData refills the DataSet and rebuilds the list. The stored Action number
' is the index of an item in cboAction, so the list view, the edit fields and ShowExample all map
' between that number and the combo's item order.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.IO

Public Class frmAdminCtrl

    'data type, command type, adapter and set
    Private dsAdminCtrl As New DataSet
    Private aAdminCtrl As New OleDbDataAdapter
    ''' <summary>
    ''' Created once in Load and reused by RefreshData, so RefreshData relies on Load having run
    ''' first.
    ''' </summary>
    Private cmdTable As OleDbCommand
    'string for application path
    Private strAppPath As String = Application.StartupPath
    ''' <summary>
    ''' The database file is expected in the startup folder, and its password is part of this
    ''' connection string.
    ''' </summary>
    Private strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & strAppPath & "\Database.mdb;" & _
                                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Mode=ReadWrite"
    'database connection string
    Private sqlConn As New OleDbConnection(strConn)
    'file and folder path for warning file (Admins list)
    Private strFilePath As String = strAppPath & "\Admins_list.txt"


    ''' <summary>
    ''' If the key is missing, OpenSubKey returns Nothing and the next call throws, which the Catch
    ''' turns into empty text; an exception inside Decrypt ends up there too.
    ''' </summary>
    Private Sub ReadRegAdminPhoneNo()
        Dim Keys As RegistryKey = Registry.LocalMachine

        Try
            Keys = Keys.OpenSubKey("Software\LansaVik Co\MarketSMS\AdminCtrl")
            'PhoneNo is a string
            cboAdminName.Text = PrivateKey.Decrypt(CStr(Keys.GetValue("PhoneNo")))
            Keys.Close()
        Catch
            'if we get error, it means that value doen't exist or access is denied
            cboAdminName.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' CreateSubKey opens the key or creates it; there is no Try here, so any exception from
    ''' writing under LocalMachine propagates out through btnSave_Click.
    ''' </summary>
    Private Sub WritteRegAdminPhoneNo()
        Dim Keys As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\AdminCtrl")

        Keys.SetValue("PhoneNo", PrivateKey.Encrypt(cboAdminName.Text))
        Keys.Close()
    End Sub
    ''' <summary>
    ''' Reverse of WritteRegEnableAdmin: the stored text "True" or "False" is decrypted and
    ''' converted by CBool; a missing key or text that CBool cannot parse leaves the box unchecked.
    ''' </summary>
    Private Sub ReadRegEnableAdmin()
        Dim Keys As RegistryKey = Registry.LocalMachine

        Try
            Keys = Keys.OpenSubKey("Software\LansaVik Co\MarketSMS\AdminCtrl")
            chkEnabled.Checked = CBool(PrivateKey.Decrypt(CStr(Keys.GetValue("Enabled"))))
            Keys.Close()
        Catch
            'if we get error, it means that value doen't exist or access is denied
            chkEnabled.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' CStr(True) gives "True", the exact text that CBool in ReadRegEnableAdmin converts back.
    ''' </summary>
    Private Sub WritteRegEnableAdmin()
        Dim Keys As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\AdminCtrl")

        'chkEnabled.Checked is boolean, so we need to convert it to String for SetValue function
        Keys.SetValue("Enabled", PrivateKey.Encrypt(CStr(chkEnabled.Checked)))
        Keys.Close()
    End Sub
    ''' <summary>
    ''' Enter cycles focus txtSmsStartText to cboAction to btnAdd and back to txtSmsStartText, so
    ''' entries can be typed without the mouse.
    ''' </summary>
    Private Sub txtSmsStartText_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSmsStartText.KeyUp
        If e.KeyValue = Keys.Enter Then
            cboAction.Focus()
        End If
    End Sub
    Private Sub cboAction_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAction.KeyUp
        If e.KeyValue = Keys.Enter Then
            btnAdd.Focus()
        End If
    End Sub
    Private Sub btnAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAdd.KeyUp
        If e.KeyValue = Keys.Enter Then
            txtSmsStartText.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Function keys mirror the buttons: F2 add, F3 delete, F4 change, F8 close the form.
    ''' </summary>
    Private Sub frmAdminCtrl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyValue
            Case Keys.F2
                AddData()
            Case Keys.F3
                DeleteData()
            Case Keys.F4
                ChangeData()
            Case Keys.F8
                Me.Close()
        End Select
    End Sub
    Private Sub txtAdminPhoneNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyValue = Keys.Enter Then
            btnSave.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Load order is fill DataSet, build the list view, read the admin list, then read the registry
    ''' values. All of these share one Try, so an error in an early step skips the later ones and is
    ''' only logged; Finally closes the connection either way.
    ''' </summary>
    Private Sub frmAdminCtrl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call sqlConn.Open()
            cmdTable = New OleDbCommand("SELECT SmsStartText,Action FROM tblAdminControl", sqlConn)
            cmdTable.CommandType = CommandType.Text
            aAdminCtrl.SelectCommand = cmdTable
            aAdminCtrl.Fill(dsAdminCtrl)

            PopulateLvwAdminCtrl()
            ReadAdminsList()
            ReadRegAdminPhoneNo()
            ReadRegEnableAdmin()
        Catch
            ErrorLogger("frmAdminCtrl_Load", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds each line of Admins_list.txt as an item of cboAdminName, and a missing file leaves the
    ''' combo unchanged. ReadLine returns Nothing at end of file, and the Exit Sub there still runs
    ''' the Finally that closes the reader.
    ''' </summary>
    Private Sub ReadAdminsList()
        'for addapedd admin phone numbers.....
        Dim strAdminName As String
        Dim sr As StreamReader = Nothing

        If Not File.Exists(strFilePath) Then
            'if file doesn't exists, just make a function ending
            Exit Sub
        End If
        Try
            'on every program load, read Admins_list.txt (file with customized list of admin phone numbers)
            'we will read it until it finds "Nothing"
            sr = New StreamReader(strFilePath)

            Do
                strAdminName = sr.ReadLine
                If strAdminName Is Nothing Then Exit Sub

                cboAdminName.Items.Add(strAdminName)

            Loop While Not strAdminName Is Nothing

        Catch
            ErrorLogger("frmAdminControl_ReadServerList", Err)
        Finally
            If sr IsNot Nothing Then sr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Appends one number per line, the same format ReadAdminsList reads back. Because of On Error
    ''' Resume Next, a failed open or write is silently passed over.
    ''' </summary>
    Private Sub AddAdminToList(ByVal strAdminName As String)
        'write just added admin phone number to Admins_list.txt 
        On Error Resume Next
        'or known as warning file.....

        Dim ws As StreamWriter

        ws = File.AppendText(strFilePath)
        ws.WriteLine(strAdminName)
        ws.Flush()
        ws.Close()
    End Sub
    ''' <summary>
    ''' Builds one list item per row: column 0, the start text, becomes the item text, and column 1,
    ''' the stored action index, is shown as the cboAction item at that index. Example: a row
    ''' ("ADD", 3) shows "ADD" next to the text of cboAction's fourth item. The index goes to a
    ''' string through ToString and back to an integer through the implicit conversion in the Items
    ''' indexer. An index outside the combo's range throws, and the Catch ends the loop with only
    ''' the earlier rows shown.
    ''' </summary>
    Private Sub PopulateLvwAdminCtrl()
        Try
            Dim intCount, intI As Integer
            Dim lvwAdminControle As ListViewItem

            For intI = 0 To dsAdminCtrl.Tables(0).Rows.Count - 1
                lvwAdminControle = Me.lvwAdminCtrl.Items.Add(dsAdminCtrl.Tables(0).Rows(intI).Item(0).ToString)
                lvwAdminControle.SubItems.Add(cboAction.Items(dsAdminCtrl.Tables(0).Rows(intI).Item(1).ToString))
                lvwAdminControle = Nothing
            Next

        Catch
            ErrorLogger("frmAdminCtrl_PopulateLvwAdminCtrl", Err)
        End Try
    End Sub
    ''' <summary>
    ''' Saves only the two registry values; neither the database nor the admin file is touched.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call WritteRegAdminPhoneNo()
        Call WritteRegEnableAdmin()
    End Sub
    Private Sub frmAdminCtrl_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ExitCleanout()
    End Sub
    ''' <summary>
    ''' On Error Resume Next lets closing always complete, even when the connection is already
    ''' closed.
    ''' </summary>
    Private Sub ExitCleanout()
        On Error Resume Next

        sqlConn.Close()

        dsAdminCtrl = Nothing
        aAdminCtrl = Nothing
        cmdTable = Nothing
    End Sub
    ''' <summary>
    ''' Copies the selected row into the edit fields, and turns the shown action text back into an
    ''' index with IndexOf so cboAction selects the same entry.
    ''' </summary>
    Private Sub lvwAdminCtrl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAdminCtrl.SelectedIndexChanged
        On Error Resume Next
        Dim intSelectedItem As Integer

        ' The event also fires when a row is deselected, and then there is no row to show.
        If lvwAdminCtrl.SelectedItems.Count = 0 Then Exit Sub
        intSelectedItem = lvwAdminCtrl.SelectedItems(0).Index
        txtSmsStartText.Text = lvwAdminCtrl.Items(intSelectedItem).SubItems(0).Text

        ' If the text is not among the items, IndexOf returns -1, which clears the combo's
        ' selection.
        cboAction.SelectedIndex = cboAction.Items.IndexOf(lvwAdminCtrl.Items(intSelectedItem).SubItems(1).Text)

        ShowExample()
    End Sub
    ''' <summary>
    ''' The Case numbers are cboAction indexes, so they must follow the same order as the combo
    ''' items and the Action values stored in the table. Example: a row with start text "NEW" and
    ''' action index 0 shows "NEW_&lt;receive text&gt;_&lt;send text&gt;". Any other index clears
    ''' both labels. A row must be selected; the only shown caller checks this first.
    ''' </summary>
    Private Sub ShowExample()
        Select Case cboAction.Items.IndexOf(lvwAdminCtrl.SelectedItems(0).SubItems(1).Text)
            Case 0
                lblExample.Text = lvwAdminCtrl.SelectedItems(0).SubItems(0).Text & "_" & _
                                    "<receive text>" & "_" & "<send text>" & vbNewLine & vbNewLine & "will make new " & _
                                    "entery in Receiver/Sender data."
                lblExample2.Text = "Warning:" & vbNewLine & "Include '<' and '>' characters!" & vbNewLine & _
                                    "Character '_' is 'space'!"
            Case 1
                lblExample.Text = lvwAdminCtrl.SelectedItems(0).SubItems(0).Text & "_" & _
                                    "<receive text>" & "_" & "<send text>" & vbNewLine & vbNewLine & "will change " & _
                                    "'<send text>' in Receiver/Sender data for <receive text> value."
                lblExample2.Text = "Warning:" & vbNewLine & "Include '<' and '>' characters!" & vbNewLine & _
                                    "Character '_' is 'space'!"
            Case 2
                lblExample.Text = lvwAdminCtrl.SelectedItems(0).SubItems(0).Text & "_" & _
                                    "<receive text>" & vbNewLine & vbNewLine & "will delete " & _
                                    "'<receive text>' value in Receiver/Sender data."
                lblExample2.Text = "Warning:" & vbNewLine & "Include '<' and '>' characters!" & vbNewLine & _
                                    "Character '_' is 'space'!"
            Case 3
                lblExample.Text = lvwAdminCtrl.SelectedItems(0).SubItems(0).Text & "_" & _
                          "<phone number>" & "_" & "<name>" & vbNewLine & vbNewLine & "will make new " & _
                          "entery in Phone numbers data."
                lblExample2.Text = "Warning:" & vbNewLine & "Include '<' and '>' characters!" & vbNewLine & _
                                    "Character '_' is 'space'!"
            Case 4
                lblExample.Text = lvwAdminCtrl.SelectedItems(0).SubItems(0).Text & "_" & _
                                    "<phone number>" & "_" & "<authorization>" & vbNewLine & vbNewLine & "will change " & _
                                    "'<authorization>' in Phone numbers data for <phone number> value."
                lblExample2.Text = "Warning:" & vbNewLine & "Include '<' and '>' characters!" & vbNewLine & _
                                    "Character '_' is 'space'!"
            Case 5
                lblExample.Text = lvwAdminCtrl.SelectedItems(0).SubItems(0).Text & "_" & _
                                    "<phone number>" & "_" & "<send2many>" & vbNewLine & vbNewLine & "will change " & _
                                    "'<send2many>' in Phone numbers data for <phone number> value."
                lblExample2.Text = "Warning:" & vbNewLine & "Include '<' and '>' characters!" & vbNewLine & _
                                    "Character '_' is 'space'!"
            Case 6
                lblExample.Text = lvwAdminCtrl.SelectedItems(0).SubItems(0).Text & "_" & _
                                    "<phone number>" & vbNewLine & vbNewLine & "will delete " & _
                                    "'<phone number>' value in Phone numbers data."
                lblExample2.Text = "Warning:" & vbNewLine & "Include '<' and '>' characters!" & vbNewLine & _
                                    "Character '_' is 'space'!"
            Case Else
                lblExample.Text = ""
                lblExample2.Text = ""
        End Select
    End Sub
    ''' <summary>
    ''' Refills the DataSet with cmdTable from Load and rebuilds the list view. dsAdminCtrl.Clear is
    ''' needed because Fill appends rows to the existing table, so without it every refresh would
    ''' show each entry again.
    ''' </summary>
    Private Sub RefreshData()
        'after add/change/delete function, we need to refresh all data
        lvwAdminCtrl.Items.Clear()
        txtSmsStartText.Text = ""
        ' Resetting to the first action requires cboAction to have at least one item.
        cboAction.SelectedIndex = 0

        Try
            Call sqlConn.Open()
            aAdminCtrl.SelectCommand = cmdTable
            dsAdminCtrl.Clear()
            aAdminCtrl.Fill(dsAdminCtrl)
            PopulateLvwAdminCtrl()
        Catch
            ErrorLogger("frmAdminCtrl_RefreshData", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' An empty start text or action ends the routine silently; otherwise the row is inserted only
    ''' after Yes in the confirmation box.
    ''' </summary>
    Private Sub AddData()
        'function for adding new bin values
        'checking if necessary fields are populated with data
        If txtSmsStartText.Text = "" Or cboAction.Text = "" Then
            Exit Sub
        End If

        Dim dlgResult As MsgBoxResult = MsgBox("Are You sure You want to ADD:" & vbCr & "Message start text:" & _
                                                txtSmsStartText.Text & vbCr & "Action:" & cboAction.Text & "?", _
                                                 MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Admin control")
        Select Case dlgResult
            Case MsgBoxResult.No : Exit Sub
            Case MsgBoxResult.Yes

                Cursor.Current = Cursors.WaitCursor
                Try
                    Call sqlConn.Open()
                    ' OLE DB binds ? placeholders by position, so the "@SmsStartText" name does
                    ' not take part in matching. The action index is an Integer joined into the
                    ' SQL text, so SelectedIndex 2 gives VALUES (?,2).
                    Dim cmdAdd As New OleDbCommand("INSERT INTO tblAdminControl (SmsStartText,[Action]) VALUES (" & _
                        "?," & cboAction.SelectedIndex & ")", _
                        sqlConn)
                    cmdAdd.Parameters.AddWithValue("@SmsStartText", txtSmsStartText.Text)
                    cmdAdd.CommandType = CommandType.Text
                    cmdAdd.ExecuteNonQuery()
                Catch
                    ErrorLogger("frmAdminCtrl_AddData", Err)
                Finally
                    sqlConn.Close()
                End Try
                'we need to refresh data
                RefreshData()

                Cursor.Current = Cursors.Default
        End Select
    End Sub
    ''' <summary>
    ''' Deletes every row whose SmsStartText equals the text box; the chosen action shows only in
    ''' the confirmation box and does not narrow the WHERE clause.
    ''' </summary>
    Private Sub DeleteData()
        'function for deleting new bin values
        'checking if necessary fields are populated with data
        If txtSmsStartText.Text = "" Or cboAction.Text = "" Then
            Exit Sub
        End If

        Dim dlgResult As MsgBoxResult = MsgBox("Are You sure You want to DELETE:" & vbCr & "Message start text:" & _
                                                txtSmsStartText.Text & vbCr & "Action:" & cboAction.Text & "?", _
                                                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Admin control")
        Select Case dlgResult
            Case MsgBoxResult.No : Exit Sub
            Case MsgBoxResult.Yes

                Cursor.Current = Cursors.WaitCursor
                Try
                    Call sqlConn.Open()
                    Dim cmdDelete As New OleDbCommand("DELETE FROM tblAdminControl " & _
                                                    " WHERE SmsStartText = ?", sqlConn)
                    cmdDelete.Parameters.AddWithValue("@SmsStartText", txtSmsStartText.Text)
                    cmdDelete.CommandType = CommandType.Text
                    cmdDelete.ExecuteNonQuery()
                Catch ex As Exception
                    ErrorLogger("frmAdminCtrl_DeleteData", Err)
                Finally
                    sqlConn.Close()
                End Try
                'we need to refresh data
                RefreshData()

                Cursor.Current = Cursors.Default
        End Select
    End Sub
    ''' <summary>
    ''' Sets Action to the selected index on every row with a matching start text. Example: start
    ''' text "DEL" with index 6 sets Action = 6 on all "DEL" rows. If no row matches, nothing
    ''' changes and no message is shown.
    ''' </summary>
    Private Sub ChangeData()
        'function for changing new bin values
        'checking if necessary fields are populated with data
        If txtSmsStartText.Text = "" Or cboAction.Text = "" Then
            Exit Sub
        End If

        Dim dlgResult As MsgBoxResult = MsgBox("Are You sure You want to CHANGE:" & vbCr & "Message start text:" & _
                                                txtSmsStartText.Text & vbCr & "Action:" & cboAction.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Admin control")
        Select Case dlgResult
            Case MsgBoxResult.No : Exit Sub
            Case MsgBoxResult.Yes

                Cursor.Current = Cursors.WaitCursor
                Try
                    Call sqlConn.Open()
                    Dim cmdAdd As New OleDbCommand("UPDATE tblAdminControl " & _
                                                    " SET [Action] = " & cboAction.SelectedIndex & " WHERE SmsStartText = ?", sqlConn)
                    cmdAdd.Parameters.AddWithValue("@SmsStartText", txtSmsStartText.Text)
                    cmdAdd.CommandType = CommandType.Text
                    cmdAdd.ExecuteNonQuery()
                Catch ex As Exception
                    ErrorLogger("frmAdminCtrl_ChangeData", Err)
                Finally
                    sqlConn.Close()
                End Try
                'we need to refresh data
                RefreshData()

                Cursor.Current = Cursors.Default
        End Select
    End Sub
    ''' <summary>
    ''' Buttons call the same routines as the F2, F3 and F4 keys, so both paths share the same
    ''' checks and confirmation.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddData()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteData()
    End Sub
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        ChangeData()
    End Sub

    ''' <summary>
    ''' On Enter, a non-empty number not yet in the combo is added to the items and also appended to
    ''' Admins_list.txt, so it appears again on the next load; in every other case the message box
    ''' is shown. Contains compares exact strings.
    ''' </summary>
    Private Sub cboAdminName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAdminName.KeyUp
        If e.KeyValue = Keys.Enter Then
            If cboAdminName.Text.Length > 0 And Not cboAdminName.Items.Contains(cboAdminName.Text) Then
                cboAdminName.Items.Add(cboAdminName.Text)
                AddAdminToList(cboAdminName.Text)
            Else
                MsgBox("Admin phone number already in list!", MsgBoxStyle.Critical, "Phone number wrong")
            End If
        End If
    End Sub
End Class
