Partial Public Class Welcome
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Hiding first keeps one step on screen; OpenDatabase runs modally, and this form closes
        ' only when the chain of steps after it returns.
        Hide()

        Dim frmOpenDatabase As New OpenDatabase
        frmOpenDatabase.ShowDialog()

        Close()
    End Sub

End Class
