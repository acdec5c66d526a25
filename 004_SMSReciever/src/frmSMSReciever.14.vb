Option Compare Text

Imports System.IO.Ports

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Load and Closing"
    ''' <summary>
    ''' Set by the first Load; later Loads from a recreated handle see it and leave at once.
    ''' </summary>
    Private boolLoaded As Boolean

    ''' <summary>
    ''' Sets going everything the later handlers read: licence state, registry settings, the
    ''' second database connection, the mail timer, both connections' boxes, the options group,
    ''' auto-connect, the message timer and the parked-message timer. Mono raises Load again each
    ''' time it makes the window's handle anew (ShowInTaskbar), so the body runs once.
    ''' </summary>
    Private Sub frmSMSReciever_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If boolLoaded Then Exit Sub
        boolLoaded = True
        ' The licence and the registry settings are read first, because everything below uses
        ' values that ReadAllReg filled in.
        boolRegd = CheckReged()
        ReadAllReg()

        ' An empty password leaves the password part out of the Jet connection string; otherwise
        ' it goes in as the Jet OLEDB:Database Password property.
        If DatabaseConnection.Password = "" Then
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Mode=ReadWrite"
        Else
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Jet OLEDB:Database Password=" & DatabaseConnection.Password & ";Mode=ReadWrite"
        End If
        ' Only created here; opening it is left to the code that uses it.
        sqlConn2 = New System.Data.OleDb.OleDbConnection(strConn2)

        tMailCheck = New System.Timers.Timer
        ' With SynchronizingObject set to the form, Elapsed runs on the UI thread, so
        ' tMailCheck_Tick can touch controls.
        tMailCheck.SynchronizingObject = Me
        AddHandler tMailCheck.Elapsed, AddressOf tMailCheck_Tick

        ' Both port lists start with the ports present at load, and cboPort_Click refreshes them
        ' later.
        cboPort1.Items.AddRange(SerialPort.GetPortNames())
        cboPort2.Items.AddRange(SerialPort.GetPortNames())
        ReadConnection1Values()
        txtPop3ServerUserName.Text = Connection1.MailPop3UserName
        txtPop3ServerPassword.Text = Connection1.MailPop3Password
        ' Setting SelectedIndex outside the item range throws; the Catch lets Load go on, but once
        ' one line throws the rest of this block is skipped.
        Try
            ' Setting the mode and work-as indexes raises cboConn2WorkAs_SelectedIndexChanged,
            ' which shows the matching panel and picture.
            cboPort2.Text = Connection2.ComPort
            cboConnectionMode2.SelectedIndex = Connection2.ConnectionMode
            cboConn2WorkAs.SelectedIndex = Connection2.ConnWorkAs
        Catch ex As Exception
        End Try
        txtApiId.Text = Connection2.SmscApiID
        txtAccount.Text = Connection2.SmscAccount
        txtPassword.Text = Connection2.SmscPassword
        txtFrom.Text = Connection2.SmscFrom
        cboMailSmtpServer.Text = Connection2.MailSmtpServer
        txtSmtpUserName.Text = Connection2.MailSmtpUserName
        txtSmtpPassword.Text = Connection2.MailSmtpPassword
        txtRouteUser.Text = Connection2.SmscRouteAccount
        txtRoutePass.Text = Connection2.SmscRoutePassword
        txtRouteFrom.Text = Connection2.SmscRouteFrom
        nudSMSCRoutoType.Value = Connection2.SmscRouteType
        txtNet2SmsUser.Text = Connection2.SmscNet2SmsUser
        txtNet2SmsPass.Text = Connection2.SmscNet2SmsPassword
        txtNet2SmsFrom.Text = Connection2.SmscNet2SmsFrom
        txtHttpPostAddress.Text = Connection2.HttpPostAddress

        ' Setting these raises the change handlers, which write the same values back into SMS.
        cboAction.SelectedIndex = SMS.Action
        cboSendType.SelectedIndex = SMS.SendType
        numValidity.Value = SMS.Validity
        ' Mono raises ValueChanged, not Click, for an arrow click; taken once the stored value shows.
        AddHandler numValidity.ValueChanged, AddressOf numValidity_Click
        ' The CheckedChanged handlers write the value back; the parking and server boxes use
        ' Click, which a code change to Checked does not raise.
        chkAuthorizationRequired.Checked = SMS.AuthorizationRequired
        chkCreditsRequired.Checked = SMS.CreditsRequired
        chkWorkAsServer.Checked = SMS.WorkAsServer
        chkSmsParking.Checked = SMS.Parking
        ' Status starts as free to send, and SmsStatusChanged shows it before any connection is
        ' made.
        SMS.Status = clsSMS.SMSStatus.FreeToSend
        SmsStatusChanged()

        ' Connections open only after every setting and box above is in place.
        If Connection1.AutoConnect Then PhoneConnect()
        If Connection2.AutoConnect Then Phone2Connect()
        If boolTimerEnabled Then SmsTimerCheck()
        ' The parked-message timer starts last, after the connections above have been tried.
        tNotSentSms.Start()
    End Sub

    ''' <summary>
    ''' Moves to the tray once the window has been shown: the first time it is activated (under Mono,
    ''' Shown comes before the window manager has taken the window, and a minimise there is lost).
    ''' </summary>
    Private Sub frmSMSReciever_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The handler is removed first, so only the first activation can minimise and later ones
        ' leave the window as the user set it.
        RemoveHandler Me.Activated, AddressOf frmSMSReciever_Activated
        If boolMoveToTray Then Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub frmSMSReciever_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close, whether from the button, the tray menu or F8, passes through ExitCleanout.
        ExitCleanout()
    End Sub
#End Region

#Region "Copy the window's boxes into the connection settings"
    ''' <summary>
    ''' These copy the boxes back into the settings, the reverse of what Load fills in.
    ''' </summary>
    Private Sub WritteConnection1MailValues()
        Connection1.MailPop3Server = cboPop3ServerName.Text
        Connection1.MailPop3UserName = txtPop3ServerUserName.Text
        Connection1.MailPop3Password = txtPop3ServerPassword.Text
        Connection1.MailConnName = cboServerName.Text
    End Sub

    Private Sub WritteConnection2Values()
        Connection2.ComPort = cboPort2.Text
        Connection2.ConnectionMode = cboConnectionMode2.SelectedIndex
        Connection2.ConnWorkAs = cboConn2WorkAs.SelectedIndex
    End Sub

    Private Sub WritteConnection2SmscValues()
        Connection2.SmscApiID = txtApiId.Text
        Connection2.SmscAccount = txtAccount.Text
        Connection2.SmscPassword = txtPassword.Text
        Connection2.SmscFrom = txtFrom.Text
    End Sub

    Private Sub WritteConnection2MailValues()
        Connection2.MailSmtpServer = cboMailSmtpServer.Text
        Connection2.MailSmtpUserName = txtSmtpUserName.Text
        Connection2.MailSmtpPassword = txtSmtpPassword.Text
        Connection2.MailConnName = cboServerName2.Text
    End Sub

    Private Sub WritteConnection2SmscRouteValues()
        Connection2.SmscRouteAccount = txtRouteUser.Text
        Connection2.SmscRoutePassword = txtRoutePass.Text
        Connection2.SmscRouteFrom = txtRouteFrom.Text
        Connection2.SmscRouteType = nudSMSCRoutoType.Value
    End Sub

    Private Sub WritteConnection2SmscNet2SmsValues()
        Connection2.SmscNet2SmsUser = txtNet2SmsUser.Text
        Connection2.SmscNet2SmsPassword = txtNet2SmsPass.Text
        Connection2.SmscNet2SmsFrom = txtNet2SmsFrom.Text
    End Sub

    Private Sub WritteConnection2HttpPostValues()
        Connection2.HttpPostAddress = txtHttpPostAddress.Text
    End Sub
