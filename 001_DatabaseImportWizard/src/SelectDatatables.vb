' Lists the user tables of an Access database whose path and optional password are read from
' DataConn, and lets the user pick several of them. The chosen names go into
' DataConn.ExtDatatableList, and the next form depends on DataConn.eIntDatatable, which the
' previous step set. Back and Next both hide this form, show the other form modally, and close
' this one only after that form returns.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb

Partial Public Class SelectDatatables
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim strConn As String
    Dim sqlConn As OleDbConnection

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        DataConn.ExtDatatableList.Clear()

        Hide()
        Dim SelectTbl As New SelectIntTable
        SelectTbl.ShowDialog()

        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub SelectDatatables_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim dtTables As DataTable

        lstDatatables.Items.Clear()


        ' When the password is empty, the connection string leaves out the Jet password property
        ' altogether.
        If DataConn.ExtDatabasePassword = "" Then
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Mode=ReadWrite"
        Else
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataConn.ExtDatabasePath & ";Jet OLEDB:Database Password=" & DataConn.ExtDatabasePassword & ";Mode=ReadWrite"
        End If

        Try
            ' If this constructor throws, sqlConn stays Nothing and the list stays empty.
            sqlConn = New OleDbConnection(strConn)
        Catch
            MsgBox("Can NOT open database!" & vbCrLf & "Wrong password!" & vbCrLf & "Try to connect again...", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try

        dtTables = New DataTable

        Try
            ' A failed Open leaves sqlConn created but closed, so the Closing handler can still
            ' call Close on it.
            sqlConn.Open()
        Catch
            MsgBox("Can NOT open database!" & vbCrLf & "Wrong user name or password!" & vbCrLf & "Try to connect again...", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try

        ' The fourth restriction filters on TABLE_TYPE, so only entries of type "Table" are
        ' returned and views and system tables are left out.
        dtTables = sqlConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "Table"})

        For i = 0 To dtTables.Rows.Count - 1
            ' Column 2 of the Tables schema rowset is TABLE_NAME.
            lstDatatables.Items.Add(dtTables.Rows(i)(2).ToString)
        Next

        sqlConn.Close()

    End Sub

    Private Sub SelectDatatables_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'disconnect access-database after closing form
        On Error Resume Next

        ' On Error Resume Next also absorbs the error raised when sqlConn is Nothing because the
        ' constructor failed during Load.
        sqlConn.Close()

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        DataConn.ExtDatatableList.Clear()

        Dim i As Integer

        For i = 0 To lstDatatables.SelectedItems.Count - 1 'collect selected datatables
            ' A name containing a space is wrapped in brackets so Jet SQL reads it as one
            ' identifier. For example, "Order Details" is stored as "[Order Details]".
            If InStr(lstDatatables.SelectedItems.Item(i), " ") > 0 Then
                DataConn.ExtDatatableList.Add("[" & lstDatatables.SelectedItems.Item(i) & "]")
            Else
                DataConn.ExtDatatableList.Add(lstDatatables.SelectedItems.Item(i))
            End If
        Next

        Hide()

        ' If eIntDatatable matches neither case, no form is shown and this form simply closes.
        Select Case DataConn.eIntDatatable
            Case DatabaseConnection.IntDatatable.Phonebook
                Dim frmSelectDataColumns As New SelectDataColumns
                frmSelectDataColumns.ShowDialog()
            Case DatabaseConnection.IntDatatable.ReceiveSend
                Dim SelektSpalteR2 As New SelectDataColumns2
                SelektSpalteR2.ShowDialog()
        End Select

        Close()
    End Sub

    Private Sub lstDatatables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDatatables.Click

        ' This runs only on mouse clicks, so selection changes made from the keyboard do not
        ' update btnNext.
        If lstDatatables.SelectedItems.Count > 0 Then
            btnNext.Enabled = True
        Else
            btnNext.Enabled = False
        End If

    End Sub

End Class
