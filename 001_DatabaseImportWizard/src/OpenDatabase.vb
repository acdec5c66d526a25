Partial Public Class OpenDatabase
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Back hides this step and runs Welcome modally; ShowDialog returns only once Welcome and the
    ''' steps it opens have closed, and then this hidden form closes.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Hide()

        Dim frmWelcome As New Welcome
        frmWelcome.ShowDialog()

        Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The path box changes only when the user confirms a file; cancelling keeps whatever was
        ' typed.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtDatabasePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Path and password go into the shared DataConn before the next step opens, because later
        ' steps read them from there.
        DataConn.ExtDatabasePath = txtDatabasePath.Text
        ' The password is "" when the box is empty; the registry writer rejects Nothing.
        DataConn.ExtDatabasePassword = txtPassword.Text

        Hide()

        Dim frmSelectIntTable As New SelectIntTable
        frmSelectIntTable.ShowDialog()

        Close()
    End Sub

End Class
