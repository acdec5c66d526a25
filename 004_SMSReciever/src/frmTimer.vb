''' <summary>
''' Manages a list of scheduled SMS messages kept in the tblSMSTimer table of an Access database
''' beside the executable, plus an enabled flag kept in the registry. Load fills the shared DataSet
''' through the adapter, copies its first table into the list view, then reads the flag. Add and
''' Delete each confirm with the user, change a row in that table, assign the adapter's insert or
''' delete command and call Update. RefreshData then refills from the command Load created, so Load
''' must run first. List item i and table row i come from the same loop, and deletion relies on that
''' match.
''' </summary>
Public Class frmTimer

#Region "Variables"

    ''' <summary>
    ''' The first table holds the rows shown in lvwSMStimer; after each populate, list item i
    ''' matches row i.
    ''' </summary>
    Private dsSmsTimer As New DataSet
    ''' <summary>
    ''' The adapter is reused for select, insert and delete; its InsertCommand or DeleteCommand is
    ''' replaced just before each Update.
    ''' </summary>
    Private aSmsTimer As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Set in Load and reused by RefreshData.
    ''' </summary>
    Private cmdTable As OleDb.OleDbCommand
    Private strAppPath As String = Application.StartupPath
    Private strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;" & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Mode=ReadWrite"
    Private sqlConn As New OleDb.OleDbConnection(strConn)

#End Region

