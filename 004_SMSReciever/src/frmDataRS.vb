' Keeps a table of paired receive and send SMS texts and shows it in a list view with edit boxes,
' filters and counters. On load the form reads its options from the registry, opens the shared OLE
' DB connection `sqlConn`, fills `myDataSet` and fills the list. After that, each refresh, filter
' and edit opens `sqlConn` and closes it again around its own query. Add, delete and change run
' parameterized commands and then reload the list through `RefreshData`. The character-set
' checkbox sets three message lengths; together with the correction value these drive the
' character counters, the message count and the send-text padding in `FormatSendText`.
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.OleDb
Imports System.Convert
Imports System.Text
Imports System.ComponentModel
Imports System.Drawing.Printing

''' <summary>
''' Editing, formatting and report controls are shown only for the Access database type. The same
''' filter text boxes feed both the SQL filter and the report selection formula.
''' </summary>
Public Class frmDataRS
    Private DatabaseConnection As New DatabaseConnection
    ''' <summary>
    ''' Holds the rows of the most recent fill, from either `cmdTable` or `cmdFilter`.
    ''' `PopulateLvwSMSRS` reads only `Tables(0)`, using its first two columns.
    ''' </summary>
    Private myDataSet As New Data.DataSet
    Private adapterSMSRS As New Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' The unfiltered SELECT, built once in `frmDataRS_Load` and reused by each refresh.
    ''' </summary>
    Private cmdTable As OleDb.OleDbCommand
    ''' <summary>
    ''' Rebuilt on every `FilterData` call, with its positional parameters cleared and added again.
    ''' </summary>
    Private cmdFilter As New OleDb.OleDbCommand
    Private strAppPath As String = Application.StartupPath
    Private strConn As String
    Private sqlConn As Data.OleDb.OleDbConnection 'OpenConnection
    ''' <summary>
    ''' Added to every message-length limit, so the user can shift the limits up or down. Set only
    ''' in `numCorrection_ValueChanged`.
    ''' </summary>
    Private intCorrection As Int16 'IN SMS Text Correction
    Private strTitleMain As String 'Title of the Main report
    Private strTitleReceiveSend As String 'Title of the ReceiveSend report
    ''' <summary>
    ''' The three lengths are set only in `chkUnicode_CheckedChanged` and stay 0 until that event
    ''' runs. Each one is the cumulative character limit after one, two or three messages.
    ''' </summary>
    Private iMsgLength1 As Int16 'Length of 1. sms message
    Private iMsgLength2 As Int16 'Length of 2. sms message
    Private iMsgLength3 As Int16 'Length of 3. sms message

    'Read Report Main and Receive Send Titles from registry
    Private Sub ReadRegReportsTitles()
        ' Two separate root keys are used so that each `Try` block can reassign its own key to the
        ' opened subkey without affecting the other block.
        Dim RegLocMacKey As RegistryKey = Registry.LocalMachine
        Dim RegLocMacKey2 As RegistryKey = Registry.LocalMachine

        Try
            'Reading registry "Main Title" - subkey of registry "Reports" - 
            RegLocMacKey = RegLocMacKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
            Dim sMainTitle As Object = RegLocMacKey.GetValue("Main title")
            RegLocMacKey.Close()
            ' With late binding, a missing value (`Nothing`) compares equal to "", so both a
            ' missing and an empty value give the default title.
            If sMainTitle <> "" Then
                'Takes string
                strTitleMain = sMainTitle
            Else
                strTitleMain = "MarketSMS Reports"
            End If
        Catch
            strTitleMain = "MarketSMS Reports"
        End Try

        Try
            'Reading registry "Receive Send Title" - subkey of registry "Reports" - 
            RegLocMacKey2 = RegLocMacKey2.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
            Dim sReceiveSendTitle As Object = RegLocMacKey2.GetValue("Receive Send title")
            RegLocMacKey2.Close()
            If sReceiveSendTitle <> "" Then
                'Takes string
                strTitleReceiveSend = sReceiveSendTitle
            Else
                strTitleReceiveSend = "(receive-send)"
            End If
        Catch
            strTitleReceiveSend = "(receive-send)"
        End Try
    End Sub

    'Reading and setting Type Unicode as checked or not at load
    Private Sub ReadRegTypeUnicode()
        Dim RegLocMacKey As RegistryKey = Registry.LocalMachine
        Try
            'Reading registry "TypeUnicode" - subkey of registry "Options" - 
            RegLocMacKey = RegLocMacKey.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Options")
            Dim bTypeUnicode As Object = RegLocMacKey.GetValue("TypeUnicode")
            RegLocMacKey.Close()
            If bTypeUnicode IsNot Nothing Then
                'Takes boolean - sets if is checked or not 
                chkUnicode.Checked = CBool(bTypeUnicode)
            Else
                chkUnicode.Checked = True
            End If
        Catch
            chkUnicode.Checked = True
        End Try
    End Sub

    'Writing Type Unicode option as Checked or not before exit
    Private Sub WritteTypeUnicode(ByVal TypeUnicode As Boolean)
        ' `CreateSubKey` opens the key, or creates it if it does not exist, so this write works on
        ' a first run.
        Dim RegLocMacKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Options")
        'Makes subkey "Options" if not exists
        RegLocMacKey.SetValue("TypeUnicode", TypeUnicode)
        RegLocMacKey.Close()
    End Sub

    Private Sub txtRecieve_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRecieve.KeyUp
        'Handles key ENTER in the txtRecieve
        If e.KeyValue = Keys.Enter Then
            txtSend.Focus()
        End If
    End Sub

    ''' <summary>
    ''' F2 to F4 are ignored for the Oracle type, matching the edit buttons hidden in
    ''' `frmDataRS_Load`. F6, F7 and F8 still work for any type.
    ''' </summary>
    Private Sub frmDataRS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'Handles keys from F2 to F8 for main menu access
        'Handles key F8 for close
        Select Case e.KeyValue
            Case Keys.F2
                If DatabaseConnection.Type <> DatabaseType.Oracle Then AddData()
            Case Keys.F3
                If DatabaseConnection.Type <> DatabaseType.Oracle Then DeleteData()
            Case Keys.F4
                If DatabaseConnection.Type <> DatabaseType.Oracle Then ChangeData()
            Case Keys.F5
                RefreshData()
            Case Keys.F6
                FormatSendText()
            Case Keys.F7
                btnReport_Click(Me, EventArgs.Empty)
            Case Keys.F8
                Close()
        End Select
    End Sub

    Private Sub txtFilterReceive_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilterReceive.KeyUp
        If e.KeyValue = Keys.Enter Then
            FilterData()
        End If
    End Sub

    Private Sub txtFilterSend_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilterSend.KeyUp
        If e.KeyValue = Keys.Enter Then
            FilterData()
        End If
    End Sub

    Private Sub frmDataRS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Change the controls as visible or enabled depending on the database type
        Select Case DatabaseConnection.Type
            Case DatabaseType.MsAccess 'Access
                'Enabled and visible buttons add, delete, change and setting text options
                btnAdd.Visible = True
                btnDelete.Visible = True
                btnChange.Visible = True
                btnFormat.Visible = True
                GroupBoxSendTextOptions.Visible = True
                btnReport.Visible = True
                txtFilterSend.Enabled = True
            Case DatabaseType.Oracle
                'Disabled and invisible buttons add, delete, change and setting text options
                btnAdd.Visible = False
                btnDelete.Visible = False
                btnChange.Visible = False
                btnFormat.Visible = False
                GroupBoxSendTextOptions.Visible = False
                btnReport.Visible = False
                txtFilterSend.Enabled = False
        End Select

        ' The correction is read before the Unicode flag. When the checkbox event recalculates the
        ' counters, `intCorrection` already holds the stored value.
        ReadRegSendTextCorrection()
        ReadRegTypeUnicode()

        ' Builds a Jet OLE DB connection string from the database path. The password part is added
        ' only when `DatabaseConnection.Password` is non-empty.
        If DatabaseConnection.Password = "" Then
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Mode=ReadWrite"
        Else
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Jet OLEDB:Database Password=" & DatabaseConnection.Password & ";Mode=ReadWrite"
        End If

        sqlConn = New Data.OleDb.OleDbConnection(strConn)

        ' Open and fill failures are only logged. The form still loads, with an empty list.
        Try
            sqlConn.Open()
        Catch
            ErrorLogger("frmDataRS_Load", Err)
        End Try

        'SqlCommand - tblSMSRS
        adapterSMSRS = New OleDb.OleDbDataAdapter
        ' The text in `DatabaseConnection.ConnectionString` is used as the SELECT statement here.
        ' `FilterData` appends WHERE clauses to that same text.
        cmdTable = New OleDb.OleDbCommand(DatabaseConnection.ConnectionString, sqlConn)
        If DatabaseConnection.Type = DatabaseType.MsAccess Then
            ' Only Access queries are ordered, by the `index` column. Other types keep whatever
            ' order the provider returns.
            cmdTable.CommandText &= " ORDER BY index"
        End If
        cmdTable.CommandType = CommandType.Text

        'SqlCommand - Filter
        cmdFilter.Connection = sqlConn
        cmdFilter.CommandType = CommandType.Text

        'Set adapter SelectCommand and fill data in myDataSet
        adapterSMSRS.SelectCommand = cmdTable
        Try
            adapterSMSRS.Fill(myDataSet)
        Catch
            ErrorLogger("frmDataRS_Load", Err)
        End Try

        'Populate lvwSMSRS fields with data
        PopulateLvwSMSRS()

        'Reading report titles form registry
        ReadRegReportsTitles()

        'Close OpenConnection
        sqlConn.Close()
    End Sub

    ''' <summary>
    ''' Each row becomes a list item with an empty first column. Sub-item 1 holds a running number
    ''' starting at 1, sub-item 2 the receive text (column 0) and sub-item 3 the send text (column
    ''' 1). `lvwSMSRS_SelectedIndexChanged` reads sub-items 2 and 3 by those indexes. The running
    ''' number reflects position in the current fill, not a database key. The list is not cleared
    ''' here, so callers must clear it first.
    ''' </summary>
    Private Sub PopulateLvwSMSRS()
        Try
            For i As Integer = 0 To myDataSet.Tables(0).Rows.Count - 1 'For each record in a dataset
                Dim ItemVariable As ListViewItem = lvwSMSRS.Items.Add("") 'Add line in list view control
                With ItemVariable
                    .SubItems.Add(CStr(i + 1)) 'Add field Number to lvwSMSRS control
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(0).ToString) 'Add field SMSRecieve to lvwSMSRS control
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(1).ToString) 'Add field SMSSend to lvwSMSRS control
                End With
            Next
        Catch
            ErrorLogger("frmDataRS_PopulateLvwSMSRS", Err)
        End Try
    End Sub

    'Reading registry "SendTextCorrection" from Registry and passing it to numCorrection.value
    Private Sub ReadRegSendTextCorrection()
        Dim RegLocMacKey As RegistryKey = Registry.LocalMachine
        Try
            'Reading registry "SendTextCorrection" - subkey of registry "Options" - and show it in numCorrection
            RegLocMacKey = RegLocMacKey.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Options")
            Dim objCorrection As Object = RegLocMacKey.GetValue("SendTextCorrection")
            RegLocMacKey.Close()
            numCorrection.Value = CInt(objCorrection)
        Catch
            numCorrection.Value = 0
        End Try
    End Sub

    Private Sub WritteRegSendTextCorrection()
        Dim RegLocMacKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Options")
        RegLocMacKey.SetValue("SendTextCorrection", numCorrection.Value)
        RegLocMacKey.Close()
    End Sub

    Private Sub lvwSMSRS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSMSRS.SelectedIndexChanged
        ' Auto format is switched off first; otherwise loading the stored send text would reformat
        ' it. When the selection is cleared, the text boxes keep their values.
        On Error Resume Next
        'Changes values of txtRecieve and txtSend if ListViews is selected
        chkAutoFormat.Checked = False
        ' Errors are suppressed by `On Error Resume Next`, so a failure does not stop the handler
        ' partway.
        If lvwSMSRS.SelectedItems.Count = 0 Then Exit Sub
        Dim intItem As Integer = lvwSMSRS.SelectedItems(0).Index
        txtRecieve.Text = lvwSMSRS.Items(intItem).SubItems(2).Text
        txtSend.Text = lvwSMSRS.Items(intItem).SubItems(3).Text
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    ''' <summary>
    ''' Clears both filter boxes as well as the list. The list then matches the unfiltered
    ''' `cmdTable` query, which is swapped back in as the select command.
    ''' </summary>
    Private Sub RefreshData()
        'Populate lvwSMSRS fields with data

        'Clear lvwSMSRS, txtRecieve and txtSend when refresh
        lvwSMSRS.BeginUpdate()
        lvwSMSRS.Items.Clear()
        txtRecieve.Text = ""
        txtSend.Text = ""

        'Clear filter
        txtFilterReceive.Text = ""
        txtFilterSend.Text = ""

        adapterSMSRS.SelectCommand = cmdTable
        ' `Fill` appends to existing tables, so the dataset is cleared first to avoid duplicate
        ' rows.
        myDataSet.Clear()
        Try
            'Set adapter SelectCommand and fill data in myDataSet
            sqlConn.Open()
            adapterSMSRS.Fill(myDataSet)
        Catch ex As Exception
            ErrorLogger("frmDataRS_RefreshData", Err)
        Finally
            'Close OpenConnection
            sqlConn.Close()
        End Try

        'Populate lvwSMSRS fields with data
        PopulateLvwSMSRS()
        lvwSMSRS.EndUpdate()
    End Sub

    ''' <summary>
    ''' Starts from the bare SELECT text, so a filtered result has no ORDER BY, unlike `cmdTable`.
    ''' With both boxes empty, it returns all rows.
    ''' </summary>
    Private Sub FilterData()
        Dim sCommandText As String = DatabaseConnection.ConnectionString

        ' OLE DB uses positional `?` placeholders and ignores parameter names. Parameters must
        ' therefore be added in the same order as their `?` in the text.
        cmdFilter.Parameters.Clear()

        If txtFilterReceive.Text <> "" Then
            ' Example: a receive filter of "abc" appends " WHERE <ReceiveString> LIKE ?" and binds
            ' "%abc%", which matches any receive text containing "abc".
            sCommandText &= " WHERE " & DatabaseConnection.ReceiveString & " LIKE ?"
            cmdFilter.Parameters.AddWithValue("@FilterReceive", "%" & txtFilterReceive.Text & "%")
        End If

        ' The send filter applies only to Access. It chooses WHERE or AND depending on whether a
        ' receive condition was already added.
        If DatabaseConnection.Type = DatabaseType.MsAccess Then 'Access
            If txtFilterSend.Text <> "" Then
                If txtFilterReceive.Text <> "" Then
                    sCommandText &= " AND SMSSend LIKE ?"
                Else
                    sCommandText &= " WHERE SMSSend LIKE ?"
                End If
                cmdFilter.Parameters.AddWithValue("@FilterSend", "%" & txtFilterSend.Text & "%")
            End If
        End If

        cmdFilter.CommandText = sCommandText

        adapterSMSRS.SelectCommand = cmdFilter

        lvwSMSRS.BeginUpdate()
        lvwSMSRS.Items.Clear()

        myDataSet.Clear()

        Try
            'Set adapter SelectCommand and fill data in myDataSet
            sqlConn.Open()
            adapterSMSRS.Fill(myDataSet)
        Catch ex As Exception
            ErrorLogger("frmDataRS_FilterData", Err)
        Finally
            'Close OpenConnection
            sqlConn.Close()
        End Try

        'Populate lvwSMSRS fields with data
        PopulateLvwSMSRS()
        lvwSMSRS.EndUpdate()
    End Sub


    Private Sub AddData()
        ' Add, delete and change all need both boxes filled. An empty box makes the action
        ' silently do nothing.
        If txtRecieve.Text = "" Or txtSend.Text = "" Then
            Exit Sub
        End If

        Dim strMessageShow As String
        Dim iYesNoDialogResult As Integer

        'Add text to database
        strMessageShow = "Are You sure You want to ADD:" & _
        Chr(13) & "RECIEVE:" & txtRecieve.Text & _
        Chr(13) & "SEND:" & txtSend.Text & _
        "?"
        ' The command runs only when the user answers Yes.
        iYesNoDialogResult = MsgBox(strMessageShow, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Msg Add")

        Select Case iYesNoDialogResult
            Case MsgBoxResult.Yes
                'Add text to database
                Dim sqlCmd As New OleDb.OleDbCommand
                Try
                    sqlConn.Open()
                    sqlCmd.Connection = sqlConn
                    sqlCmd.CommandText = "INSERT INTO tblSMSRS (SMSRecieve,SMSSend) VALUES (?,?)"
                    sqlCmd.Parameters.AddWithValue("@SMSRecieve", txtRecieve.Text)
                    sqlCmd.Parameters.AddWithValue("@SMSSend", txtSend.Text)
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.ExecuteNonQuery()
                Catch
                    ErrorLogger("frmDataRS_AddData", Err)
                Finally
                    sqlConn.Close()
                End Try

                'Refresh data
                RefreshData()
        End Select
    End Sub

    Private Sub DeleteData()
        If txtRecieve.Text = "" Or txtSend.Text = "" Then
            Exit Sub
        End If

        Dim strMessageShow As String
        Dim iYesNoDialogResult As Integer

        'Delete selected row from database
        strMessageShow = "Are You sure You want to DELETE:" & _
        Chr(13) & "RECIEVE:" & txtRecieve.Text & _
        Chr(13) & "SEND:" & txtSend.Text & _
        "?"
        iYesNoDialogResult = MsgBox(strMessageShow, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Msg Delete")

        Select Case iYesNoDialogResult
            Case MsgBoxResult.Yes
                'Delete selected row from database
                Dim sqlCmd As New OleDb.OleDbCommand
                sqlCmd.Connection = sqlConn
                Try
                    sqlConn.Open()
                    ' Deletes every row whose receive and send texts both equal the boxes.
                    ' Duplicate pairs are removed together.
                    sqlCmd.CommandText = "DELETE FROM tblSMSRS  WHERE SMSRecieve = ? AND SMSSend = ?"
                    sqlCmd.Parameters.AddWithValue("@SMSRecieve", txtRecieve.Text)
                    sqlCmd.Parameters.AddWithValue("@SMSSend", txtSend.Text)
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.ExecuteNonQuery()
                Catch
                    ErrorLogger("frmDataRS_DeleteData", Err)
                Finally
                    sqlConn.Close()
                End Try

                'Refresh data
                RefreshData()
        End Select
    End Sub

    Private Sub ChangeData()
        If txtRecieve.Text = "" Or txtSend.Text = "" Then
            Exit Sub
        End If

        Dim strMessageShow As String
        Dim iYesNoDialogResult As Integer

        'Changes row of database
        strMessageShow = "Are You sure You want to CHANGE:" & _
        Chr(13) & "RECIEVE:" & txtRecieve.Text & _
        Chr(13) & "SEND:" & txtSend.Text & _
        "?"
        iYesNoDialogResult = MsgBox(strMessageShow, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Msg Change")

        Select Case iYesNoDialogResult
            Case MsgBoxResult.Yes
                'Changes row of database
                Dim sqlCmd As New OleDb.OleDbCommand
                sqlCmd.Connection = sqlConn
                Try
                    sqlConn.Open()
                    ' Sets the new send text on every row whose receive text equals `txtRecieve`.
                    ' If no row matches, nothing changes.
                    sqlCmd.CommandText = "UPDATE tblSMSRS  SET SMSSend = ? WHERE SMSRecieve = ?"
                    ' The parameter order follows the placeholders: `SET` first, then `WHERE`.
                    sqlCmd.Parameters.AddWithValue("@SMSSend", txtSend.Text)
                    sqlCmd.Parameters.AddWithValue("@SMSRecieve", txtRecieve.Text)
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.ExecuteNonQuery()
                Catch
                    ErrorLogger("frmDataRS_ChangeData", Err)
                Finally
                    sqlConn.Close()
                End Try

                'Refresh data
                RefreshData()
        End Select
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteData()
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        ChangeData()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' This button is the only path shown that saves the Unicode choice. Closing with F8 or the
        ' window frame does not write it.
        WritteTypeUnicode(chkUnicode.Checked)
        'Close this form
        Me.Close()
    End Sub

    Private Sub txtRecieve_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRecieve.Validating
        Try
            'Check if '|' is typed in txtRecieve and changes it in another letter
            Dim iPosition As Integer = InStr(txtRecieve.Text, "|")
            If iPosition > 0 Then
                ' `e.Cancel` is not set. The handler shows a message and moves focus back to the
                ' box.
                MsgBox("Error in using character '|'!" & Chr(13) & Chr(10) & _
                "Replace it with another one!", _
                MsgBoxStyle.Exclamation, "Error")
                txtRecieve.Focus()
                txtRecieve.Select(iPosition - 1, 1)
            End If
        Catch
            ErrorLogger("frmDataRS_txtRecieve_Validating", Err)
        End Try
    End Sub

    Private Sub txtSend_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSend.Validating
        Try
            'Check if '|' is typed in txtSend and changes it in another letter
            Dim iPosition As Integer = InStr(txtSend.Text, "|")
            If iPosition > 0 Then
                MsgBox("Error in using character '|'!" & Chr(13) & Chr(10) & _
                "Replace it with another one!", _
                MsgBoxStyle.Exclamation, "Error")
                txtSend.Focus()
                txtSend.Select(iPosition - 1, 1)
            End If
        Catch
            ErrorLogger("frmDataRS_txtSend_Validating", Err)
        End Try
    End Sub

    Private Sub txtRecieve_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecieve.TextChanged
        Try
            ' Characters left are counted against the first message limit plus the correction.
            ' Example: Unicode with correction 0 and 65 characters shows 5. The value goes
            ' negative past the limit.
            lblReceiveCharsLeft.Text = iMsgLength1 + intCorrection - txtRecieve.TextLength

            ' The receive text is always counted as at most one message.
            lblReceiveCharsCount.Text = txtRecieve.TextLength

            If txtRecieve.TextLength > 0 Then
                lblReceiveSMSNo.Text = 1
            Else
                lblReceiveSMSNo.Text = 0
            End If
        Catch
            ErrorLogger("frmDataRS_txtRecieve_TextChanged", Err)
        End Try
    End Sub

    Private Sub txtSend_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSend.TextChanged
        Try
            ' Characters left for the send text are counted against the three-message limit.
            lblSendCharsLeft.Text = iMsgLength3 + intCorrection - txtSend.TextLength

            lblSendCharsCount.Text = txtSend.TextLength

            'Show number of sms-es
            Select Case txtSend.TextLength
                Case 0
                    lblSendSMSNo.Text = 0
                Case 1 To iMsgLength1 + intCorrection
                    lblSendSMSNo.Text = 1
                Case iMsgLength1 + 1 + intCorrection To iMsgLength2 + intCorrection
                    lblSendSMSNo.Text = 2
                Case iMsgLength2 + 1 + intCorrection To iMsgLength3 + intCorrection
                    lblSendSMSNo.Text = 3
            End Select
        Catch
            ErrorLogger("frmDataRS_txtSend_TextChanged", Err)
        End Try

        ' Runs after the counters are updated. `FormatSendText` assigns `txtSend.Text`, which
        ' raises this handler again while auto-format stays checked.
        If chkAutoFormat.Checked Then
            'Auto format txtSend.Text
            FormatSendText()
        End If
    End Sub

    Private Sub btnFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormat.Click
        FormatSendText()
    End Sub

    Private Sub FormatSendText()
        ' Errors are suppressed, so an out-of-range index (for example, from a negative
        ' correction) simply skips the step that failed.
        On Error Resume Next
        'Formats txtSend.Text

        Dim SelectionStartVar As Integer = txtSend.SelectionStart 'Moves curos on selection end

        Dim strTemp As String = txtSend.Text

        ' When the character just past the first limit is not a space, a word crosses the message
        ' boundary. The text is then padded so that word starts the next message.
        If strTemp.Length > iMsgLength1 + intCorrection Then
            If strTemp.Substring(iMsgLength1 + intCorrection, 1) <> " " Then
                ' `InStrRev` returns the 1-based position of the last space at or before the
                ' limit, or 0 if there is none. Example: limit 70 with the last space at position
                ' 65 inserts 5 spaces at index 65. The next word then starts at index 70. With no
                ' space at all, 70 spaces are inserted at the front.
                Dim iPosition0 As Integer = InStrRev(strTemp, " ", iMsgLength1 + intCorrection, CompareMethod.Text)
                Dim strReplace As String = Space(iMsgLength1 + intCorrection - iPosition0)
                strTemp = txtSend.Text.Insert(iPosition0, strReplace)
                txtSend.Text = strTemp
                ' The caret moves right by the number of spaces inserted, so it stays with the
                ' text the user was typing.
                txtSend.SelectionStart = SelectionStartVar + strReplace.Length
                SelectionStartVar = txtSend.SelectionStart
            End If
        End If

        strTemp = txtSend.Text
        ' Repeats the padding at the second limit. It reads the text again because the first step
        ' may have lengthened it.
        If strTemp.Length > iMsgLength2 + intCorrection Then
            If strTemp.Substring(iMsgLength2 + intCorrection, 1) <> " " Then
                Dim iPosition1 As Integer = InStrRev(strTemp, " ", iMsgLength2 + intCorrection, CompareMethod.Text)
                Dim strReplace As String = Space(iMsgLength2 + intCorrection - iPosition1)
                strTemp = txtSend.Text.Insert(iPosition1, strReplace)
                txtSend.Text = strTemp
                txtSend.SelectionStart = SelectionStartVar + strReplace.Length
            End If
        End If

        ' Anything past the third limit is cut off. Padding can push trailing characters beyond
        ' that limit.
        If txtSend.TextLength > iMsgLength3 + intCorrection Then
            txtSend.Text = txtSend.Text.Remove(iMsgLength3 + intCorrection, txtSend.TextLength - (iMsgLength3 + intCorrection))
        End If
    End Sub

    Private Sub ExitCleanout()
        ' Each release step runs even if an earlier one fails.
        On Error Resume Next

        sqlConn.Close()
        myDataSet = Nothing
        cmdFilter = Nothing
        cmdTable = Nothing
        adapterSMSRS = Nothing
        DatabaseConnection = Nothing
    End Sub

    Private Sub frmDataRS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ExitCleanout()
    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        ' Any exception thrown outside `ReportData`'s own `Try`, such as when creating the report
        ' objects, shows the missing-report-library message, whatever its real cause.
        Try
            ReportData()
        Catch ex As Exception
            MsgBox("'Crystal Reports basic for Visual Studio 2008' NOT installed!" & Chr(13) & Chr(10) & _
                   "Please download & install if you need printed reports.", _
                    MsgBoxStyle.Exclamation, "Crystal reports control missing")
        End Try
    End Sub

    Private Sub ReportData()
        Dim crtableLogoninfo As New CrystalDecisions.Shared.TableLogOnInfo
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim crTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim crTables As CrystalDecisions.CrystalReports.Engine.Tables

        Dim formReportRS As New frmReport
        Dim rptReportRS As New RS_Report
        Dim sFilter As String = ""

        rptReportRS.Load()

        'Set Connection Info 
        crConnectionInfo.DatabaseName = strAppPath & "\Database.mdb"
        crConnectionInfo.Password = "<database password>"

        'Get the tables from the report 
        crTables = rptReportRS.Database.Tables

        'Loop through the tables in the report and set the logon info
        For Each crTable In crTables
            crtableLogoninfo = crTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            crTable.ApplyLogOnInfo(crtableLogoninfo)
        Next

        'Filter using Recieve add Send
        If DatabaseConnection.Type = DatabaseType.MsAccess Then 'Access
            If txtFilterReceive.Text <> "" Then
                sFilter = "{tblSMSRS.SMSRecieve} LIKE '*" & txtFilterReceive.Text.Replace("'", "''") & "*'"
            End If
            If txtFilterSend.Text <> "" Then
                If txtFilterReceive.Text <> "" Then
                    sFilter &= " AND {tblSMSRS.SMSSend} LIKE '*" & txtFilterSend.Text.Replace("'", "''") & "*'"
                Else
                    sFilter &= "{tblSMSRS.SMSSend} LIKE '*" & txtFilterSend.Text.Replace("'", "''") & "*'"
                End If
            End If
        Else
            If txtFilterReceive.Text <> "" Then
                ' For types other than Access, the receive column name from
                ' `DatabaseConnection.ReceiveString` is inserted as it stands, without the braces
                ' used for Access field names.
                sFilter = sFilter & DatabaseConnection.ReceiveString & " LIKE '*" & txtFilterReceive.Text.Replace("'", "''") & "*'"
            End If
        End If

        Try
            'Show the report 
            rptReportRS.DataDefinition.RecordSelectionFormula = sFilter

            'Set parameters
            With rptReportRS
                .SetParameterValue("Head1", strTitleMain)
                .SetParameterValue("Head2", strTitleReceiveSend)
                .SetParameterValue("Total", "Total:")
                .SetParameterValue("Receive", "Receive")
                .SetParameterValue("Send", "Send")
            End With

            formReportRS.CrystalReportViewer1.ReportSource = rptReportRS
            formReportRS.Text = formReportRS.Text & " - " & Me.Text
            formReportRS.Show()
        Catch
            ErrorLogger("frmDataRS_ReportData", Err)
        End Try
    End Sub

    Private Sub numCorrection_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCorrection.ValueChanged
        ' `Value` is a `Decimal`; it is narrowed to `Int16` and saved to the registry on every
        ' change.
        intCorrection = Convert.ToInt16(numCorrection.Value)
        WritteRegSendTextCorrection()
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        FilterData()
    End Sub

    'On columns click sort using ListViewItemSorterClass
    Private Sub lvwSMSRS_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwSMSRS.ColumnClick
        Try
            lvwSMSRS.BeginUpdate()

            ' `Static` values persist between clicks. Clicking the same column again flips the
            ' order; clicking a new column resets to the inverted order.
            Static reversed As Boolean = True
            Static prevColumn As Integer = 0

            If prevColumn = e.Column Then
                reversed = Not reversed
            Else
                reversed = True
            End If
            prevColumn = e.Column

            Dim lvwItemSorter As New ListViewItemSorterClass
            ' The sorter is cleared before configuring and again after sorting. Later fills then
            ' keep data order instead of sorting each item as it is added.
            lvwSMSRS.ListViewItemSorter = Nothing

            lvwItemSorter.CultureInfoName = "iv"

            lvwItemSorter.Column = e.Column

            ' The sorter starts from the list view's `Sorting` property. It is inverted only when
            ' `reversed` is True.
            lvwItemSorter.SortOrder = lvwSMSRS.Sorting

            lvwItemSorter.CompareMethod = CompareMethod.Binary

            lvwItemSorter.DetectColumnType(lvwSMSRS, e.Column)

            'Invert sort order
            If reversed Then
                lvwItemSorter.InvertSortOrder()
            End If

            lvwSMSRS.ListViewItemSorter = lvwItemSorter

            'Do the sort
            lvwSMSRS.Sort()

            lvwSMSRS.ListViewItemSorter = Nothing
            lvwSMSRS.EndUpdate()
        Catch
            ErrorLogger("frmDataRS_lvwSMSRS_ColumnClick", Err)
        End Try
    End Sub

    Private Sub chkUnicode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnicode.CheckedChanged
        'Change the lengths of text depending if the type is ASCII or Unicode
        Select Case chkUnicode.Checked
            Case True 'Unicode
                ' Unicode limits are 70 characters per message (70, 140, 210). ASCII limits are
                ' 160 per message (160, 320, 480). `MaxLength` uses these limits without the
                ' correction.
                txtRecieve.MaxLength = 70
                txtSend.MaxLength = 210
                iMsgLength1 = 70 'Length of 1. sms message
                iMsgLength2 = 140 'Length of 2. sms message
                iMsgLength3 = 210 'Length of 3. sms message
            Case False 'ASCII
                txtRecieve.MaxLength = 160
                txtSend.MaxLength = 480
                iMsgLength1 = 160 'Length of 1. sms message
                iMsgLength2 = 320 'Length of 2. sms message
                iMsgLength3 = 480 'Length of 3. sms message
        End Select

        'Handles txtRecieve and txtSend.Texts when changing type of characters set
        txtRecieve_TextChanged(Me, EventArgs.Empty)
        txtSend_TextChanged(Me, EventArgs.Empty)
    End Sub

End Class
