Option Compare Text

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Read from phone, parked queue, counters and monitor menus"
    Private Sub LinklblReReadPhoneSms_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinklblReReadPhoneSms.LinkClicked
        ReadSmsPhoneMemory()
    End Sub

    Private Sub mnuParkedSMSDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuParkedSMSDel.Click
        NotSentSmsArray.Clear()
        sbpParked.Text = NotSentSmsArray.Count
    End Sub

    Private Sub mnuResetCounter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuResetCounterReceived.Click, mnuResetCounterSent.Click, mnuResetCounterInfo.Click, mnuResetCounterFailed.Click, mnuResetCounterAdmin.Click, mnuResetCounterUser.Click, mnuResetCounterAll.Click
        Dim all As Boolean = sender Is mnuResetCounterAll
        If all Or sender Is mnuResetCounterReceived Then sStatusSMS.Received = 0 : sbpReceived.Text = 0
        If all Or sender Is mnuResetCounterSent Then sStatusSMS.Sent = 0 : sbpSent.Text = 0
        If all Or sender Is mnuResetCounterInfo Then sStatusSMS.Info = 0 : sbpInfo.Text = 0
        If all Or sender Is mnuResetCounterFailed Then sStatusSMS.Failed = 0 : sbpFailed.Text = 0
        If all Or sender Is mnuResetCounterAdmin Then sStatusSMS.Admin = 0 : sbpAdmin.Text = 0
        If all Or sender Is mnuResetCounterUser Then sStatusSMS.User = 0 : sbpUser.Text = 0
    End Sub

    Private Sub mnuRemoveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAppRemoveAll.Click, mnuInfoRemoveAll.Click, mnuServerRemoveAll.Click
        MonitorOf(sender).Items.Clear()
    End Sub

    Private Sub mnuRemoveSel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAppRemoveSel.Click, mnuInfoRemoveSel.Click, mnuServerRemoveSel.Click
        For Each itm As ListViewItem In MonitorOf(sender).SelectedItems.Cast(Of ListViewItem)().ToList()
            itm.Remove()
        Next
    End Sub

    Private Function MonitorOf(ByVal menuItem As Object) As ListView
        If menuItem Is mnuAppRemoveAll Or menuItem Is mnuAppRemoveSel Then Return lvwAppMessages
        If menuItem Is mnuInfoRemoveAll Or menuItem Is mnuInfoRemoveSel Then Return lvwInfoMonitor
        Return lvwServerMonitor
    End Function
#End Region

End Class