#End Region

#Region "Connection controls"
    ''' <summary>
    ''' Connection 1's boxes for its mode (mail or modem) share one place; only the chosen one shows.
    ''' </summary>
    Private Sub cboConnectionMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConnectionMode.SelectedIndexChanged, cboConn1WorkAs.SelectedIndexChanged
        ' Also runs on cboConn1WorkAs changes; Internet shows the mail panel and the "Inet"
        ' picture, and any other chosen mode shows "Modem".
        panMail1.Visible = cboConnectionMode.SelectedIndex = clsConnection1.SMSConnectionMode.Internet
        panATcomm.Visible = cboConnectionMode.SelectedIndex = clsConnection1.SMSConnectionMode.ModemGSMAT
        ' SelectedIndex is -1 when nothing is chosen, and then the picture is left as it was.
        If cboConnectionMode.SelectedIndex >= 0 Then pboConnType.Image = ImageListConnType.Images(If(panMail1.Visible, "Inet", "Modem"))
    End Sub

    ''' <summary>
    ''' Connection 2's boxes follow its job (work-as); the picture follows its connection type.
    ''' </summary>
    Private Sub cboConn2WorkAs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConn2WorkAs.SelectedIndexChanged, cboConnectionMode2.SelectedIndexChanged
        ' The selected index is taken as the work-as value, and each panel shows when that value
        ' equals the panel's member.
        Dim workAs As clsConnection2.SMSConnWorkAs = cboConn2WorkAs.SelectedIndex
        panSMSC.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderSMSCClickatell OrElse workAs = clsConnection2.SMSConnWorkAs.SenderWapClickatell
        panMail2.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderEmail
        panATcomm2.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderGSMAT
        panSMSCroute.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderSMSCRouto
        panSMSCnet2sms.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderSMSCnet2sms
        panHttpPost.Visible = workAs = clsConnection2.SMSConnWorkAs.SenderHttpPost
        ' The index picks the image key by position: 0 "SMSC", 1 "Inet", 2 "Modem".
        If cboConnectionMode2.SelectedIndex >= 0 Then pboConnType2.Image = ImageListConnType.Images({"SMSC", "Inet", "Modem"}(cboConnectionMode2.SelectedIndex))
    End Sub

    Private Sub cboPort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPort1.Click, cboPort2.Click
        Dim cboPort As ComboBox = CType(sender, ComboBox)
        ' Items.Clear can blank the text, so it is saved and put back, and a port that has gone
        ' stays typed in.
        Dim strPort As String = cboPort.Text
        cboPort.Items.Clear()
        cboPort.Items.AddRange(SerialPort.GetPortNames())
        cboPort.Text = strPort
    End Sub

    ' The account lists run parallel to the server lists (ReadRegPop3Server, ReadRegSmtpServer).
    Private Sub cboPop3ServerName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPop3ServerName.SelectedIndexChanged
        ' The user name list runs in step with the server list, so the same index picks the
        ' matching name.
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
        ' Each value is URL-encoded so that a "&" or a space in a name or password cannot split
        ' the query.
        Dim sRequest As String = "http://www.net2sms.net/api/getstatus.asp?username=" & EncodeUrlValue(txtNet2SmsUser.Text) & _
            "&password=" & EncodeUrlValue(txtNet2SmsPass.Text) & "&msgid=" & EncodeUrlValue(txtNet2SmscMsgID.Text)
        Try
            Dim wc As New System.Net.WebClient
            ' DownloadString waits for the reply, so the window does not respond until the reply
            ' arrives.
            Dim rData As String = wc.DownloadString(sRequest)
            ' Inserted at index 0 so the newest message sits at the top; the item text is the time
            ' and the sub-item is the message.
            With lvwAppMessages.Items.Insert(0, Date.Now)
                .SubItems.Add("NET2SMS message " & txtNet2SmscMsgID.Text & ": " & rData)
            End With
        Catch
            With lvwAppMessages.Items.Insert(0, Date.Now)
                ' Err.Description holds the caught exception's message.
                .SubItems.Add("NET2SMS check error!" & Err.Description)
            End With
        End Try
    End Sub
