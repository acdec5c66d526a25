Option Compare Text

Imports System.IO.Ports

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Connection controls"
    ''' <summary>
    ''' Connection 1's boxes for its mode (mail or modem) share one place; only the chosen one shows.
    ''' </summary>
    Private Sub cboConnectionMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConnectionMode.SelectedIndexChanged, cboConn1WorkAs.SelectedIndexChanged
        panMail1.Visible = cboConnectionMode.SelectedIndex = clsConnection1.SMSConnectionMode.Internet
        panATcomm.Visible = cboConnectionMode.SelectedIndex = clsConnection1.SMSConnectionMode.ModemGSMAT
        If cboConnectionMode.SelectedIndex >= 0 Then pboConnType.Image = ImageListConnType.Images(If(panMail1.Visible, "Inet", "Modem"))
    End Sub

    ''' <summary>
    ''' Connection 2's boxes follow its job (work-as); the picture follows its connection type.
    ''' </summary>
    Private Sub cboConn2WorkAs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConn2WorkAs.SelectedIndexChanged, cboConnectionMode2.SelectedIndexChanged
        Dim workAs As clsConnection2.SMSConnWorkAs = cboConn2WorkAs.SelectedIndex
        panSMSC.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderSMSCClickatell OrElse workAs = clsConnection2.SMSConnWorkAs.SenderWapClickatell
        panMail2.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderEmail
        panATcomm2.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderGSMAT
        panSMSCroute.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderSMSCRouto
        panSMSCnet2sms.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderSMSCnet2sms
        panHttpPost.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderHttpPost
        If cboConnectionMode2.SelectedIndex >= 0 Then pboConnType2.Image = ImageListConnType.Images({"SMSC", "Inet", "Modem"}(cboConnectionMode2.SelectedIndex))
    End Sub

    Private Sub cboPort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPort1.Click, cboPort2.Click
        Dim cboPort As ComboBox = CType(sender, ComboBox)
        Dim strPort As String = cboPort.Text
        cboPort.Items.Clear()
        cboPort.Items.AddRange(SerialPort.GetPortNames())
        cboPort.Text = strPort
    End Sub

    ' The account lists run parallel to the server lists (ReadRegPop3Server, ReadRegSmtpServer).
    Private Sub cboPop3ServerName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPop3ServerName.SelectedIndexChanged
        If cboPop3ServerName.SelectedIndex >= 0 Then txtPop3ServerUserName.Text = pop3ServerUNs(cboPop3ServerName.SelectedIndex)
    End Sub

    Private Sub cboMailSmtpServer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMailSmtpServer.SelectedIndexChanged
        If cboMailSmtpServer.SelectedIndex >= 0 Then txtSmtpUserName.Text = smtpEmailAdrs(cboMailSmtpServer.SelectedIndex)
    End Sub

    Private Sub LinklblAtReadInfo_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinklblAtReadInfo.LinkClicked, pboAtPhonePic.DoubleClick
        ReadAtInfo()
    End Sub

    Private Sub LinklblAtReadInfo2_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinklblAtReadInfo2.LinkClicked, pboAtPhonePic2.DoubleClick
        ReadAtInfo2()
    End Sub

    ''' <summary>
    ''' Asks NET2SMS for the state of the message whose ID is in the box beside the link, in the way
    ''' the balance request in Phone2Connect asks, and shows the reply.
    ''' </summary>
    Private Sub LinklblNet2SmscCheckMsg_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinklblNet2SmscCheckMsg.LinkClicked
        Dim sRequest As String = "http://www.net2sms.net/api/getstatus.asp?username=" & EncodeUrlValue(txtNet2SmsUser.Text) & _
            "&password=" & EncodeUrlValue(txtNet2SmsPass.Text) & "&msgid=" & EncodeUrlValue(txtNet2SmscMsgID.Text)
        Try
            Dim wc As New System.Net.WebClient
            Dim rData As String = wc.DownloadString(sRequest)
            With lvwAppMessages.Items.Insert(0, Date.Now)
                .SubItems.Add("NET2SMS message " & txtNet2SmscMsgID.Text & ": " & rData)
            End With
        Catch
            With lvwAppMessages.Items.Insert(0, Date.Now)
                .SubItems.Add("NET2SMS check error!" & Err.Description)
            End With
        End Try
    End Sub
#End Region

#Region "Sending and options"
    Private Sub btnSendSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendSMS.Click
        SMS.SmsOtherEndAddress = txtOtherEndAddress.Text
        SMS.SmsText = txtTekst.Text
        SMS.TextType = clsSMS.SMSTextType.OriginalText
        SendSMS()
    End Sub

    ''' <summary>
    ''' frmPresetSMS shows the chosen message in its txtMsg box.
    ''' </summary>
    Private Sub LinklblPresetMsg_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinklblPresetMsg.LinkClicked
        Dim objPresetSMS As New frmPresetSMS

        objPresetSMS.ShowDialog()
        If objPresetSMS.txtMsg.Text <> "" Then txtTekst.Text = objPresetSMS.txtMsg.Text
    End Sub

    Private Sub cboAction_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAction.SelectedIndexChanged
        SMS.Action = cboAction.SelectedIndex
    End Sub

    Private Sub cboSendType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSendType.SelectedIndexChanged
        SMS.SendType = cboSendType.SelectedIndex
    End Sub

    Private Sub numValidity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numValidity.Click
        SMS.Validity = numValidity.Value
    End Sub

    Private Sub chkAuthorizationRequired_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuthorizationRequired.CheckedChanged
        SMS.AuthorizationRequired = chkAuthorizationRequired.Checked
    End Sub

    Private Sub chkCreditsRequired_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreditsRequired.CheckedChanged
        SMS.CreditsRequired = chkCreditsRequired.Checked
    End Sub

    Private Sub chkSmsParking_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSmsParking.Click
        SMS.Parking = chkSmsParking.Checked
    End Sub

    Private Sub chkWorkAsServer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWorkAsServer.Click
        SMS.WorkAsServer = chkWorkAsServer.Checked
    End Sub
#End Region

End Class
