Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Drawing.Imaging
Imports SMSReciever.clsSMS
Imports SMSReciever.clsSMS.SMSStatus
Imports SMSReciever.clsSMS.SMSTextType
Imports System.Windows.Forms
Imports SMS_COMAPILib
Imports mCore
Imports Net.Mail
Imports Net.Mime
Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Variables,Arrays , and Structs"

    'Structure to store values for status information of SMS in nostusbar on frmReceive.

#End Region

#Region "Form Resize and Exit"


    ''' <summary>
    ''' Minimizing hides the form from the taskbar and shows the tray icon in its place;
    ''' NotifyIcon1_DoubleClick reverses this. If that step fails, the catch still tries to show the
    ''' tray icon so the form can still be reached.
    ''' </summary>
    Private Sub frmSMSReciever_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try


            If Me.WindowState = FormWindowState.Minimized Then
                Me.NotifyIcon1.Visible = True
                Me.ShowInTaskbar = False
            End If
        Catch
            ErrorLogger("frmSMSReceiver_" & "frmSMSReciever_SizeChanged", Err)
            Try
                Me.NotifyIcon1.Visible = True
            Catch ex As Exception
                ErrorLogger("frmSMSReceiver_" & "frmSMSReciever_SizeChanged2", Err)
            End Try
        End Try
    End Sub

    Private Sub ExitCleanout()
        ' Resume Next lets every later step run even if an earlier one throws, for example when a
        ' modem was never connected or a connection is already closed.
        On Error Resume Next
        ' The timers stop before the modems disconnect and the connections close, so no tick can
        ' start work on a resource that is being shut down.
        tNotSentSms.Stop()
        tSmsTimer.Stop()
        objATmodem.Disconnect()
        objATmodem2.Disconnect()
        sqlConn.Close()
        sqlConn2.Close()
        sqlConnT.Close()
        'Do Not Dispose Yet
        dsSMSRS = Nothing 'Must be the same as what you fill your tabel !
        dsTelNo = Nothing 'Must be the same as what you fill your tabel !
        dsSMS2Meny = Nothing 'Must be the same as what you fill your tabel !
        dsAdminCtrl = Nothing 'Must be the same as what you fill your tabel !
        dsUserCtrl = Nothing 'Must be the same as what you fill your tabel !
        dsSmsTimer = Nothing 'Must be the same as what you fill your tabel !
        ' The data adapters, modem objects, connections and status holders are released the same
        ' way as the datasets: their references are cleared, and nothing here calls Dispose.
        adapterSMSRS = Nothing
        adapterTelNo = Nothing
        adapterSMS2Meny = Nothing
        adapterAdminCtrl = Nothing
        adapterUserCtrl = Nothing
        adapterSmsTimer = Nothing

        objATmodem = Nothing
        objATmodem2 = Nothing
        oSMSC = Nothing
        Connection1 = Nothing
        Connection2 = Nothing
        SMS = Nothing
        DatabaseConnection = Nothing
        NotSentSmsArray = Nothing
        sStatusSMS = Nothing
        eMailSend = Nothing
        eMailReceive = Nothing
        Reg = Nothing
    End Sub

#End Region
#Region "Clear All Fields"
    ''' <summary>
    ''' Resets the first modem's panel to its empty state: blank name and model, 0% signal and
    ''' battery, fixed images from ImageListSignal, and the "Unknown" phone picture. ClearAllFields2
    ''' does the same for the second set of controls.
    ''' </summary>
    Private Sub ClearAllFields()
        lblAtName.Text = ""
        lblAtModel.Text = ""
        lblAtSignal.Text = "0%"
        lblAtBattery.Text = "0%"

        pboATSignal.Image = Me.ImageListSignal.Images.Item(0)
        pboAtBatteryLevel.Image = Me.ImageListSignal.Images.Item(6)
        ' The picture is looked up by its key in ImageListPhonePic, not by index.
        pboAtPhonePic.BackgroundImage = ImageListPhonePic.Images.Item("Unknown")
    End Sub

    ''' <summary>
    ''' Same reset as ClearAllFields, applied to the controls with the "2" suffix.
    ''' </summary>
    Private Sub ClearAllFields2()
        lblAtName2.Text = ""
        lblAtModel2.Text = ""
        lblAtSignal2.Text = "0%"
        lblAtBattery2.Text = "0%"

        pboATSignal2.Image = Me.ImageListSignal.Images.Item(0)
        pboAtBatteryLevel2.Image = Me.ImageListSignal.Images.Item(6)
        pboAtPhonePic2.BackgroundImage = ImageListPhonePic.Images.Item("Unknown")
    End Sub


#End Region

    ''' <summary>
    ''' Clears list views on form.
    ''' </summary>
    Private Sub LinklblClearLists_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinklblClearLists.LinkClicked
        ' Only the on-screen lists are emptied. The status bar counters in sStatusSMS keep their
        ' values.
        lvwServerMonitor.Items.Clear()
        lvwInfoMonitor.Items.Clear()
        lvwAppMessages.Items.Clear()
    End Sub

    ''' <summary>
    ''' Restores the form from the tray. When boolPasswordProtected is set, the dialog must close
    ''' with OK and both typed values must match the stored ones. Otherwise the form stays hidden.
    ''' </summary>
    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        If boolPasswordProtected Then
            Dim frmConfirmPassword As New frmPassword()
            frmConfirmPassword.ShowDialog()
            Select Case frmConfirmPassword.DialogResult
                Case Windows.Forms.DialogResult.OK
                    ' Option Compare Text makes both string comparisons case-insensitive. Because
                    ' the operator is And, both sides are always evaluated.
                    If strPassUserName = frmConfirmPassword.txtUserName.Text And strPassPassword = frmConfirmPassword.txtPassword.Text Then

                    Else
                        ' A failed login is logged at the top of lvwAppMessages, newest first, and
                        ' the form stays hidden. A cancelled dialog exits without any message.
                        Dim lvItem As ListViewItem = lvwAppMessages.Items.Insert(0, DateTime.Now)
                        lvItem.SubItems.Add("Invalid user name or password!")
                        Exit Sub
                    End If
                Case Else
                    Exit Sub
            End Select
        End If

        Try
            Me.ShowInTaskbar = True
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
        Catch ex As Exception
            ErrorLogger("frmSMSReceiver_" & "NotifyIcon1_MouseUp", Err)
        End Try
    End Sub

    ''' <summary>
    ''' The context menu is chosen on mouse down, before the menu opens. A password-protected
    ''' instance gets no tray menu at all, so the form can only be reached through the double-click
    ''' password check.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If boolPasswordProtected Then
                NotifyIcon1.ContextMenuStrip = Nothing
            Else
                NotifyIcon1.ContextMenuStrip = ContextMenuNotify
            End If
        End If

    End Sub

    ''' <summary>
    ''' Polls the mailbox and sends each message through the same path as an incoming SMS.
    ''' tMailCheck stops for the whole run and restarts only at the end, so a second check cannot
    ''' overlap this one. A failed connect or login is logged and reported in lvwAppMessages, and
    ''' the method still goes on to the loop.
    ''' </summary>
    Private Sub NewMailCheck()
        tMailCheck.Stop()
        Dim i As Integer
        Try
            eMailReceive.Connect()
            eMailReceive.Login()
        Catch
            ErrorLogger("frmSMSReceiver_" & "NewMailCheck", Err)
            Dim lvItem As ListViewItem = lvwAppMessages.Items.Insert(0, DateTime.Now)
            lvItem.SubItems.Add("Connection not configured properly to receive emails!")
        End Try

        ' Messages are numbered from 1. An empty mailbox skips the loop and goes straight to
        ' logout.
        For i = 1 To eMailReceive.Mailbox.NumberOfMessages
            ' Each message has its own Try, so one message that fails to parse or forward is
            ' logged and the loop moves on to the next.
            Try
                Dim myMessage As String
                myMessage = eMailReceive.GetMessage(i)

                Dim converter As IMailMessageConverter = New Net.Mail.MimeMailMessageConverter(New RegexMimeParser())
                Dim mailmessage As IMailMessage = converter.ConvertFrom(myMessage)

                Dim sender As String = mailmessage.From.Address.ToString
                Dim subject As String = mailmessage.Subject
                Dim body As String = mailmessage.Body


                'Status Information
                sStatusSMS.Received = sStatusSMS.Received + 1
                sbpSMSstatus.Text = "Msg Received"
                sbpReceived.Text = sStatusSMS.Received
                'Status Information End

                'Remove user name if there is any
                If InStr(sender, "<") > 0 Then
                    Dim strTemp As String = sender
                    Dim temp1 As Integer
                    Dim temp2 As Integer
                    Try
                        temp1 = InStr(strTemp, "<") + 1
                        temp2 = InStr(strTemp, ">")
                        sender = Mid(strTemp, temp1, temp2 - temp1)
                    Catch
                        sender = strTemp
                        ErrorLogger("frmSMSReceiver_" & "NewMailCheck_" & "AddressChange", Err)
                    End Try
                End If
                'Dump Message to monitor.

                Dim lvItem As ListViewItem = Me.lvwServerMonitor.Items.Insert(0, "")
                ' Per-subitem ForeColor only takes effect when the item's own style is not applied
                ' to its subitems.
                lvItem.UseItemStyleForSubItems = False
                lvItem.ImageIndex = 2
                lvItem.SubItems.Add(DateTime.Now)
                lvItem.SubItems.Add("From:" & sender).ForeColor = Drawing.Color.Green
                lvItem.SubItems.Add(subject & ": " & body).ForeColor = Drawing.Color.Green

                ' Each message is recorded here with first argument 1. The admin, user and info
                ' paths below record it again with 5, 6 and 3.
                UpdateSMSdata(1, sender, subject & ": " & body)

                ' When the form does not work as a server, the message is only shown and recorded.
                ' Nothing is checked, parked or sent.
                If chkWorkAsServer.Checked Then
                    ' The status stays ReceivingSMS while the message is being handled. The admin,
                    ' user and parking paths set it back to FreeToSend before moving on.
                    SMS.Status = clsSMS.SMSStatus.ReceivingSMS
                    SmsStatusChanged(NotSentSmsArray.Count + 1, NotSentSmsArray.Count + 1)

                    'Check if sender is administrator.
                    If boolAdminEnabled Then 'If admin function
                        ' The sender is normalized by SMSSendPhone before the lookup. Continue For
                        ' only happens when fboolAdminControl accepts the body; otherwise the
                        ' message falls through to the user check and then to forwarding.
                        If alAdminPhones.Contains(SMSSendPhone(sender)) Then 'If phone is administrator phone
                            If fboolAdminControl(body) Then
                                sStatusSMS.Admin = sStatusSMS.Admin + 1
                                sbpSMSstatus.Text = "Msg Received"
                                sbpAdmin.Text = sStatusSMS.Admin
                                UpdateSMSdata(5, sender, body)
                                SMS.Status = clsSMS.SMSStatus.FreeToSend
                                SmsStatusChanged(1, 1)
                                Continue For
                            End If
                        End If
                    End If
                    'Check if sender is a user.
                    If boolUserEnabled Then
                        ' A body accepted by fboolUserControl is counted and recorded as a user
                        ' message and is not forwarded.
                        If fboolUserControl(body, SMSSendPhone(sender)) Then
                            sStatusSMS.User = sStatusSMS.User + 1
                            sbpSMSstatus.Text = "Msg Received"
                            sbpUser.Text = sStatusSMS.User
                            UpdateSMSdata(6, sender, body)
                            SMS.Status = clsSMS.SMSStatus.FreeToSend
                            SmsStatusChanged(1, 1)
                            Continue For
                        End If
                    End If
                    Dim sSMSTextTemp As String
                    sSMSTextTemp = ""

                    'Check if SMS should be parked and paste it in the ArrayList if so
                    If SMS.Parking Then
                        Dim sSmsParkTemp As NotSentSMS
                        If Connection2.MailForwarding Then
                            sSmsParkTemp.PhoneNumber = SMS.MailForwardAddress
                            sSMSTextTemp = subject & ":" & body
                            ' The combined text is capped at 210 characters. A 250-character
                            ' "subject:body" keeps only its first 210.
                            If sSMSTextTemp.Length > 210 Then sSMSTextTemp = sSMSTextTemp.Substring(0, 210)
                            sSmsParkTemp.TextType = SmsTextType.OriginalText
                        Else
                            sSmsParkTemp.Time = Date.Now.ToOADate
                            sSMSTextTemp = body
                            sSmsParkTemp.PhoneNumber = sender
                            sSmsParkTemp.TextType = SmsTextType.DataText
                        End If

                        sSmsParkTemp.Text = sSMSTextTemp
                        NotSentSmsArray.Add(sSmsParkTemp)
                        SMS.Status = clsSMS.SMSStatus.FreeToSend
                        SmsStatusChanged(1, 1)
                        ' The status bar shows the queue length, including entries queued earlier.
                        sbpParked.Text = NotSentSmsArray.Count
                        Continue For
                    End If

                    'Determine the SMS if it should be converted.
                    If Connection2.MailForwarding Then
                        SMS.SmsOtherEndAddress = SMS.MailForwardAddress
                        sSMSTextTemp = subject & ":" & body
                        If sSMSTextTemp.Length > 210 Then sSMSTextTemp = sSMSTextTemp.Substring(0, 210)
                        SMS.TextType = clsSMS.SMSTextType.OriginalText
                    Else
                        If cboConn2WorkAs.SelectedIndex = 7 Then
                            SMS.SmsOtherEndAddress = sender
                            SMS.SmsSubject = subject
                            sSMSTextTemp = body
                            SMS.TextType = clsSMS.SMSTextType.OriginalText
                        Else
                            SMS.SmsOtherEndAddress = sender
                            sSMSTextTemp = SMSSendData(sender, body)
                            SMS.TextType = clsSMS.SMSTextType.DataText
                        End If
                    End If
                    SMS.SmsText = sSMSTextTemp

                    'Update satus infotmation on form.
                    If boolInfoReceived = True Then
                        sStatusSMS.Info = sStatusSMS.Info + 1
                        sbpInfo.Text = sStatusSMS.Info
                        Dim lvItem3 As ListViewItem = Me.lvwInfoMonitor.Items.Insert(0, DateTime.Now)
                        lvItem3.SubItems.Add(sender)
                        lvItem3.SubItems.Add(subject & ": " & body)
                        UpdateSMSdata(3, sender, subject & ": " & body)
                    End If

                    'Send the SMS to synchronize databases,.
                    If Connection2.MailForwarding Then
                        If SMS.SmsOtherEndAddress.Contains(",") Then
                            Dim tmparray() As String = SMS.SmsOtherEndAddress.Split(","c)
                            For Each item As String In tmparray
                                SMS.SmsOtherEndAddress = item.Trim
                                ' Allways sends. Never skips the send. WhenDataFound sends only
                                ' while boolInfoReceived is False.
                                Select Case SMS.SendType
                                    Case clsSMS.SMSSendType.Allways
                                        SendSMS(1, 1)
                                    Case clsSMS.SMSSendType.Never

                                    Case clsSMS.SMSSendType.WhenDataFound
                                        If boolInfoReceived = False Then SendSMS(1, 1)
                                End Select
                            Next
                        ElseIf SMS.SmsOtherEndAddress.Contains(";") Then
                            Dim tmparray() As String = SMS.SmsOtherEndAddress.Split(";"c)
                            For Each item As String In tmparray
                                SMS.SmsOtherEndAddress = item.Trim
                                Select Case SMS.SendType
                                    Case clsSMS.SMSSendType.Allways
                                        SendSMS(1, 1)
                                    Case clsSMS.SMSSendType.Never

                                    Case clsSMS.SMSSendType.WhenDataFound
                                        If boolInfoReceived = False Then SendSMS(1, 1)
                                End Select
                            Next
                        Else
                            Select Case SMS.SendType
                                Case clsSMS.SMSSendType.Allways
                                    SendSMS(1, 1)
                                Case clsSMS.SMSSendType.Never

                                Case clsSMS.SMSSendType.WhenDataFound
                                    If boolInfoReceived = False Then SendSMS(1, 1)
                            End Select
                        End If

                    Else
                        ' Outside forwarding there is one recipient, the sender, with the same
                        ' SendType rules.
                        Select Case SMS.SendType
                            Case clsSMS.SMSSendType.Allways
                                SendSMS(1, 1)
                            Case clsSMS.SMSSendType.Never

                            Case clsSMS.SMSSendType.WhenDataFound
                                If boolInfoReceived = False Then SendSMS(1, 1)
                        End Select
                    End If
                    boolInfoReceived = False

                End If
            Catch
                ' The error is logged, and the loop continues with the next message number.
                ErrorLogger("frmSMSReceiver_" & "NewMailCheck", Err)
            End Try
        Next i
        ' The session is closed only after every message has been handled. The timer then
        ' restarts, so the next poll is timed from the end of this one.
        eMailReceive.Logout()
        eMailReceive.Disconnect()
        tMailCheck.Start()
    End Sub


End Class
