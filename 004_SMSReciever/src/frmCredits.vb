' A form for viewing and topping up the prepaid SMS credits of phone numbers held in a local
' Jet/Access database. On load it reads the currency symbol and the cost per credit from the
' registry, caches every number with its name, email and credit balance in a DataSet, and fills
' the combo box from it. Picking a number shows that number's details from the cache and loads its
' transaction history into the list view. Adding credits updates the balance and writes a history
' row inside one database transaction, then refreshes the cache. Every handler shares a single
' connection, opening and closing it around its own work.
Option Explicit On

Imports System.Data.OleDb
Imports System.ComponentModel
Imports Microsoft.Win32

Public Class frmCredits

    ''' <summary>
    ''' The optional number is kept in strUserPN and applied in Load only after the combo has been
    ''' filled, so it can match an existing entry. The empty default leaves the combo blank.
    ''' </summary>
    Public Sub New(Optional ByVal strNumber As String = "")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserPN = strNumber
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds one table with the columns TelNo, Name, Email and Credits in that order. Combo items
    ''' are added in row order, so a combo index equals a row index, and the selection and add
    ''' handlers rely on that.
    ''' </summary>
    Dim dsSMSPN As New DataSet
    Dim adapterSMSPN As New OleDbDataAdapter
    Dim cmdTable As OleDbCommand
    ''' <summary>
    ''' Holds the history of the currently selected number only. It is cleared before each fill so
    ''' rows from different numbers never mix.
    ''' </summary>
    Dim dsCreditTrans As New DataSet
    Dim adapterCreditTrans As New OleDbDataAdapter
    Dim strUserPN As String
    Dim strAppPath As String = Application.StartupPath
    Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Mode=ReadWrite"
    ''' <summary>
    ''' One connection serves every handler, so the open and close pairs must not overlap.
    ''' </summary>
    Dim sqlConn As New OleDbConnection(strConn)

    Private Sub ReadAllRegValues()
        ReadCurrencySymbol()
        ReadCreditCost()
    End Sub

    ''' <summary>
    ''' If the Options key is missing, OpenSubKey returns Nothing and GetValue throws. That case and
    ''' an absent value both fall back to "EUR" on both currency labels.
    ''' </summary>
    Private Sub ReadCurrencySymbol()
        Dim objRegKey As RegistryKey = Registry.LocalMachine
        Try
            objRegKey = objRegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
            Dim objVal As Object = objRegKey.GetValue("Currency symbol")
            objRegKey.Close()
            If objVal IsNot Nothing Then
                lblCurrency1.Text = objVal
                lblCurrency2.Text = objVal
            Else
                lblCurrency1.Text = "EUR"
                lblCurrency2.Text = "EUR"
            End If
        Catch
            lblCurrency1.Text = "EUR"
            lblCurrency2.Text = "EUR"
        End Try
    End Sub

    ''' <summary>
    ''' Falls back to 0 in the same way, which makes every computed total 0.
    ''' </summary>
    Private Sub ReadCreditCost()
        Dim objRegKey As RegistryKey = Registry.LocalMachine
        Try
            objRegKey = objRegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
            Dim objVal As Object = objRegKey.GetValue("Credit cost")
            objRegKey.Close()
            If objVal IsNot Nothing Then
                lblCreditCost.Text = objVal
            Else
                lblCreditCost.Text = 0
            End If
        Catch
            lblCreditCost.Text = 0
        End Try
    End Sub

    Private Sub frmCredits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadAllRegValues()
        ' If the fill fails, the DataSet has no table. PopulateCombo then fails on Tables(0) and
        ' logs it, leaving the combo empty.
        Try
            sqlConn.Open()
            cmdTable = New OleDbCommand("SELECT TelNo,Name,Email,Credits FROM tblSMSTelNo", sqlConn)
            cmdTable.CommandType = Data.CommandType.Text
            adapterSMSPN.SelectCommand = cmdTable
            adapterSMSPN.Fill(dsSMSPN)
        Catch
            ErrorLogger("frmCredits_Load", Err)
        Finally
            sqlConn.Close()
        End Try
        PopulateCombo()
        cboUser.Text = strUserPN
    End Sub

    Private Sub frmCredits_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Call ExitCleanout()
    End Sub

    ''' <summary>
    ''' On Error Resume Next keeps a failing close from interrupting the form while it closes.
    ''' </summary>
    Private Sub ExitCleanout()
        On Error Resume Next

        sqlConn.Close()

        dsSMSPN = Nothing
        adapterSMSPN = Nothing
    End Sub

    Private Sub PopulateCombo()
        Dim doneCounter As Integer
        Try
            cboUser.Items.Clear()
            ' Item(0) is TelNo, so the combo text is the phone number used as the key in every
            ' query.
            For doneCounter = 0 To dsSMSPN.Tables(0).Rows.Count - 1
                cboUser.Items.Add(dsSMSPN.Tables(0).Rows(doneCounter).Item(0).ToString)
            Next
        Catch
            ErrorLogger("frmCredits_PopulateCombo", Err)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub nudCreditsAdd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudCreditsAdd.ValueChanged
        Call AddCredits()
    End Sub

    Private Sub nudCreditsAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudCreditsAdd.KeyUp
        Call AddCredits()
    End Sub

    ''' <summary>
    ''' The total is the cost label times the amount. For example, a cost of 0.05 and 200 credits
    ''' gives 10. If the cost label is not numeric, CDbl throws, the error is logged and the old
    ''' total stays.
    ''' </summary>
    Private Sub AddCredits()
        Try
            lblTotalCost.Text = (CDbl(lblCreditCost.Text)) * (Convert.ToDouble(nudCreditsAdd.Value))
        Catch ex As Exception
            ErrorLogger("frmCredits_AddCredits", Err)
            Return
        End Try
    End Sub

    Private Sub cboUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged
        Dim seledUserNumberCommand As OleDbCommand
        ' Resetting the amount first clears the previous number's pending top-up. It also fires
        ' ValueChanged, which sets the total to 0.
        nudCreditsAdd.Value = 0
        Try
            ' A SelectedIndex of -1, when no item is selected, makes Rows(-1) throw. The error is
            ' logged and the history is still queried.
            lblName.Text = dsSMSPN.Tables(0).Rows(cboUser.SelectedIndex).Item(1).ToString
            lblEmail.Text = dsSMSPN.Tables(0).Rows(cboUser.SelectedIndex).Item(2).ToString
            lblCredits.Text = dsSMSPN.Tables(0).Rows(cboUser.SelectedIndex).Item(3).ToString
        Catch ex As Exception
            ErrorLogger("frmCredits_cboUser_SelectedIndexChanged", Err)
        End Try
        seledUserNumberCommand = New OleDbCommand()
        Try
            sqlConn.Open()
            seledUserNumberCommand.Connection = sqlConn
            seledUserNumberCommand.CommandText = "SELECT PhoneNumber,DateTime,Credits,Price FROM tblCreditsTrans WHERE PhoneNumber = ?"
            ' OleDb binds parameters by position to each ?, so the name given here has no effect.
            seledUserNumberCommand.Parameters.AddWithValue("@PhoneNumber", cboUser.Text)
            seledUserNumberCommand.CommandType = Data.CommandType.Text
            adapterCreditTrans.SelectCommand = seledUserNumberCommand
            dsCreditTrans.Clear()
            adapterCreditTrans.Fill(dsCreditTrans)
        Catch
            ErrorLogger("frmCredits_cboUser_SelectedIndexChanged", Err)
        Finally
            sqlConn.Close()
        End Try
        lvwTransaction.Items.Clear()
        Try
            For x = 0 To dsCreditTrans.Tables(0).Rows.Count - 1
                ' Column 0, PhoneNumber, is skipped. The list shows the DateTime, Credits and
                ' Price columns.
                With lvwTransaction.Items.Add(dsCreditTrans.Tables(0).Rows(x).Item(1).ToString)
                    With .SubItems.Add(dsCreditTrans.Tables(0).Rows(x).Item(2).ToString)
                    End With
                    With .SubItems.Add(dsCreditTrans.Tables(0).Rows(x).Item(3).ToString)
                    End With
                    ' The fourth column is Credits times Price as Single. For example, 200 credits
                    ' at 0.05 shows 10.
                    With .SubItems.Add((CSng(dsCreditTrans.Tables(0).Rows(x).Item(2))) * (CSng(dsCreditTrans.Tables(0).Rows(x).Item(3))))
                    End With
                End With
            Next
        Catch ex As Exception
            ErrorLogger("frmCredits_cboUser_SelectedIndexChanged", Err)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim updateCreditsCommand, insertIntoTransCommand As OleDbCommand
        Dim trans As OleDbTransaction = Nothing
        ' An empty number or a zero amount does nothing. The Or operator evaluates both tests.
        If cboUser.Text.Length = 0 Or nudCreditsAdd.Value = 0 Then Exit Sub

        Try
            sqlConn.Open()
            trans = sqlConn.BeginTransaction()
        Catch
            ErrorLogger("frmCredits_cboUser_btnAdd_Click", Err)
        End Try

        ' The amount is written into the SQL text itself. The number is bound to the only ?, so
        ' just one parameter is added.
        updateCreditsCommand = New OleDbCommand("UPDATE tblSMSTelNo SET Credits = Credits + " & nudCreditsAdd.Value & " WHERE TelNo = ?", sqlConn)
        updateCreditsCommand.Parameters.AddWithValue("@TelNo", cboUser.Text)
        updateCreditsCommand.CommandType = Data.CommandType.Text
        updateCreditsCommand.Transaction = trans
        Try
            ' Zero affected rows means no stored number matched. The transaction is rolled back so
            ' that no history row is written for it.
            If updateCreditsCommand.ExecuteNonQuery() = 0 Then
                trans.Rollback()
                sqlConn.Close()
                Return
            End If
        Catch ex As Exception
            updateCreditsCommand.Cancel()
            sqlConn.Close()
            ErrorLogger("frmCredits_btnAdd_Click", Err)
            Return
        End Try

        insertIntoTransCommand = New OleDbCommand("INSERT INTO tblCreditsTrans (PhoneNumber,[DateTime],Credits,Price) VALUES (?,?,?,?)", sqlConn)
        insertIntoTransCommand.Parameters.AddWithValue("@PhoneNumber", cboUser.Text)
        ' The timestamp is stored as text in the same dd.MM.yyyy HH:mm:ss format used for the list
        ' row below.
        insertIntoTransCommand.Parameters.AddWithValue("@DateTime", Format(Date.Now, "dd.MM.yyyy HH:mm:ss"))
        insertIntoTransCommand.Parameters.AddWithValue("@Credits", nudCreditsAdd.Value.ToString)
        ' Price stores the cost per credit, not the total. The list derives the total as Credits
        ' times Price.
        insertIntoTransCommand.Parameters.AddWithValue("@Price", lblCreditCost.Text)
        insertIntoTransCommand.CommandType = Data.CommandType.Text
        insertIntoTransCommand.Transaction = trans
        Try
            insertIntoTransCommand.ExecuteNonQuery()
            ' Commit runs only after both commands succeed, so a failed insert also undoes the
            ' balance update.
            trans.Commit()
        Catch ex As Exception
            insertIntoTransCommand.Cancel()
            If trans IsNot Nothing Then trans.Rollback()
            sqlConn.Close()
            ErrorLogger("frmCredits_btnAdd_Click", Err)
            Return
        End Try

        ' The new entry is appended to the list directly instead of reloading the history from the
        ' database.
        With lvwTransaction.Items.Add(Format(Date.Now, "dd.MM.yyyy HH:mm:ss"))
            With .SubItems.Add(nudCreditsAdd.Value)
            End With
            With .SubItems.Add(lblCreditCost.Text)
            End With
            With .SubItems.Add(Convert.ToSingle(nudCreditsAdd.Value) * (CSng(lblCreditCost.Text)))
            End With
        End With

        ' The refill reuses the SelectCommand set in Load on the connection that is still open.
        ' Clearing first prevents duplicate rows. The combo index is assumed to still point at the
        ' same row afterwards.
        dsSMSPN.Clear()
        adapterSMSPN.Fill(dsSMSPN)

        Try
            lblCredits.Text = dsSMSPN.Tables(0).Rows(cboUser.SelectedIndex).Item(3).ToString
            nudCreditsAdd.Value = 0
        Catch ex As Exception
            ErrorLogger("frmCredits_btnAdd_Click", Err)
        End Try
        ' Closes the connection that was opened at the start of this handler.
        sqlConn.Close()
    End Sub
End Class
