' Second wizard step: it records in DataConn.eIntDatatable which target table the user chose, then
' opens the table-selection form. Back reopens the database form instead. Both paths hide this
' form, wait on the next form modally, and then close this one.
Partial Public Class SelectIntTable
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Hide()

        Dim frmOpenDatabase As New OpenDatabase
        frmOpenDatabase.ShowDialog()

        Close()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Hide()

        ' If neither radio button is checked, eIntDatatable keeps the value it already had.
        If rbPhoneBook.Checked = True Then
            DataConn.eIntDatatable = DatabaseConnection.IntDatatable.Phonebook
        End If

        If rbReceiveSend.Checked = True Then
            DataConn.eIntDatatable = DatabaseConnection.IntDatatable.ReceiveSend
        End If

        Dim frmSelectDatatables As New SelectDatatables
        frmSelectDatatables.ShowDialog()

        Close()
    End Sub

End Class