#Region "Subs and Functions"

    ''' <summary>
    ''' Reads the Enabled value, runs it through PrivateKey.Decrypt, then CBool. If the key is
    ''' absent, OpenSubKey returns Nothing and the next call throws; any failure unchecks the box.
    ''' </summary>
    Private Sub ReadRegEnableTimer()
        Dim objRegistryKey As Microsoft.Win32.RegistryKey
        objRegistryKey = Microsoft.Win32.Registry.LocalMachine
        Try
            objRegistryKey = objRegistryKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Timer")
            chkEnabled.Checked = CBool(PrivateKey.Decrypt(CStr(objRegistryKey.GetValue("Enabled"))))
            objRegistryKey.Close()
        Catch
            chkEnabled.Checked = False
        End Try
    End Sub

    ''' <summary>
    ''' Stores the checkbox as the string "True" or "False" passed through PrivateKey.Encrypt, the
    ''' reverse of ReadRegEnableTimer. CreateSubKey opens the key or creates it, and failures are
    ''' logged.
    ''' </summary>
    Private Sub WritteRegEnableTimer()
        Dim objRegistryKey As Microsoft.Win32.RegistryKey
        Try
            objRegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Timer")

            objRegistryKey.SetValue("Enabled", PrivateKey.Encrypt(CStr(chkEnabled.Checked)))
            objRegistryKey.Close()
        Catch
            modErrorCatcher.ErrorLogger("frmTimer_WritteRegEnableTimer", Err)
        End Try
    End Sub

    ''' <summary>
    ''' These Enter handlers move focus from date to phone to text, and from the send-type combo to
    ''' Add and back to date.
    ''' </summary>
    Private Sub dtpDateTime_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDateTime.KeyUp
        If e.KeyValue = Keys.Enter Then txtPhoneNumber.Focus()
    End Sub

    Private Sub txtPhoneNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPhoneNumber.KeyUp
        If e.KeyValue = Keys.Enter Then txtSmsText.Focus()
    End Sub

    Private Sub btnAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAdd.KeyUp
        If e.KeyValue = Keys.Enter Then dtpDateTime.Focus()
    End Sub

    Private Sub cboSendTypeText_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSendTypeText.KeyUp
        If e.KeyValue = Keys.Enter Then btnAdd.Focus()
    End Sub

    ''' <summary>
    ''' Steps run in a set order: fill, populate the list, read the flag, then select the first send
    ''' type. Populating needs the combo's items, which it uses to turn stored indexes into text.
    ''' </summary>
    Private Sub frmTimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call sqlConn.Open()

            ' Indexes 0 to 3 used elsewhere in the form follow this column order. Sorting by
            ' DateTime keeps the list in send-time order.
            cmdTable = New OleDb.OleDbCommand("SELECT DateTime,PhoneNumber,SmsText,SendOriginalText FROM tblSMSTimer ORDER BY DateTime", sqlConn)
            cmdTable.CommandType = CommandType.Text

            aSmsTimer.SelectCommand = cmdTable
            ' If the fill fails, Tables(0) does not exist, and PopulateLvwSmsTimer then logs its
            ' own error.
            aSmsTimer.Fill(dsSmsTimer)
        Catch
            modErrorCatcher.ErrorLogger("frmTimer_Load", Err)
        Finally
            sqlConn.Close()
        End Try

        Call PopulateLvwSmsTimer()
        Call ReadRegEnableTimer()

        cboSendTypeText.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Appends items without clearing; RefreshData clears first. Column 3 holds a combo index
    ''' stored as a number: a stored 1 shows the combo's second entry's text.
    ''' </summary>
    Private Sub PopulateLvwSmsTimer()
        Try
            Dim lvwRow As ListViewItem
            Dim i As Integer

            With dsSmsTimer.Tables(0)
                For i = 0 To .Rows.Count - 1
                    lvwRow = lvwSMStimer.Items.Add(.Rows.Item(i).Item(0).ToString)
                    lvwRow.SubItems.Add(.Rows.Item(i).Item(1).ToString)
                    lvwRow.SubItems.Add(.Rows.Item(i).Item(2).ToString)
                    lvwRow.SubItems.Add(cboSendTypeText.Items.Item(.Rows.Item(i).Item(3).ToString))
                Next
            End With
        Catch
            modErrorCatcher.ErrorLogger("frmTimer_PopulateLvwSmsTimer", Err)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        WritteRegEnableTimer()
    End Sub

    ''' <summary>
    ''' Closing releases the connection and adapter objects, ignoring any error.
    ''' </summary>
    Private Sub frmUserCtrl_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Call ExitCleanout()
    End Sub

    Private Sub ExitCleanout()
        On Error Resume Next
        sqlConn.Close()
        dsSmsTimer = Nothing
        aSmsTimer = Nothing
        cmdTable = Nothing
    End Sub

    ''' <summary>
    ''' Copies the selected item back into the inputs. The combo index is found by matching the
    ''' shown text, reversing the lookup in PopulateLvwSmsTimer. With Resume Next, a date that fails
    ''' to parse just leaves the picker unchanged.
    ''' </summary>
    Private Sub lvwSMStimer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSMStimer.SelectedIndexChanged
        On Error Resume Next

        Dim itm As Integer

        If lvwSMStimer.SelectedItems.Count = 0 Then Exit Sub
        itm = lvwSMStimer.SelectedItems(0).Index

        dtpDateTime.Value = CDate(lvwSMStimer.Items(itm).SubItems(0).Text)
        txtPhoneNumber.Text = lvwSMStimer.Items(itm).SubItems(1).Text
        txtSmsText.Text = lvwSMStimer.Items(itm).SubItems(2).Text
        cboSendTypeText.SelectedIndex = cboSendTypeText.Items.IndexOf(lvwSMStimer.Items(itm).SubItems(3).Text)
    End Sub

    ''' <summary>
    ''' Resets the inputs, then rebuilds both the table and the list from the database, so list
    ''' indexes match table rows again after every change.
    ''' </summary>
    Private Sub RefreshData()
        lvwSMStimer.Items.Clear()
        dtpDateTime.Value = Date.Today
        txtPhoneNumber.Text = ""
        txtSmsText.Text = ""

        dsSmsTimer.Clear()
        aSmsTimer.SelectCommand = cmdTable
        Try
            Call sqlConn.Open()

            aSmsTimer.Fill(dsSmsTimer)
        Catch
            modErrorCatcher.ErrorLogger("frmTimer_RefreshData", Err)
        Finally
            sqlConn.Close()
        End Try

        Call PopulateLvwSmsTimer()
    End Sub

    ''' <summary>
    ''' Does nothing when the phone or text is empty. The new row is added in the Added state, so
    ''' Update runs the insert command once for it.
    ''' </summary>
    Private Sub AddData()
        If txtPhoneNumber.Text = "" Or txtSmsText.Text = "" Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        Dim intAns As MsgBoxResult
        intAns = MsgBox("Are You sure You want to ADD:" & ControlChars.Cr & "Date and time:" & dtpDateTime.Value & ControlChars.Cr & _
                            "Phone number:" & txtPhoneNumber.Text & ControlChars.Cr & _
                            "Message text:" & txtSmsText.Text & ControlChars.Cr & _
                            "Sending type text:" & cboSendTypeText.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Message Timer")
        Select Case intAns
            Case MsgBoxResult.Yes
                Try
                    sqlConn.Open()

                    Dim newRow As DataRow
                    newRow = dsSmsTimer.Tables(0).NewRow

                    newRow(0) = dtpDateTime.Value
                    newRow(1) = txtPhoneNumber.Text
                    newRow(2) = txtSmsText.Text
                    newRow(3) = cboSendTypeText.SelectedIndex
                    dsSmsTimer.Tables(0).Rows.Add(newRow)

                    ' The ? placeholders are positional, so the parameters must be added in the
                    ' same order as the column list.
                    Dim cmd As New OleDb.OleDbCommand("INSERT INTO tblSMSTimer ([DateTime],PhoneNumber,SmsText,SendOriginalText) VALUES (?,?,?,?)", sqlConn)
                    ' The parameters hold fixed values taken from the controls rather than values
                    ' mapped from the row's columns.
                    cmd.Parameters.Add("@DateTime", OleDb.OleDbType.Date).Value = dtpDateTime.Value
                    cmd.Parameters.AddWithValue("@PhoneNumber", txtPhoneNumber.Text)
                    cmd.Parameters.AddWithValue("@SmsText", txtSmsText.Text)
                    cmd.Parameters.AddWithValue("@SendOriginalText", cboSendTypeText.SelectedIndex)
                    cmd.CommandType = CommandType.Text

                    aSmsTimer.InsertCommand = cmd
                    aSmsTimer.Update(dsSmsTimer)

                    Cursor.Current = Cursors.Default
                Catch
                    modErrorCatcher.ErrorLogger("frmTimer_AddData", Err)
                Finally
                    sqlConn.Close()
                End Try

                Call RefreshData()
        End Select
    End Sub

    ''' <summary>
    ''' The selected list index is used directly as the row index, which works because the list and
    ''' the table were filled in the same order.
    ''' </summary>
    Private Sub DeleteData()
        If txtPhoneNumber.Text = "" Or txtSmsText.Text = "" Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        Dim intAns As MsgBoxResult
        intAns = MsgBox("Are You sure You want to DELETE:" & ControlChars.Cr & "Date and time:" & dtpDateTime.Value & ControlChars.Cr & _
                            "Phone number:" & txtPhoneNumber.Text & ControlChars.Cr & _
                            "Message text:" & txtSmsText.Text & ControlChars.Cr & _
                            "Sending type text:" & cboSendTypeText.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Message Timer")
        Select Case intAns
            Case MsgBoxResult.Yes
                Try
                    sqlConn.Open()

                    Dim itm As Integer
                    itm = lvwSMStimer.SelectedItems(0).Index

                    ' Read before Delete, because a deleted row's values can no longer be read as
                    ' current. The date is matched as an OLE Automation number: 45000.5 is noon on
                    ' day 45000.
                    Dim dblDate As Double = CDate(dsSmsTimer.Tables(0).Rows(itm).Item(0)).ToOADate
                    Dim strPhone As String = dsSmsTimer.Tables(0).Rows(itm).Item(1).ToString
                    Dim strText As String = dsSmsTimer.Tables(0).Rows(itm).Item(2).ToString
                    ' Marks the row Deleted, and Update then runs the delete command for it. Every
                    ' stored row matching all three values is removed, so exact duplicates go
                    ' together.
                    dsSmsTimer.Tables(0).Rows(itm).Delete()

                    Dim cmd As New OleDb.OleDbCommand("DELETE FROM tblSMSTimer " & _
                                                    " WHERE (CDbl([DateTime]) = ?)" & _
                                                    " AND (PhoneNumber = ?)" & _
                                                    " AND (SmsText = ?)", sqlConn)
                    cmd.Parameters.AddWithValue("@DateTime", dblDate)
                    cmd.Parameters.AddWithValue("@PhoneNumber", strPhone)
                    cmd.Parameters.AddWithValue("@SmsText", strText)
                    cmd.CommandType = CommandType.Text

                    aSmsTimer.DeleteCommand = cmd
                    aSmsTimer.Update(dsSmsTimer)
                Catch ex As Exception
                    modErrorCatcher.ErrorLogger("frmTimer_DeleteData", Err)
                Finally
                    sqlConn.Close()
                End Try

                ' Reloads the table and the list so they show what is now stored.
                Call RefreshData()
        End Select
        ' Restores the normal cursor after the delete path.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Call AddData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Call DeleteData()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region
End Class
