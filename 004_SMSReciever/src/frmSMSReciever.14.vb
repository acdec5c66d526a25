Option Compare Text

Imports System.IO.Ports

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Load and Closing"
    ''' <summary>
    ''' Sets going everything the later handlers read: licence state, registry settings, the
    ''' second database connection, the mail timer, both connections' boxes, the options group,
    ''' auto-connect, the message timer and the parked-message timer.
    ''' </summary>
    Private Sub frmSMSReciever_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        boolRegd = CheckReged()
        ReadAllReg()

        If DatabaseConnection.Password = "" Then
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Mode=ReadWrite"
        Else
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Jet OLEDB:Database Password=" & DatabaseConnection.Password & ";Mode=ReadWrite"
        End If
        sqlConn2 = New System.Data.OleDb.OleDbConnection(strConn2)

        tMailCheck = New System.Timers.Timer
        tMailCheck.SynchronizingObject = Me
        AddHandler tMailCheck.Elapsed, AddressOf tMailCheck_Tick

        cboPort1.Items.AddRange(SerialPort.GetPortNames())
        cboPort2.Items.AddRange(SerialPort.GetPortNames())
        ReadConnection1Values()
        txtPop3ServerPassword.Text = Connection1.MailPop3Password
        Try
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

        cboAction.SelectedIndex = SMS.Action
        cboSendType.SelectedIndex = SMS.SendType
        numValidity.Value = SMS.Validity
        chkAuthorizationRequired.Checked = SMS.AuthorizationRequired
        chkCreditsRequired.Checked = SMS.CreditsRequired
        chkWorkAsServer.Checked = SMS.WorkAsServer
        chkSmsParking.Checked = SMS.Parking
        SMS.Status = clsSMS.SMSStatus.FreeToSend
        SmsStatusChanged()

        If Connection1.AutoConnect Then PhoneConnect()
        If Connection2.AutoConnect Then Phone2Connect()
        If boolTimerEnabled Then SmsTimerCheck()
        If boolMoveToTray Then Me.WindowState = FormWindowState.Minimized
        tNotSentSms.Start()
    End Sub

    Private Sub frmSMSReciever_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ExitCleanout()
    End Sub
#End Region

#Region "Copy the window's boxes into the connection settings"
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

End Class
