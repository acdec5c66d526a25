' Keeps a phone book in an Access database through OLE DB: the numbers are joined with their group
' names, loaded into a DataSet and shown in a ListView, and the user can add, change, delete and
' filter them and manage the groups. A single connection, sqlConn, is shared by every method. Each
' operation opens it, fills or updates through one of two adapters, closes it, and usually ends
' with RefreshData, which reloads both DataSets and rebuilds the list, the group list box and the
' group combo. Selecting a list row copies its values into the edit fields, and AddData,
' ChangeData and DeleteData read them from there. Function keys and Enter drive the same
' operations, and the Crystal report repeats the current filter as a selection formula.
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmDataPN

    ''' <summary>
    ''' Holds the phone numbers in table 0. Its column positions follow the SELECT in
    ''' frmDataPN_Load: 0 TelNo, 1 Name, 2 group name, 3 Authorized, 4 SMS2Meny, 5 Email, 6 Credits,
    ''' 7 Fax. PopulatelvwSMSPN and ChangeData address these columns by position.
    ''' </summary>
    Private myDataSet As New DataSet
    ''' <summary>
    ''' SelectCommand switches between cmdTable (all rows) and cmdFilter. The insert, update and
    ''' delete commands are assigned by each operation just before it calls Update.
    ''' </summary>
    Private adapterSMSPN As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Table 0 holds the groups, with column 0 as the numeric index and column 1 as the group name.
    ''' </summary>
    Private dsSMSPNgroup As New DataSet
    Private adapterSMSPNgroup As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' cmdTable is built once in frmDataPN_Load. cmdFilter keeps its connection, but FilterData
    ''' rebuilds its text and parameters on every call.
    ''' </summary>
    Private cmdTable As OleDb.OleDbCommand
    Private cmdFilter As New OleDb.OleDbCommand

    Dim strAppPath As String = Application.StartupPath
    ''' <summary>
    ''' Points Jet OLE DB 4.0 at Database.mdb in the executable's folder and opens it read-write.
    ''' </summary>
    Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;Mode=ReadWrite"
    ''' <summary>
    ''' Shared by all methods. OleDbConnection.Open throws on a connection that is already open, so
    ''' a method must close it before calling another method that opens it again, as AddData does in
    ''' Finally before RefreshData.
    ''' </summary>
    Dim sqlConn As New OleDb.OleDbConnection(strConn)

    ''' <summary>
    ''' Filled by ReadRegReportsTitles and passed to the report as the Head1 and Head2 parameters.
    ''' </summary>
    Dim strTitleMain As String
    Dim strTitlePhoneNumbers As String

    ''' <summary>
    ''' Reads both report titles from one HKEY_LOCAL_MACHINE subkey. Each title has its own Try, so
    ''' a failure on one only sends that title to its default. If the subkey is missing, OpenSubKey
    ''' returns Nothing and GetValue throws, which the Catch turns into the default.
    ''' </summary>
    Private Sub ReadRegReportsTitles()
        ' ## Citanje rezistrija vezanih za promenu report tittle. ##
        Dim strRootKey_name As RegistryKey = Registry.LocalMachine
        Dim strRootKey_company As RegistryKey = Registry.LocalMachine
        Dim strRegistry As String
        Dim objRegVal As Object

        Try
            ' ## Main title ## '
            strRootKey_name = strRootKey_name.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
            strRegistry = "Main title"
            objRegVal = strRootKey_name.GetValue(strRegistry)
            strRootKey_name.Close()

            ' A missing value comes back as Nothing, which VB compares equal to "". So an absent
            ' value and an empty value both give the default.
            If objRegVal <> "" Then
                strTitleMain = CStr(objRegVal)
            Else
                strTitleMain = "MarketSMS Reports"      ' Default
            End If
        Catch
            strTitleMain = "MarketSMS Reports"          ' Default
        End Try

        Try
            ' ## Phone book title ## '
            strRootKey_company = strRootKey_company.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
            strRegistry = "Phone book title"
            objRegVal = strRootKey_company.GetValue(strRegistry)
            strRootKey_company.Close()

            If objRegVal <> "" Then
                strTitlePhoneNumbers = CStr(objRegVal)
            Else
                strTitlePhoneNumbers = "(phone book)"       ' Default
            End If
        Catch
            strTitlePhoneNumbers = "(phone book)"           ' Default
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus through the edit fields in order: phone, name, email, group, authorized,
    ''' send-to-many, the add button, and then back to phone.
    ''' </summary>
    Private Sub txtPhoneNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPhoneNo.KeyUp
        If e.KeyValue = Keys.Enter Then
            txtName.Focus()
        End If
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        If e.KeyValue = Keys.Enter Then
            txtEmail.Focus()
        End If
    End Sub

    Private Sub txtEmail_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmail.KeyUp
        If e.KeyValue = Keys.Enter Then
            cboGroup.Focus()
        End If
    End Sub

    Private Sub cboGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboGroup.KeyUp
        If e.KeyValue = Keys.Enter Then
            chkAuthorized.Focus()
        End If
    End Sub

    Private Sub chkAuthorized_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkAuthorized.KeyUp
        If e.KeyValue = Keys.Enter Then
            chkSend2Meny.Focus()
        End If
    End Sub

    Private Sub chkSend2Meny_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSend2Meny.KeyUp
        If e.KeyValue = Keys.Enter Then
            btnAdd.Focus()
        End If
    End Sub

    Private Sub btnAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAdd.KeyUp
        If e.KeyValue = Keys.Enter Then
            txtPhoneNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the group box adds its text as a new group.
    ''' </summary>
    Private Sub txtGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGroup.KeyUp
        If e.KeyValue = Keys.Enter Then
            AddGroup()
        End If
    End Sub

    ''' <summary>
    ''' Function keys F2 to F8 run the same operations as the buttons. Any other key is ignored.
    ''' </summary>
    Private Sub frmDataPN_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyValue
            Case Keys.F2 : AddData()            'Add
            Case Keys.F3 : DeleteData()         'Delete
            Case Keys.F4 : ChangeData()         'Change
            Case Keys.F5 : RefreshData()        'Refresh
            ' Goes through the button handler so that its Catch also covers a missing report
            ' runtime.
            Case Keys.F7 : btnReport_Click(Me, EventArgs.Empty)         'Report
            Case Keys.F8 : Close()              'Close
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Enter in either filter box runs FilterData with all filter fields, not only the one typed
    ''' in.
    ''' </summary>
    Private Sub txtFilterPhone_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilterPhone.KeyUp
        If e.KeyValue = Keys.Enter Then
            FilterData()
        End If
    End Sub

    Private Sub txtFilterName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilterName.KeyUp
        If e.KeyValue = Keys.Enter Then
            FilterData()
        End If
    End Sub

    ''' <summary>
    ''' Loads groups before numbers, so the group list and combo are filled before the phone list is
    ''' shown. Every failure is only logged and loading continues, so a failed Open leaves the fills
    ''' failing in turn and the list empty.
    ''' </summary>
    Private Sub frmDataPN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strQuerry As String

        'Connect to database 
        Try
            sqlConn.Open()
        Catch
            ErrorLogger("frmDataPN_Load", Err)
        End Try

        'Select group data and fill the dataset
        strQuerry = "SELECT [index],[Group] FROM tblSMSTelNoGroup"
        Dim sqlcmdSMSPNgroup As New OleDb.OleDbCommand(strQuerry, sqlConn)
        sqlcmdSMSPNgroup.CommandType = CommandType.Text
        ' Select command for the groups. RefreshData, RefreshDataGroups and the group handlers
        ' reuse it later.
        adapterSMSPNgroup.SelectCommand = sqlcmdSMSPNgroup

        Try
            adapterSMSPNgroup.Fill(dsSMSPNgroup)
        Catch
            ErrorLogger("frmDataPN_Load", Err)
        End Try

        PopulatelstGroups()
        PopulatecboGroup()

        'Select data and fill the dataset
        strQuerry = "SELECT tblSMSTelNo.TelNo,tblSMSTelNo.Name,tblSMSTelNoGroup.Group,tblSMSTelNo.Authorized,tblSMSTelNo.SMS2Meny,tblSMSTelNo.Email,tblSMSTelNo.Credits,tblSMSTelNo.Fax FROM tblSMSTelNo LEFT JOIN tblSMSTelNoGroup ON tblSMSTelNo.Group = tblSMSTelNoGroup.index"
        ' The LEFT JOIN keeps numbers whose group index matches no group. Those rows load with an
        ' empty group name.
        cmdTable = New OleDb.OleDbCommand(strQuerry, sqlConn)
        cmdTable.CommandType = CommandType.Text

        'Prepare FILTER command
        cmdFilter.Connection = sqlConn
        ' cmdFilter gets only its connection here. FilterData supplies the text each time.
        cmdFilter.CommandType = CommandType.Text

        'Change Select Command to TABLE
        adapterSMSPN.SelectCommand = cmdTable

        Try
            adapterSMSPN.Fill(myDataSet)
        Catch
            ErrorLogger("frmDataPN_Load", Err)
        End Try

        PopulatelvwSMSPN()

        ' Titles are read at load time only, so registry changes show after the form is reopened.
        ReadRegReportsTitles()

        'Disconnect from database
        sqlConn.Close()
    End Sub

    ''' <summary>
    ''' Adds group names in DataSet row order, so list box position i corresponds to row i of the
    ''' group table. btnDeleteGroup and btnChangeGroup rely on this correspondence.
    ''' </summary>
    Private Sub PopulatelstGroups()
        Dim i As Integer = 0

        Try
            lstGroups.Items.Clear()

            For i = 0 To dsSMSPNgroup.Tables(0).Rows.Count - 1
                lstGroups.Items.Add(dsSMSPNgroup.Tables(0).Rows(i).Item(1).ToString)
            Next

        Catch
            ErrorLogger("frmDataPN_PopulatelstGroups", Err)
        End Try
    End Sub

    ''' <summary>
    ''' Same order as the list box, so combo position i also corresponds to group row i.
    ''' </summary>
    Private Sub PopulatecboGroup()
        Dim i As Integer = 0

        Try
            cboGroup.Items.Clear()

            For i = 0 To dsSMSPNgroup.Tables(0).Rows.Count - 1
                cboGroup.Items.Add(dsSMSPNgroup.Tables(0).Rows(i).Item(1).ToString)
            Next

        Catch
            ErrorLogger("frmDataPN_PopulatecboGroup", Err)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one ListView item per DataSet row and does not clear first, so RefreshData and
    ''' FilterData clear the items before calling it. The item text is an empty first column, and
    ''' the running number starts at 1, so the third row shows "3". The fields are then laid out in
    ''' display order rather than DataSet order.
    ''' </summary>
    Private Sub PopulatelvwSMSPN()
        Dim i As Integer

        Try
            For i = 0 To myDataSet.Tables(0).Rows.Count() - 1
                ' SubItems(0) is the item text itself, so the phone number lands at SubItems(2).
                ' lvwSMSPN_SelectedIndexChanged reads it there: 2 phone, 3 name, 4 email, 5 fax, 6
                ' group, 7 authorized, 8 send-to-many, 9 credits.
                With lvwSMSPN.Items.Add("")                                 '1    'Hidden column containing Text
                    .SubItems.Add(CStr(i + 1))                              '2    'Index number of the row
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(0).ToString)  '3    'PN
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(1).ToString)  '4    'Name
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(5).ToString)  '5    'Email
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(7).ToString)  '6    'Fax
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(2).ToString)  '7    'Group
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(3).ToString)  '8    'Authorized
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(4).ToString)  '9    'SMS2Many
                    .SubItems.Add(myDataSet.Tables(0).Rows(i).Item(6).ToString)  '10   'Credits
                End With
            Next

        Catch
            ErrorLogger("frmDataPN_PopulatelvwSMSPN", Err)
        End Try
    End Sub

    Private Sub lvwSMSPN_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSMSPN.SelectedIndexChanged
        ' This event also fires when the selection is cleared, and then there is no row to show.
        ' CBool turns the True or False text of the flag columns back into check states.
        On Error Resume Next
        If lvwSMSPN.SelectedItems.Count = 0 Then Exit Sub
        Dim i As Integer = lvwSMSPN.SelectedItems.Item(0).Index

        txtPhoneNo.Text = lvwSMSPN.Items.Item(i).SubItems.Item(2).Text
        txtName.Text = lvwSMSPN.Items.Item(i).SubItems.Item(3).Text
        txtEmail.Text = lvwSMSPN.Items.Item(i).SubItems.Item(4).Text
        txtFax.Text = lvwSMSPN.Items.Item(i).SubItems.Item(5).Text
        ' FindStringExact returns -1 when no group name matches, for example the empty name from
        ' the LEFT JOIN. The combo selection is then cleared.
        cboGroup.SelectedIndex = cboGroup.FindStringExact(lvwSMSPN.Items.Item(i).SubItems.Item(6).Text)
        chkAuthorized.Checked = CBool(lvwSMSPN.Items.Item(i).SubItems.Item(7).Text)
        chkSend2Meny.Checked = CBool(lvwSMSPN.Items.Item(i).SubItems.Item(8).Text)
        txtCredits.Text = lvwSMSPN.Items.Item(i).SubItems.Item(9).Text
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    ''' <summary>
    ''' Resets every edit and filter field and drops any filter by restoring cmdTable. It then
    ''' reloads both DataSets from one opened connection and rebuilds the list, combo and list box.
    ''' BeginUpdate and EndUpdate keep the ListView from repainting while it is rebuilt.
    ''' </summary>
    Private Sub RefreshData()
        'Clear list view
        lvwSMSPN.BeginUpdate()
        lvwSMSPN.Items.Clear()

        'Clear Text Boxes
        txtPhoneNo.Text = ""
        txtName.Text = ""
        txtEmail.Text = ""
        txtFax.Text = ""
        cboGroup.Text = ""
        chkAuthorized.Checked = False
        chkSend2Meny.Checked = False
        txtGroup.Text = ""

        'Clear Filter Definitions
        txtFilterPhone.Text = ""
        txtFilterName.Text = ""
        txtCredits.Text = ""
        ' Sign index 0 means no credits condition, because FilterData and ReportData only act on
        ' an index above 0.
        cboFilterCreditsSign.SelectedIndex = 0
        nudFilterCreditsCount.Value = 0

        'Change Select Command to TABLE
        adapterSMSPN.SelectCommand = cmdTable

        'Refresh data table 
        myDataSet.Clear()
        Try
            sqlConn.Open()
            adapterSMSPN.Fill(myDataSet)
        Catch
            ErrorLogger("frmDataPN_RefreshData", Err)
        End Try

        'Refresh data group
        dsSMSPNgroup.Clear()
        Try
            ' Runs on the connection opened for the phone fill above and has no Open of its own.
            adapterSMSPNgroup.Fill(dsSMSPNgroup)
        Catch
            ErrorLogger("frmDataPN_RefreshData", Err)
        End Try

        PopulatelvwSMSPN()
        PopulatecboGroup()
        PopulatelstGroups()

        'Disconnect from database
        lvwSMSPN.EndUpdate()
        sqlConn.Close()
    End Sub

    ''' <summary>
    ''' Builds the filtered SELECT. The first condition present opens with WHERE and later ones with
    ''' AND. Text conditions use LIKE with % on both sides. For example, phone "064", empty name,
    ''' sign 2 and count 10 give "WHERE (TelNo LIKE ?) AND (Credits &gt; 10 )" with the parameter
    ''' "%064%". The ? markers are positional, so parameters are added in the same order as their
    ''' markers appear: phone before name.
    ''' </summary>
    Private Sub FilterData()
        Dim strFilter As String = "SELECT tblSMSTelNo.TelNo, tblSMSTelNo.Name, tblSMSTelNo.Email, tblSMSTelNoGroup.[Group], tblSMSTelNo.Authorized, tblSMSTelNo.SMS2Meny, tblSMSTelNo.Credits, tblSMSTelNo.Fax " & _
                                  "FROM (tblSMSTelNo LEFT OUTER JOIN tblSMSTelNoGroup ON tblSMSTelNo.[Group] = tblSMSTelNoGroup.[index])"

        ' cmdFilter is reused, so the parameters from the previous filter must be removed.
        cmdFilter.Parameters.Clear()

        If txtFilterPhone.Text <> "" Then
            strFilter = strFilter & " WHERE (tblSMSTelNo.TelNo LIKE ?)"
            cmdFilter.Parameters.AddWithValue("TelNo", "%" & txtFilterPhone.Text & "%")
        End If

        If txtFilterName.Text <> "" Then
            If txtFilterPhone.Text <> "" Then
                strFilter = strFilter & " AND (tblSMSTelNo.Name LIKE ?)"
            Else
                strFilter = strFilter & " WHERE (tblSMSTelNo.Name LIKE ?)"
            End If
            cmdFilter.Parameters.AddWithValue("Name", "%" & txtFilterName.Text & "%")
        End If

        ' Sign index 1 means less than, 2 greater than and 3 equal. The count is written into the
        ' SQL as text rather than passed as a parameter.
        If cboFilterCreditsSign.SelectedIndex > 0 Then
            If txtFilterPhone.Text.Length = 0 AndAlso txtFilterName.Text.Length = 0 Then
                Select Case cboFilterCreditsSign.SelectedIndex
                    Case 1 : strFilter = strFilter & " WHERE (tblSMSTelNo.Credits < " & CStr(nudFilterCreditsCount.Value) & " )"
                    Case 2 : strFilter = strFilter & " WHERE (tblSMSTelNo.Credits > " & CStr(nudFilterCreditsCount.Value) & " )"
                    Case 3 : strFilter = strFilter & " WHERE (tblSMSTelNo.Credits = " & CStr(nudFilterCreditsCount.Value) & " )"
                End Select
            Else
                Select Case cboFilterCreditsSign.SelectedIndex
                    Case 1 : strFilter = strFilter & " AND (tblSMSTelNo.Credits < " & CStr(nudFilterCreditsCount.Value) & " )"
                    Case 2 : strFilter = strFilter & " AND (tblSMSTelNo.Credits > " & CStr(nudFilterCreditsCount.Value) & " )"
                    Case 3 : strFilter = strFilter & " AND (tblSMSTelNo.Credits = " & CStr(nudFilterCreditsCount.Value) & " )"
                End Select
            End If
        End If

        cmdFilter.CommandText = strFilter
        ' The adapter keeps cmdFilter as its select command until RefreshData restores cmdTable.
        adapterSMSPN.SelectCommand = cmdFilter

        lvwSMSPN.BeginUpdate()
        lvwSMSPN.Items.Clear()

        Try
            sqlConn.Open()
        Catch
            ErrorLogger("frmDataPN_FilterData", Err)
        End Try

        ' Clears the rows so that the list shows only the filtered result.
        myDataSet.Clear()
        adapterSMSPN.Fill(myDataSet)
        PopulatelvwSMSPN()

        lvwSMSPN.EndUpdate()
        sqlConn.Close()
    End Sub

    ''' <summary>
    ''' Reloads only the groups and leaves the phone list and the phone edit fields as they are.
    ''' AddGroup uses it.
    ''' </summary>
    Private Sub RefreshDataGroups()
        'Clear Text Boxes
        txtGroup.Text = ""
        cboGroup.Text = ""

        'Connect to database
        Try
            sqlConn.Open()
        Catch
            ErrorLogger("frmDataPN_RefreshDataGroups", Err)
        End Try

        'Refresh the data
        dsSMSPNgroup.Clear()
        adapterSMSPNgroup.Fill(dsSMSPNgroup)
        PopulatecboGroup()
        PopulatelstGroups()

        'Disconnect from database
        sqlConn.Close()
    End Sub

    ''' <summary>
    ''' Returns the index column of the first group whose name equals GroupName exactly. If no name
    ''' matches, it returns tmp, which is never assigned and so is 0. For example, with rows
    ''' (1,"Staff") and (2,"Clients"), "Clients" gives 2 and "" gives 0.
    ''' </summary>
    Private Function fGroupID(ByVal GroupName As String) As Integer
        Dim i As Integer = 0
        Dim tmp As Integer

        For i = 0 To dsSMSPNgroup.Tables(0).Rows.Count() - 1
            If dsSMSPNgroup.Tables(0).Rows(i).Item(1) = GroupName Then Return CInt(dsSMSPNgroup.Tables(0).Rows(i).Item(0))
        Next

        Return tmp
    End Function

    ''' <summary>
    ''' Does nothing without a phone number, and only proceeds after a Yes. The new DataSet row
    ''' makes Update run InsertCommand once for that added row. The command's values come from its
    ''' own parameters and inlined text, not from the row. RefreshData then reloads everything
    ''' whether or not the insert succeeded.
    ''' </summary>
    Private Sub AddData()
        If txtPhoneNo.Text = "" Then Exit Sub

        Dim rspn As MsgBoxResult
        Dim strQuerry As String

        rspn = MsgBox("Are You sure You want to ADD:" & vbCrLf & vbCrLf & _
                      "PHONE No:" & txtPhoneNo.Text & vbCrLf & _
                      "NAME:" & txtName.Text & vbCrLf & _
                      "EMAIL:" & txtEmail.Text & vbCrLf & _
                      "GROUP:'" & cboGroup.Text & vbCrLf & _
                      "AUTHORIZED:" & chkAuthorized.Checked & vbCrLf & _
                      "SEND2MANY:" & chkSend2Meny.Checked & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Phone number add")

        Select Case rspn
            Case MsgBoxResult.Yes
                Try
                    sqlConn.Open()
                    Dim row As DataRow = myDataSet.Tables(0).NewRow
                    row.Item("TelNo") = txtPhoneNo.Text
                    row.Item("Name") = txtName.Text
                    row.Item("Email") = txtEmail.Text
                    row.Item("Fax") = txtFax.Text
                    row.Item("Group") = cboGroup.SelectedIndex
                    row.Item("Authorized") = chkAuthorized.Checked
                    row.Item("SMS2Meny") = chkSend2Meny.Checked

                    myDataSet.Tables(0).Rows.Add(row)

                    ' Text fields go in as positional parameters in the order of the four ?
                    ' markers. The group id and both flags are inlined; a Boolean concatenates as
                    ' True or False, which Jet reads as boolean literals.
                    strQuerry = "INSERT INTO tblSMSTelNo (TelNo,Name,Email,Fax,[Group],Authorized,SMS2Meny) VALUES (?,?,?,?," & _
                                fGroupID(cboGroup.Text) & "," & _
                                chkAuthorized.Checked & "," & _
                                chkSend2Meny.Checked & _
                                ")"

                    Dim sqlcmdSMSPN As New OleDb.OleDbCommand(strQuerry, sqlConn)
                    sqlcmdSMSPN.CommandType = CommandType.Text
                    sqlcmdSMSPN.Parameters.AddWithValue("TelNo", txtPhoneNo.Text)
                    sqlcmdSMSPN.Parameters.AddWithValue("Name", txtName.Text)
                    sqlcmdSMSPN.Parameters.AddWithValue("Email", txtEmail.Text)
                    sqlcmdSMSPN.Parameters.AddWithValue("Fax", txtFax.Text)
                    adapterSMSPN.InsertCommand = sqlcmdSMSPN
                    adapterSMSPN.Update(myDataSet)

                Catch
                    ErrorLogger("frmDataPN_AddData", Err)
                Finally
                    ' Closed here because RefreshData, called next, opens the connection itself.
                    sqlConn.Close()
                End Try

                RefreshData()

            Case MsgBoxResult.No : Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Under On Error Resume Next, a failing step is skipped and the rest still runs, ending in
    ''' RefreshData. Marking the DataSet row as deleted is what makes Update run the DELETE. The
    ''' DELETE itself matches on the phone number in the text box, not on the row.
    ''' </summary>
    Private Sub DeleteData()
        If txtPhoneNo.Text = "" Then Exit Sub

        Dim rspn As MsgBoxResult
        Dim cmd As OleDb.OleDbCommand
        Dim i As Integer

        rspn = MsgBox("Are You sure You want to DELETE:" & vbCrLf & vbCrLf & _
                "PHONE No:" & txtPhoneNo.Text & vbCrLf & _
                "NAME:" & txtName.Text & vbCrLf & _
                "EMAIL:" & txtEmail.Text & vbCrLf & _
                "GROUP:'" & cboGroup.Text & vbCrLf & _
                "AUTHORIZED:" & chkAuthorized.Checked & vbCrLf & _
                "SEND2MANY:" & chkSend2Meny.Checked & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Phone number delete")

        Select Case rspn
            Case MsgBoxResult.Yes
                On Error Resume Next
                sqlConn.Open()
                ' Treats the selected item's list position as the DataSet row position, the layout
                ' that PopulatelvwSMSPN creates.
                i = lvwSMSPN.SelectedItems.Item(0).Index
                myDataSet.Tables(0).Rows(i).Delete()
                cmd = New OleDb.OleDbCommand("DELETE FROM tblSMSTelNo  WHERE TelNo = ?", sqlConn)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("TelNo", txtPhoneNo.Text)
                adapterSMSPN.DeleteCommand = cmd
                adapterSMSPN.Update(myDataSet)
                sqlConn.Close()
                RefreshData()
        End Select
    End Sub

    ''' <summary>
    ''' Changing the row's values marks it as modified, so Update runs UpdateCommand for it. The
    ''' WHERE clause matches on the phone text box, so this method cannot change a phone number
    ''' itself; the number chooses which record changes.
    ''' </summary>
    Private Sub ChangeData()
        If txtPhoneNo.Text = "" Then Exit Sub
        Dim rspn As MsgBoxResult
        Dim cmd As OleDb.OleDbCommand
        Dim i As Integer
        rspn = MsgBox("Are You sure You want to CHANGE:" & vbCrLf & vbCrLf & _
                "PHONE No:" & txtPhoneNo.Text & vbCrLf & _
                "NAME:" & txtName.Text & vbCrLf & _
                "EMAIL:" & txtEmail.Text & vbCrLf & _
                "GROUP:'" & cboGroup.Text & vbCrLf & _
                "AUTHORIZED:" & chkAuthorized.Checked & vbCrLf & _
                "SEND2MANY:" & chkSend2Meny.Checked & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Phone number change")

        Select Case rspn
            Case MsgBoxResult.Yes
                On Error Resume Next
                sqlConn.Open()
                i = lvwSMSPN.SelectedItems.Item(0).Index
                myDataSet.Tables(0).Rows(i).Item(1) = txtName.Text
                myDataSet.Tables(0).Rows(i).Item(5) = txtEmail.Text
                myDataSet.Tables(0).Rows(i).Item(7) = txtFax.Text
                myDataSet.Tables(0).Rows(i).Item(2) = fGroupID(cboGroup.Text)
                myDataSet.Tables(0).Rows(i).Item(3) = chkAuthorized.Checked
                myDataSet.Tables(0).Rows(i).Item(4) = chkSend2Meny.Checked

                Dim strQuerry As String
                strQuerry = "UPDATE tblSMSTelNo SET Name = ?" & _
                            ", Email = ?" & _
                            ", Fax = ?" & _
                            ", [Group] = " & fGroupID(cboGroup.Text) & _
                            ", Authorized = " & chkAuthorized.Checked & _
                            ", SMS2Meny = " & chkSend2Meny.Checked & _
                            " WHERE TelNo = ?"

                cmd = New OleDb.OleDbCommand(strQuerry, sqlConn)
                cmd.CommandType = CommandType.Text
                ' Added in the order of the ? markers in the UPDATE: name, email, fax, then the
                ' phone number for the WHERE.
                cmd.Parameters.AddWithValue("Name", txtName.Text)
                cmd.Parameters.AddWithValue("Email", txtEmail.Text)
                cmd.Parameters.AddWithValue("Fax", txtFax.Text)
                cmd.Parameters.AddWithValue("TelNo", txtPhoneNo.Text)
                adapterSMSPN.UpdateCommand = cmd
                ' Clears errors skipped earlier by Resume Next, so Err.Number afterwards reflects
                ' only a failure in Update. Only that failure leads to the log entry and the
                ' message.
                Err.Clear()
                adapterSMSPN.Update(myDataSet)
                If Err.Number <> 0 Then
                    ErrorLogger("frmDataPN_ChangeData", Err)
                    MsgBox("Phone number " & txtPhoneNo.Text & " was not changed.", MsgBoxStyle.Exclamation, "Phone number change")
                End If
                sqlConn.Close()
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
        Me.Close()
    End Sub

    Private Sub frmDataPN_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ExitCleanout()
    End Sub

    ''' <summary>
    ''' Closes the connection and drops the data objects. Errors are ignored, so closing an already
    ''' closed connection is harmless.
    ''' </summary>
    Private Sub ExitCleanout()
        On Error Resume Next
        sqlConn.Close()
        myDataSet = Nothing
        adapterSMSPN = Nothing
        dsSMSPNgroup = Nothing
        adapterSMSPNgroup = Nothing
    End Sub

    ''' <summary>
    ''' Copies the selected group name into txtGroup. AddGroup, group delete, group rename and the
    ''' bulk flag update all read that box.
    ''' </summary>
    Private Sub lstGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGroups.SelectedIndexChanged
        If lstGroups.SelectedItems.Count = 0 Then Exit Sub
        txtGroup.Text = CStr(lstGroups.SelectedItems.Item(0))
    End Sub

    Private Sub btnAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddGroup.Click
        AddGroup()
    End Sub

    ''' <summary>
    ''' Gives the new group the index of the last loaded group row plus one, or 1 when there are no
    ''' groups. For example, a last row with index 7 gives 8. The index is inlined into the INSERT
    ''' and the name is passed as a parameter. The group lists are reloaded after the connection is
    ''' closed in Finally.
    ''' </summary>
    Private Sub AddGroup()
        Dim strQuerry As String

        If txtGroup.Text = "" Then Exit Sub

        Try
            sqlConn.Open()
            Dim cmd As OleDb.OleDbCommand

            Dim index As Integer

            If dsSMSPNgroup.Tables(0).Rows.Count() = 0 Then
                index = 1
            Else
                index = CInt(dsSMSPNgroup.Tables(0).Rows(dsSMSPNgroup.Tables(0).Rows.Count() - 1).Item(0)) + 1
            End If

            Dim row As DataRow = dsSMSPNgroup.Tables(0).NewRow
            row.Item("index") = index
            row.Item("Group") = txtGroup.Text
            dsSMSPNgroup.Tables(0).Rows.Add(row)

            strQuerry = "INSERT INTO tblSMSTelNoGroup ([index],[Group]) VALUES (" & index & ",?)"

            cmd = New OleDb.OleDbCommand(strQuerry, sqlConn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("Group", txtGroup.Text)
            adapterSMSPNgroup.InsertCommand = cmd
            adapterSMSPNgroup.Update(dsSMSPNgroup)

        Catch
            ErrorLogger("frmDataPN_AddGroup", Err)
        Finally
            sqlConn.Close()
        End Try

        RefreshDataGroups()
    End Sub

    ''' <summary>
    ''' Deletes the group at the list box's selected position. It then moves that group's numbers to
    ''' group 0, the same value fGroupID returns for an unknown name; the LEFT JOIN still lists
    ''' those numbers, with an empty group. Errors are skipped under Resume Next.
    ''' </summary>
    Private Sub btnDeleteGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteGroup.Click
        Dim cmd As OleDb.OleDbCommand
        Dim cmdIndex As OleDb.OleDbCommand
        Dim index As Integer

        If txtGroup.Text = "" Then Exit Sub

        On Error Resume Next
        sqlConn.Open()
        index = lstGroups.SelectedIndex
        ' The index is read before Delete, because the current values of a deleted DataRow can no
        ' longer be read.
        Dim idx As Integer = dsSMSPNgroup.Tables(0).Rows(index).Item(0)        'Index of the group
        dsSMSPNgroup.Tables(0).Rows(index).Delete()

        cmd = New OleDb.OleDbCommand("DELETE FROM tblSMSTelNoGroup  WHERE [index] = ?", sqlConn)
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("index", idx)
        adapterSMSPNgroup.DeleteCommand = cmd
        adapterSMSPNgroup.Update(dsSMSPNgroup)

        cmdIndex = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET [Group] = 0 WHERE ([Group] = " & idx & ")", sqlConn)
        cmdIndex.CommandType = CommandType.Text
        cmdIndex.ExecuteNonQuery()

        sqlConn.Close()
        RefreshData()
    End Sub

    ''' <summary>
    ''' Renames the group at the list box position. The DataSet row is renamed first, so fGroupID
    ''' finds that row under its new name. For example, if row (3,"Old") is selected and the box
    ''' holds "New", the row becomes (3,"New") and the command ends in WHERE [index] = 3.
    ''' </summary>
    Private Sub btnChangeGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeGroup.Click
        Dim cmd As OleDb.OleDbCommand
        Dim index As Integer

        If txtGroup.Text = "" Then Exit Sub

        On Error Resume Next
        sqlConn.Open()
        index = lstGroups.SelectedIndex
        dsSMSPNgroup.Tables(0).Rows(index).Item(1) = txtGroup.Text
        cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNoGroup SET [Group]= ? WHERE [index] = " & fGroupID(txtGroup.Text), sqlConn)
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("Group", txtGroup.Text)
        adapterSMSPNgroup.UpdateCommand = cmd
        adapterSMSPNgroup.Update(dsSMSPNgroup)
        sqlConn.Close()
        RefreshData()
    End Sub

    ''' <summary>
    ''' Errors thrown before ReportData's own Try, such as when the report class cannot be created,
    ''' reach this handler and show the missing-runtime message. F7 also goes through this
    ''' handler.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            ReportData()
        Catch ex As Exception
            MsgBox("'Crystal Reports basic for Visual Studio 2008' NOT installed!" & vbCrLf & _
                   "Please download & install if you need printed reports.", MsgBoxStyle.Exclamation, "Crystal reports control missing")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the report and points every table in it at Database.mdb next to the executable. It
    ''' then builds a Crystal selection formula that mirrors FilterData and opens the viewer without
    ''' waiting for it.
    ''' </summary>
    Private Sub ReportData()
        Dim crd As New CrystalDecisions.Shared.TableLogOnInfo
        Dim crc As New CrystalDecisions.Shared.ConnectionInfo

        Dim crTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim mrepform As New frmReport
        Dim mobjprint As New PN_Report
        Dim strFilter As String = ""
        Dim crTables As CrystalDecisions.CrystalReports.Engine.Tables

        mobjprint.Load()
        crc.DatabaseName = strAppPath & "\Database.mdb"
        crc.Password = "YOUR_DATABASE_PASSWORD"

        ' Set the logon information for each table in the report.
        crTables = mobjprint.Database.Tables

        For Each crTable In crTables

            crd = crTable.LogOnInfo
            crd.ConnectionInfo = crc
            crTable.ApplyLogOnInfo(crd)
        Next

        ' Values are inlined as quoted literals with * as the wildcard, so single quotes are
        ' doubled. For example, O'Neil becomes '*O''Neil*'.
        If txtFilterPhone.Text <> "" Then

            strFilter = "{tblSMSTelNo.TelNo} LIKE '*" & txtFilterPhone.Text.Replace("'", "''") & "*'"

        End If

        If txtFilterName.Text <> "" Then

            If txtFilterPhone.Text <> "" Then

                strFilter = strFilter & " AND {tblSMSTelNo.Name} LIKE '*" & txtFilterName.Text.Replace("'", "''") & "*'"

            Else

                strFilter = strFilter & "{tblSMSTelNo.Name} LIKE '*" & txtFilterName.Text.Replace("'", "''") & "*'"

            End If

        End If

        ' Same sign codes as in FilterData: 1 less, 2 greater, 3 equal. AND is used only when a
        ' text condition already exists.
        If cboFilterCreditsSign.SelectedIndex > 0 Then

            ' Credits filter is not default.

            If txtFilterPhone.Text.Length = 0 AndAlso txtFilterName.Text.Length = 0 Then

                Select Case cboFilterCreditsSign.SelectedIndex

                    Case 1       'Less

                        strFilter = strFilter & "{tblSMSTelNo.Credits} < " & nudFilterCreditsCount.Value

                    Case 2       'More

                        strFilter = strFilter & "{tblSMSTelNo.Credits} > " & nudFilterCreditsCount.Value

                    Case 3       'Equal

                        strFilter = strFilter & "{tblSMSTelNo.Credits} = " & nudFilterCreditsCount.Value

                End Select

            Else

                Select Case cboFilterCreditsSign.SelectedIndex

                    Case 1       'Less

                        strFilter = strFilter & " AND {tblSMSTelNo.Credits} < " & nudFilterCreditsCount.Value

                    Case 2       'More

                        strFilter = strFilter & " AND {tblSMSTelNo.Credits} > " & nudFilterCreditsCount.Value

                    Case 3       'Equal

                        strFilter = strFilter & " AND {tblSMSTelNo.Credits} = " & nudFilterCreditsCount.Value

                End Select

            End If

        End If

        Try
            ' An empty formula leaves the report unfiltered.
            mobjprint.DataDefinition.RecordSelectionFormula = strFilter

            ' report parameters -------------------------------------------------------------- [START] -
            With mobjprint

                ' The column headings and titles are passed as report parameters, with the titles
                ' coming from the registry values.
                .SetParameterValue("Phone number", "Phone number")
                .SetParameterValue("Name", "Name")
                .SetParameterValue("Email", "Email")
                .SetParameterValue("Fax", "Fax")
                .SetParameterValue("Group", "Group")
                .SetParameterValue("Authorized", "Authorized")
                .SetParameterValue("Send2Many", "Send2Many")
                .SetParameterValue("Credits", "Credits")
                .SetParameterValue("Total", "Total:")
                .SetParameterValue("Head1", strTitleMain)
                .SetParameterValue("Head2", strTitlePhoneNumbers)

            End With
            ' report parameters ---------------------------------------------------------------- [END] -

            mrepform.CrystalReportViewer1.ReportSource = mobjprint
            ' Appends this form's caption to the viewer's caption.
            mrepform.Text = mrepform.Text & " - " & Me.Text
            mrepform.Show()

        Catch
            ErrorLogger("frmDataPN_ReportData", Err)
        End Try
    End Sub

    ''' <summary>
    ''' Sets one flag for many numbers at once; the radio buttons choose Authorized or send-to-many.
    ''' Combo index 0 sets the flag for all numbers and 1 clears it for all. Index 2 sets it and 3
    ''' clears it only within the group named in txtGroup, resolved through fGroupID. An empty group
    ''' box skips only that case, errors are skipped under Resume Next, and the list is reloaded at
    ''' the end.
    ''' </summary>
    Private Sub btnMultiSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiSelect.Click
        Dim cmd As OleDb.OleDbCommand

        On Error Resume Next
        sqlConn.Open()

        If rbAuthorized.Checked Then
            Select Case cboMultiSelect.SelectedIndex
                Case 0
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET Authorized = True", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                Case 1
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET Authorized = False", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                Case 2
                    If txtGroup.Text = "" Then Exit Select
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET Authorized = True WHERE ([Group] = " & fGroupID(txtGroup.Text) & ")", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                Case 3
                    If txtGroup.Text = "" Then Exit Select
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET Authorized = False WHERE ([Group] = " & fGroupID(txtGroup.Text) & ")", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
            End Select
        End If

        If rbSend2Many.Checked Then
            Select Case cboMultiSelect.SelectedIndex
                Case 0
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET SMS2Meny = True", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                Case 1
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET SMS2Meny = False", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                Case 2
                    If txtGroup.Text = "" Then Exit Select
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET SMS2Meny = True WHERE ([Group] = " & fGroupID(txtGroup.Text) & ")", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                Case 3
                    If txtGroup.Text = "" Then Exit Select
                    cmd = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET SMS2Meny = False WHERE ([Group] = " & fGroupID(txtGroup.Text) & ")", sqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
            End Select
        End If

        sqlConn.Close()
        RefreshData()
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        FilterData()
    End Sub

    ''' <summary>
    ''' The static variables keep the last clicked column and the direction between clicks. A new
    ''' column starts descending and a repeated click toggles the direction. For example, clicking
    ''' column 3 sorts descending, clicking it again sorts ascending, and then clicking column 4
    ''' sorts descending.
    ''' </summary>
    Private Sub lvwSMSPN_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwSMSPN.ColumnClick
        Static blnDescending As Boolean = True
        Static intLastColumn As Integer = 0
        Dim lvwItemComparer As ListViewItemSorterClass

        Try
            lvwSMSPN.BeginUpdate()

            If intLastColumn <> e.Column Then
                blnDescending = True
            Else
                blnDescending = Not blnDescending
            End If

            intLastColumn = e.Column
            lvwItemComparer = New ListViewItemSorterClass
            ' The old sorter is removed before the new comparer is configured.
            lvwSMSPN.ListViewItemSorter = Nothing
            lvwItemComparer.CultureInfoName = "iv"
            lvwItemComparer.Column = e.Column
            lvwItemComparer.SortOrder = lvwSMSPN.Sorting
            lvwItemComparer.CompareMethod = Microsoft.VisualBasic.CompareMethod.Binary
            ' The comparer starts from the ListView's own Sorting value and is inverted when the
            ' direction is descending.
            lvwItemComparer.DetectColumnType(Me.lvwSMSPN, e.Column)

            If blnDescending Then
                lvwItemComparer.InvertSortOrder()
            End If

            lvwSMSPN.ListViewItemSorter = lvwItemComparer
            lvwSMSPN.Sort()
            ' The sorter is removed after the sort, so items added later by PopulatelvwSMSPN keep
            ' DataSet order.
            lvwSMSPN.ListViewItemSorter = Nothing
            lvwSMSPN.EndUpdate()
        Catch
            ErrorLogger("frmDataRS_lvwSMSPN_ColumnClick", Err)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the credits dialog modally for the number in the phone box, then reloads so that
    ''' changed credits appear.
    ''' </summary>
    Private Sub btnCredits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCredits.Click
        Dim frmCredits As New frmCredits(txtPhoneNo.Text)
        frmCredits.ShowDialog()
        RefreshData()
    End Sub
End Class
