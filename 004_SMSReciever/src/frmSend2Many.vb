' Lets the user pick recipients from an Access contact table and saves that choice back as a flag
' on each contact. On load, the group names fill a filter combo and the joined contact rows fill a
' checkable list, whose checks start from each contact's stored flag. Checked contacts move to a
' second list through the Add button or a double-click. The filter button checks or unchecks
' contacts by group, credits or authorization. OK clears the flag on every contact, then sets it
' for each checked row of the second list, matched by phone number; all handlers share one
' connection, opening and closing it around their work.
Imports System.Data.OleDb
Imports System.ComponentModel

Public Class frmSend2Many

#Region " Module Variables & Declarations "

    ''' <summary>
    ''' Contact rows in query column order: 0 TelNo, 1 Name, 2 group name, 3 Authorized, 4 SMS2Meny,
    ''' 5 Email, 6 Credits, 7 Fax; the other methods read them by these positions.
    ''' </summary>
    Private myDataSet As New DataSet
    Private adapterSMSPN As New OleDbDataAdapter
    Private cmdTable As OleDb.OleDbCommand
    Private cmdFilter As New OleDb.OleDbCommand

    ''' <summary>
    ''' Group rows from tblSMSTelNoGroup; column 1 holds the name shown in the combo.
    ''' </summary>
    Private dsSMSPNgroup As New DataSet
    Private adapterSMSPNgroup As New OleDbDataAdapter
    ' access application path id startup directory 
    Private strAppPath As String = Application.StartupPath
    ' connection string access
    Private strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _
                                strAppPath + _
                                "\Database.mdb;" & _
                                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Mode=ReadWrite"

    Private sqlConn As New OleDb.OleDbConnection(strConn)

#End Region

#Region " Private Sub/Function "

    Private Sub frmSend2Many_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        '*** get SMSPN2MeTelNoGroup (cat)
        Try
            ' If Open fails, the error is logged and the Fill calls below fail as well, so both
            ' lists stay empty.
            sqlConn.Open()
        Catch
            ErrorLogger("frmSend2Many_Load", Err)
        End Try
        Dim cmdGroup As New OleDbCommand("SELECT [index],[Group] FROM tblSMSTelNoGroup", sqlConn)
        cmdGroup.CommandType = CommandType.Text
        '' get data
        adapterSMSPNgroup.SelectCommand = cmdGroup
        Try
            ' Fill leaves an already open connection open, so it stays open until the Close at the
            ' end of this handler.
            adapterSMSPNgroup.Fill(dsSMSPNgroup)
        Catch
            ErrorLogger("frmDataPN_Load", Err)
        End Try
        '*** populate the combo
        PopulatecboGroup()
        '*** get SMSPN2Me
        cmdTable = New OleDbCommand("SELECT tblSMSTelNo.TelNo,tblSMSTelNo.Name,tblSMSTelNoGroup.Group,tblSMSTelNo.Authorized,tblSMSTelNo.SMS2Meny,tblSMSTelNo.Email,tblSMSTelNo.Credits,tblSMSTelNo.Fax FROM tblSMSTelNo LEFT JOIN tblSMSTelNoGroup ON tblSMSTelNo.Group = tblSMSTelNoGroup.index", sqlConn)
        ' The LEFT JOIN keeps contacts with no matching group; their null group column shows as an
        ' empty string in the list.
        cmdTable.CommandType = CommandType.Text
        cmdFilter.Connection = sqlConn
        cmdFilter.CommandType = CommandType.Text
        ' connection with dataadapter of MS Access
        adapterSMSPN.SelectCommand = cmdTable
        ' get data
        Try
            adapterSMSPN.Fill(myDataSet)
        Catch
            ErrorLogger("frmSend2Many_Load", Err)
        End Try
        PopulatelvwSMSPN()
        sqlConn.Close()

    End Sub

    Private Sub PopulatecboGroup()

        Try

            cboGroup.Items.Clear()
            ' The blank entry at index 0 means no group filter; btnMultiSelect tests for it, and
            ' ResetFilterControls selects it.
            cboGroup.Items.Add("")
            Dim y As Integer 'used for index

            For y = 0 To dsSMSPNgroup.Tables(0).Rows.Count - 1
                ' Column 1 is Group in the "SELECT [index],[Group]" query.
                cboGroup.Items.Add(dsSMSPNgroup.Tables(0).Rows(y)(1).ToString)
            Next

        Catch
            ErrorLogger("frmSend2Many_PopulatecboGroup", Err)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one list item per contact in dataset order, so item y always matches row y, which
    ''' btnMultiSelect relies on. The item text is empty, subitem 1 is a 1-based running number, and
    ''' subitems 2 to 8 hold TelNo, Name, Email, Fax, group, Authorized and Credits.
    ''' PopulatelvwSend2Many and the double-click handler copy this same layout.
    ''' </summary>
    Private Sub PopulatelvwSMSPN()

        ' A single Try wraps the whole loop, so a row whose value fails conversion stops every
        ' later row from being listed.
        Try

            Dim y As Integer 'used for index

            For y = 0 To myDataSet.Tables(0).Rows.Count - 1
                With Me.lvwSMSPN.Items.Add("")
                    ' The check comes from the stored SMS2Meny flag, so contacts saved by the last
                    ' OK start checked.
                    .Checked = CBool(myDataSet.Tables(0).Rows(y)(4))
                    With .SubItems.Add(CStr(y + 1))
                    End With
                    With .SubItems.Add(myDataSet.Tables(0).Rows(y)(0).ToString)
                    End With
                    With .SubItems.Add(myDataSet.Tables(0).Rows(y)(1).ToString)
                    End With
                    With .SubItems.Add(myDataSet.Tables(0).Rows(y)(5).ToString)
                    End With
                    With .SubItems.Add(myDataSet.Tables(0).Rows(y)(7).ToString)
                    End With
                    With .SubItems.Add(myDataSet.Tables(0).Rows(y)(2).ToString)
                    End With
                    With .SubItems.Add(myDataSet.Tables(0).Rows(y)(3).ToString)
                    End With
                    With .SubItems.Add(myDataSet.Tables(0).Rows(y)(6).ToString)
                    End With
                End With
            Next

        Catch
            ErrorLogger("frmSend2Many_PopulatelvwSMSPN", Err)
        End Try

    End Sub

    ''' <summary>
    ''' Appends each checked contact to the send list without looking for rows already there, so
    ''' adding the same contact twice gives two rows with the same TelNo.
    ''' </summary>
    Private Sub PopulatelvwSend2Many()

        Try

            lvwSend2Many.BeginUpdate()

            Dim y As Integer 'used for index

            For y = 0 To Me.lvwSMSPN.CheckedItems.Count - 1
                With Me.lvwSend2Many.Items.Add("")
                    .Checked = True
                    ' Count is read after the Add, so it includes the new item and gives its
                    ' 1-based position; with 3 rows already present, the new row shows 4.
                    With .SubItems.Add(Me.lvwSend2Many.Items.Count)
                    End With
                    With .SubItems.Add(Me.lvwSMSPN.CheckedItems(y).SubItems(2).Text)
                    End With
                    With .SubItems.Add(Me.lvwSMSPN.CheckedItems(y).SubItems(3).Text)
                    End With
                    With .SubItems.Add(Me.lvwSMSPN.CheckedItems(y).SubItems(4).Text)
                    End With
                    With .subitems.add(Me.lvwSMSPN.CheckedItems(y).SubItems(5).Text)
                    End With
                    With .SubItems.Add(Me.lvwSMSPN.CheckedItems(y).SubItems(6).Text)
                    End With
                    With .SubItems.Add(Me.lvwSMSPN.CheckedItems(y).SubItems(7).Text)
                    End With
                    With .SubItems.Add(Me.lvwSMSPN.CheckedItems(y).SubItems(8).Text)
                    End With
                End With
            Next

            lvwSend2Many.EndUpdate()

        Catch
            ErrorLogger("frmSend2Many_PopulatelvwSend2Many", Err)
        End Try

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the remaining steps run even if Close raises an error.
    ''' </summary>
    Private Sub ExitCleanout()

        On Error Resume Next

        sqlConn.Close()
        myDataSet = Nothing
        adapterSMSPN = Nothing
        dsSMSPNgroup = Nothing
        adapterSMSPNgroup = Nothing

    End Sub

    Private Sub frmSend2Many_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ExitCleanout()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        PopulatelvwSend2Many()
        ' Unchecking every source row after the copy means the next Add copies only contacts
        ' checked since then.
        ClearChecks()
    End Sub

    Private Sub ClearChecks()

        Try

            Dim y As Integer 'used for index

            For y = 0 To Me.lvwSMSPN.Items.Count - 1
                lvwSMSPN.Items(y).Checked = False
            Next

        Catch
            ErrorLogger("frmSend2Many_ClearChecks", Err)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the focused contact as one send-list row in the same layout as PopulatelvwSend2Many,
    ''' then unchecks it in the source list so a later Add does not copy it again.
    ''' </summary>
    Private Sub lvwSMSPN_DoubleClick(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles lvwSMSPN.DoubleClick

        On Error Resume Next
        With Me.lvwSend2Many.Items.Add("")
            .Checked = True
            With .SubItems.Add(Me.lvwSend2Many.Items.Count)
            End With
            With .SubItems.Add(Me.lvwSMSPN.FocusedItem.SubItems(2).Text)
            End With
            With .SubItems.Add(Me.lvwSMSPN.FocusedItem.SubItems(3).Text)
            End With
            With .SubItems.Add(Me.lvwSMSPN.FocusedItem.SubItems(4).Text)
            End With
            With .SubItems.Add(Me.lvwSMSPN.FocusedItem.SubItems(5).Text)
            End With
            With .SubItems.Add(Me.lvwSMSPN.FocusedItem.SubItems(6).Text)
            End With
            With .SubItems.Add(Me.lvwSMSPN.FocusedItem.SubItems(7).Text)
            End With
            With .SubItems.Add(Me.lvwSMSPN.FocusedItem.SubItems(8).Text)
            End With

        End With
        With Me.lvwSMSPN
            .FocusedItem.Checked = False
        End With

    End Sub

    Private Sub btnClearSend2Many_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSend2Many.Click
        Me.lvwSend2Many.Items.Clear()
    End Sub

    Private Sub btnSMSPNSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMSPNSelAll.Click

        Try

            Dim y As Integer
            For y = 0 To Me.lvwSMSPN.Items.Count - 1
                Me.lvwSMSPN.Items(y).Checked = True
            Next

        Catch
            ErrorLogger("frmSend2Many_btnSMSPNSelAll_Click", Err)
        End Try

    End Sub

    Private Sub btnSMSPNSelNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMSPNSelNone.Click

        Try

            Dim y As Integer
            For y = 0 To Me.lvwSMSPN.Items.Count - 1
                Me.lvwSMSPN.Items(y).Checked = False
            Next

        Catch
            ErrorLogger("frmSend2Many_btnSMSPNSelNone_Click", Err)
        End Try

    End Sub

    Private Sub btnSMSPNSelInverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMSPNSelInverse.Click

        Try

            Dim y As Integer
            For y = 0 To lvwSMSPN.Items.Count - 1
                ' Flips each row on its own, so checked rows become unchecked and unchecked rows
                ' become checked.
                lvwSMSPN.Items(y).Checked = Not lvwSMSPN.Items(y).Checked
            Next

        Catch
            ErrorLogger("frmSend2Many_btnSMSPNSelInverse_Click", Err)
        End Try

    End Sub

    ''' <summary>
    ''' Index 0 of both combos means no filter. Setting SelectedIndex to 0 needs each combo to hold
    ''' at least one item, which PopulatecboGroup ensures for cboGroup through its blank entry.
    ''' </summary>
    Private Sub ResetFilterControls()

        cboGroup.SelectedIndex = 0
        cboFilterCreditsSign.SelectedIndex = 0
        nudFilterCreditsCount.Value = 0
        chkAuthorized.Checked = False
        rbSelect.Checked = True

    End Sub

    Private Sub RefreshData()

        ' disable list
        lvwSMSPN.BeginUpdate()
        ' clear list
        lvwSMSPN.Items.Clear()
        ' Reset controls 
        ResetFilterControls()
        ' Populate dataset with DB data
        adapterSMSPN.SelectCommand = cmdTable
        ' Fill adds to the existing table, so the old rows are cleared first to keep list item y
        ' in line with dataset row y.
        myDataSet.Clear()
        Try
            sqlConn.Open()
            adapterSMSPN.Fill(myDataSet)
        Catch
            ErrorLogger("frmSend2Many_RefreshData", Err)
        Finally
            ' The connection is closed whether or not the Fill succeeded.
            sqlConn.Close()
        End Try
        ' clear Send 2 Meny
        lvwSend2Many.Items.Clear()
        ' Populate list with dataset data
        PopulatelvwSMSPN()
        ' enable list
        lvwSMSPN.EndUpdate()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            sqlConn.Open()
        Catch
            ErrorLogger("frmSend2Many_btnOK_Click", Err)
        End Try

        ' Every contact's flag is cleared first, so a contact that was removed from the send list
        ' or left unchecked ends up unflagged.
        Dim sqlComOKReset As OleDb.OleDbCommand = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET SMS2Meny = False", sqlConn)
        sqlComOKReset.CommandType = CommandType.Text
        '' update value
        Try
            sqlComOKReset.ExecuteNonQuery()
        Catch ex As Exception
            sqlComOKReset.Cancel()
            ErrorLogger("frmSend2Many_btnOK_Click", Err)
        End Try

        Dim y As Integer
        For y = 0 To lvwSend2Many.CheckedItems.Count - 1
            ' OleDb binds ? placeholders by position, so the name "@TelNo" given below is not
            ' matched against the SQL text.
            Dim sqlComOKEach As OleDb.OleDbCommand = New OleDb.OleDbCommand("UPDATE tblSMSTelNo SET SMS2Meny = True WHERE (TelNo = ?)", sqlConn)
            sqlComOKEach.CommandType = CommandType.Text
            ' SubItems(2) of a send-list row holds the TelNo copied from the contact list.
            sqlComOKEach.Parameters.AddWithValue("@TelNo", lvwSend2Many.CheckedItems(y).SubItems(2).Text)
            '' update value
            Try
                sqlComOKEach.ExecuteNonQuery()
            Catch ex As Exception
                sqlComOKEach.Cancel()
                ErrorLogger("frmSend2Many_btnOK_Click", Err)
            End Try
        Next

        sqlConn.Close()
        ' Closing the form raises Closing, which runs ExitCleanout.
        Me.Close()

    End Sub

    Private Sub btnMultiSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiSelect.Click

        ' Exits when no group, no credits sign and no Authorized filter is set. Filters combine as
        ' alternatives: a row that matches any active filter gets Checked set to rbSelect's state,
        ' and a row that matches none keeps its current check.
        If cboGroup.SelectedIndex = 0 And cboFilterCreditsSign.SelectedIndex = 0 And chkAuthorized.Checked = False Then Exit Sub

        Try
            sqlConn.Open()

            Dim y As Integer
            For y = 0 To Me.lvwSMSPN.Items.Count - 1

                ' List item y is compared with dataset row y, which holds only while both come
                ' from the same Fill.
                If cboGroup.SelectedIndex > 0 And myDataSet.Tables(0).Rows(y)(2).ToString = cboGroup.Text Then
                    lvwSMSPN.Items(y).Checked = rbSelect.Checked
                End If

                If cboFilterCreditsSign.SelectedIndex > 0 Then

                    Select Case cboFilterCreditsSign.SelectedIndex

                        Case 1 ' <
                            ' Example: with sign ">" (index 2) and count 5, Credits 7 gives 7 > 5
                            ' and the row is set. With Credits 5 the test fails, and GoTo SkipLoop
                            ' jumps past the Select to the Authorized test.
                            If Not CLng(myDataSet.Tables(0).Rows(y)(6)) < nudFilterCreditsCount.Value Then GoTo SkipLoop
                            lvwSMSPN.Items(y).Checked = rbSelect.Checked

                        Case 2 ' >
                            If Not CLng(myDataSet.Tables(0).Rows(y)(6)) > nudFilterCreditsCount.Value Then GoTo SkipLoop
                            lvwSMSPN.Items(y).Checked = rbSelect.Checked

                        Case 3 ' =
                            If Not CLng(myDataSet.Tables(0).Rows(y)(6)) = nudFilterCreditsCount.Value Then GoTo SkipLoop
                            lvwSMSPN.Items(y).Checked = rbSelect.Checked

                    End Select

                End If
SkipLoop:
                ' Column 3 is Authorized; AndAlso skips the conversion when the box is unchecked.
                If chkAuthorized.Checked AndAlso CBool(myDataSet.Tables(0).Rows(y)(3)) Then
                    lvwSMSPN.Items(y).Checked = rbSelect.Checked
                End If

            Next
        Catch
            ' An error on one row ends the loop, leaving every later row unchanged.
            ErrorLogger("frmSend2Many_btnMultiSelect_Click", Err)
        Finally
            sqlConn.Close()
        End Try

        ' Filters go back to their blank state after each run, so the next click needs them set
        ' again.
        ResetFilterControls()

    End Sub

#End Region

End Class