#End Region

#Region "Sending and options"
    Private Sub btnSendSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendSMS.Click
        ' SendSMS reads the number and text from SMS, so they are set before it runs.
        SMS.SmsOtherEndAddress = txtOtherEndAddress.Text
        SMS.SmsText = txtTekst.Text
        SMS.TextType = clsSMS.SMSTextType.OriginalText
        SendSMS()
    End Sub

    Private Sub btnSendSMS2Meny_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendSMS2Meny.Click
        SendSMS2Meny()
    End Sub

    ''' <summary>
    ''' frmPresetSMS shows the chosen message in its txtMsg box.
    ''' </summary>
    Private Sub LinklblPresetMsg_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinklblPresetMsg.LinkClicked
        Dim objPresetSMS As New frmPresetSMS

        objPresetSMS.ShowDialog()
        ' An empty box means nothing was chosen, and the typed text stays.
        If objPresetSMS.txtMsg.Text <> "" Then txtTekst.Text = objPresetSMS.txtMsg.Text
    End Sub

    Private Sub cboAction_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAction.SelectedIndexChanged
        ' Option changes go straight into SMS, with no separate save step.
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

#Region "Read from phone, parked queue, counters and monitor menus"
    Private Sub LinklblReReadPhoneSms_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinklblReReadPhoneSms.LinkClicked
        ReadSmsPhoneMemory()
    End Sub

    Private Sub mnuParkedSMSDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuParkedSMSDel.Click
        NotSentSmsArray.Clear()
        ' The status-bar count follows the now empty queue and shows 0.
        sbpParked.Text = NotSentSmsArray.Count
    End Sub

    Private Sub mnuResetCounter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuResetCounterReceived.Click, mnuResetCounterSent.Click, mnuResetCounterInfo.Click, mnuResetCounterFailed.Click, mnuResetCounterAdmin.Click, mnuResetCounterUser.Click, mnuResetCounterAll.Click
        ' The all item resets every counter; any other item resets only its own counter and its
        ' status-bar number.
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
        ' The selection is copied first, because removing items while walking SelectedItems would
        ' change the collection being walked.
        For Each itm As ListViewItem In MonitorOf(sender).SelectedItems.Cast(Of ListViewItem)().ToList()
            itm.Remove()
        Next
    End Sub

    Private Function MonitorOf(ByVal menuItem As Object) As ListView
        If menuItem Is mnuAppRemoveAll Or menuItem Is mnuAppRemoveSel Then Return lvwAppMessages
        If menuItem Is mnuInfoRemoveAll Or menuItem Is mnuInfoRemoveSel Then Return lvwInfoMonitor
        ' Any menu item that is not for the app or info monitor falls through to the server
        ' monitor.
        Return lvwServerMonitor
    End Function
#End Region

#Region "Tray menu and keys"

    ''' <summary>
    ''' The tray menu is taken away while password protection is on (NotifyIcon1_MouseDown), so
    ''' this restores the window the way a double-click does.
    ''' </summary>
    Private Sub mnuNShowMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNShowMain.Click
        ' Shares the double-click's restore code.
        NotifyIcon1_DoubleClick(sender, e)
    End Sub

    Private Sub mnuNExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNExit.Click
        Me.Close()
    End Sub

    Private Sub ReceiverSenderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiverSenderToolStripMenuItem.Click
        ShowReceiverSenderWindow()
    End Sub

    Private Sub PhoneNumbersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PhoneNumbersToolStripMenuItem.Click
        ShowPhoneNumbersWindow()
    End Sub

    Private Sub SMSLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMSLogToolStripMenuItem.Click
        ShowSMSlogWindow()
    End Sub

    Private Sub ImportExportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportExportToolStripMenuItem.Click
        ShowImportExportWindow()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        ShowOptionsWindow()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ShowAboutWindow()
    End Sub

    ''' <summary>
    ''' KeyPreview is on: F2 to F7 open the main menu windows in the menu's order (as the tray's
    ''' Show other list), F8 closes, as in the other windows.
    ''' </summary>
    Private Sub frmSMSReciever_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F2 to F7 follow the menu order, and other keys do nothing.
        Select Case e.KeyValue
            Case Keys.F2
                ShowReceiverSenderWindow()
            Case Keys.F3
                ShowPhoneNumbersWindow()
            Case Keys.F4
                ShowSMSlogWindow()
            Case Keys.F5
                ShowImportExportWindow()
            Case Keys.F6
                ShowOptionsWindow()
            Case Keys.F7
                ShowAboutWindow()
            Case Keys.F8
                Me.Close()
        End Select
    End Sub

#End Region

End Class
