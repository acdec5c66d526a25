Option Compare Text

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

    Private Sub btnSendSMS2Meny_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendSMS2Meny.Click
        SendSMS2Meny()
    End Sub

End Class
