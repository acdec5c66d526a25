' Shows the preset SMS messages stored in an Access table in a list view, copies the selected one
' into a text box, and adds or deletes messages by that text. On load the shared adapter gets its
' SELECT command and fills the shared DataSet, which is then copied into the list view. Adding and
' deleting run their own parameterized commands and then call RefreshData, which reuses that
' adapter, so the Load handler must run first. The single connection is opened and closed around
' each database step.
Imports System.Data.OleDb

Public Class frmPresetSMS
    ''' <summary>
    ''' Shared by load and refresh; Fill puts the rows in Tables(0), which PopulatelvwPresetSMS
    ''' reads.
    ''' </summary>
    Dim dsPresetSMS As DataSet = New DataSet
    Dim adapterPresetSMS As OleDbDataAdapter = New OleDbDataAdapter
    Dim strAppPath As String = Application.StartupPath
    Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Mode=ReadWrite"
    ''' <summary>
    ''' One connection is reused; each database step opens it and closes it in a Finally block.
    ''' </summary>
    Dim sqlConn As OleDbConnection = New OleDbConnection(strConn)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmPresetSMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim selectCMD As OleDbCommand = New OleDbCommand("SELECT Message FROM tblPresetSMS", sqlConn)
        selectCMD.CommandType = CommandType.Text

        ' The command stays on the adapter, so RefreshData can call Fill again without rebuilding
        ' it.
        adapterPresetSMS.SelectCommand = selectCMD

        Try
            sqlConn.Open()
            adapterPresetSMS.Fill(dsPresetSMS)
        Catch
            ErrorLogger("frmPresetSMS_Load", Err)
        Finally
            sqlConn.Close()
        End Try
        ' Runs even if Fill failed; then Tables(0) may not exist, and the resulting error is
        ' caught and logged inside PopulatelvwPresetSMS.
        PopulatelvwPresetSMS()
    End Sub

    Private Sub PopulatelvwPresetSMS()
        Try
            'to prevent errors if there is no records in tables
            Dim i As Integer
            For i = 0 To dsPresetSMS.Tables(0).Rows.Count - 1
                ' Each row gets an empty first column, a 1-based number in column 1 and the
                ' message in column 2; for example, the third record shows "", "3" and its text.
                With lvwPresetSMS.Items.Add("")
                    With .SubItems.Add(CStr(i + 1))
                    End With
                    With .SubItems.Add(dsPresetSMS.Tables(0).Rows(i)(0).ToString)
                    End With
                End With
            Next
        Catch
            ErrorLogger("frmPresetSMS_PopulatelvwPresetSMS", Err)
        End Try     'to prevent errors if there is no records in tables
    End Sub

    Private Sub lvwPresetSMS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwPresetSMS.SelectedIndexChanged
        On Error Resume Next
        ' This event also fires when the selection empties, and then there is no row to show.
        If lvwPresetSMS.SelectedItems.Count = 0 Then Exit Sub
        Dim selectedIndex As Integer = lvwPresetSMS.SelectedItems.Item(0).Index()
        ' SubItems(2) is the message column built in PopulatelvwPresetSMS; any index error here is
        ' swallowed by On Error Resume Next.
        txtMsg.Text = lvwPresetSMS.Items.Item(selectedIndex).SubItems.Item(2).Text
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    Private Sub RefreshData()
        lvwPresetSMS.BeginUpdate()
        lvwPresetSMS.Items.Clear()
        txtMsg.Text = ""
        ' Removing the old rows first keeps Fill from appending a second copy of every record.
        dsPresetSMS.Clear()

        Try
            sqlConn.Open()
            adapterPresetSMS.Fill(dsPresetSMS)
            PopulatelvwPresetSMS()
        Catch
            ErrorLogger("frmPresetSMS_RefreshData", Err)
        Finally
            sqlConn.Close()
        End Try
        ' Pairs with BeginUpdate so the list repaints once after it is rebuilt.
        lvwPresetSMS.EndUpdate()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteData()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frmPresetSMS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ExitCleanout()
    End Sub

    Private Sub ExitCleanout()
        On Error Resume Next    'to prevent erros  in clean

        sqlConn.Close()
        ' After this the form can no longer load data; it is only called while closing.
        dsPresetSMS = Nothing
        adapterPresetSMS = Nothing
    End Sub

    Private Sub AddData()
        ' Empty text gives nothing to insert, so no dialog is shown.
        If txtMsg.Text = "" Then
            Exit Sub
        End If

        Dim ans As MsgBoxResult = MsgBox("Are You sure You want to ADD:" & vbCrLf & vbCrLf & "message: " & txtMsg.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Msg Add")
        Dim selectCMD As OleDbCommand
        Select Case ans
            Case MsgBoxResult.Yes

                Try
                    sqlConn.Open()
                    ' OleDb binds ? placeholders by position, so the parameter order matters, not
                    ' its name.
                    selectCMD = New OleDbCommand("INSERT INTO tblPresetSMS (Message) VALUES (?)", sqlConn)
                    selectCMD.Parameters.AddWithValue("@Message", txtMsg.Text)
                    selectCMD.CommandType = CommandType.Text
                    selectCMD.ExecuteNonQuery()
                Catch
                    ErrorLogger("frmPresetSMS_AddData", Err)
                Finally
                    sqlConn.Close()
                End Try
                ' Runs even if the insert failed, reloading the list from the table as it stands.
                RefreshData()
        End Select
    End Sub

    Private Sub DeleteData()
        If txtMsg.Text = "" Then
            Exit Sub
        End If

        Dim ans As MsgBoxResult = MsgBox("Are You sure You want to DELETE:" & vbCrLf & vbCrLf & "message: " & txtMsg.Text & "?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Msg Delete")
        Dim selectCMD As OleDbCommand
        Select Case ans
            Case MsgBoxResult.Yes

                Try
                    sqlConn.Open()
                    ' Matches on the message text, so every row with the same text is deleted, not
                    ' only the selected one.
                    selectCMD = New OleDbCommand("DELETE FROM tblPresetSMS  WHERE Message = ?", sqlConn)
                    selectCMD.Parameters.AddWithValue("@Message", txtMsg.Text)
                    selectCMD.CommandType = CommandType.Text
                    selectCMD.ExecuteNonQuery()
                Catch
                    ErrorLogger("frmPresetSMS_DeleteData", Err)
                Finally
                    sqlConn.Close()
                End Try
                RefreshData()
        End Select
    End Sub

    Private Sub lvwPresetSMS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwPresetSMS.DoubleClick
        ' The form closes with txtMsg still holding the last selected message.
        Close()
    End Sub
End Class
