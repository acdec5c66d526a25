' Loads the form's startup settings and opens or closes its single receiving connection, either a
' POP3 mail mailbox or a serial modem. Message texts and on/off flags come from per-machine
' registry keys. Mail account choices come from the current user's registry, and admin phone
' numbers come from a text file. Every registry reader catches its own errors and falls back to a
' default or to the saved Connection1/Connection2 values, so a missing key never stops the load.
' PhoneConnect and PhoneDisconnect branch on cboConnectionMode.SelectedIndex, where 0 is mail and
' 1 is modem. They lock the connection controls while connected and unlock them afterwards.
Option Compare Text

Imports Registration
Imports Microsoft.Win32
Imports System.Threading
Imports System.Data.SqlClient

Partial Public Class frmSMSReciever : Inherits System.Windows.Forms.Form

    Private WithEvents objATmodem As New mCore.SMS


#Region " Reading All Registry Keys "
    ''' <summary>
    ''' The account and profile readers fall back to Connection1 and Connection2 values, so both
    ''' must exist before this runs. ReadRegSmtpServer runs after ReadRegPop3Server, so if both fall
    ''' back, txtPop3ServerUserName holds Connection2.MailFrom until Load refills it from Connection1.
    ''' </summary>
    Private Sub ReadAllReg()
        ReadRegStandardInfoSMS()
        ReadRegMoveToTray()
        ReadRegPassProtection()
        ReadRegAdminEnabled()
        ReadAdminPhone()
        ReadRegUserEnabled()
        ReadRegSmsTimerEnabled()
        ReadRegServerName()
        ReadRegPop3Server()
        ReadRegSmtpServer()
    End Sub

    ''' <summary>
    ''' Fills cboMailSmtpServer.Items and smtpEmailAdrs, one entry per mail account subkey, trying
    ''' the first accounts path and then the second. The combo item at index i and smtpEmailAdrs
    ''' entry i come from the same account when both adds succeed.
    ''' </summary>
    Private Sub ReadRegSmtpServer()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser
        Dim SubKeyNames As String()
        Dim x As Integer
        Try
            RegKey = RegKey.OpenSubKey("Software\Microsoft\Internet Account Manager\Accounts")
            ' If the accounts key is absent, OpenSubKey returns Nothing and this call throws,
            ' which moves control to the outer Catch and the second path.
            SubKeyNames = RegKey.GetSubKeyNames
            RegKey.Close()
            For x = 0 To SubKeyNames.Length - 1
                Dim RegName As Microsoft.Win32.RegistryKey = Registry.CurrentUser
                Dim RegEmailAd As Microsoft.Win32.RegistryKey = Registry.CurrentUser

                RegName = RegName.OpenSubKey("Software\Microsoft\Internet Account Manager\Accounts\" + SubKeyNames(x).ToString)
                RegEmailAd = RegEmailAd.OpenSubKey("Software\Microsoft\Internet Account Manager\Accounts\" + SubKeyNames(x).ToString)

                ' A failure here affects only this account; the loop goes on to the next subkey
                ' after writing the Connection2 defaults.
                Try
                    Me.cboMailSmtpServer.Items.Add(RegName.GetValue("SMTP Server"))
                    Me.smtpEmailAdrs.Add(RegEmailAd.GetValue("SMTP Email Address"))
                    RegName.Close()
                    RegEmailAd.Close()
                Catch ex As Exception
                    Me.cboMailSmtpServer.Text = Me.Connection2.MailSmtpServer
                    Me.txtPop3ServerUserName.Text = Me.Connection2.MailFrom
                End Try

            Next
        Catch ex As Exception
            ' Second path, tried only when the first path failed before or while listing its
            ' subkeys. Items added from the first path stay in the combo.
            Try
                RegKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\IAM\Accounts")
                SubKeyNames = RegKey.GetSubKeyNames
                RegKey.Close()
                For x = 0 To SubKeyNames.Length - 1
                    Dim RegName As Microsoft.Win32.RegistryKey = Registry.CurrentUser
                    Dim RegEmailAd As Microsoft.Win32.RegistryKey = Registry.CurrentUser

                    RegName = RegName.OpenSubKey("Software\Microsoft\IAM\Accounts\" + SubKeyNames(x).ToString)
                    RegEmailAd = RegEmailAd.OpenSubKey("Software\Microsoft\IAM\Accounts\" + SubKeyNames(x).ToString)

                    Try
                        Me.cboMailSmtpServer.Items.Add(RegName.GetValue("SMTP Server"))
                        Me.smtpEmailAdrs.Add(RegEmailAd.GetValue("SMTP Email Address"))
                        RegName.Close()
                        RegEmailAd.Close()
                    Catch ex1 As Exception
                        Me.cboMailSmtpServer.Text = Me.Connection2.MailSmtpServer
                        Me.txtPop3ServerUserName.Text = Me.Connection2.MailFrom
                    End Try
                Next
            Catch ex2 As Exception
                Me.cboMailSmtpServer.Text = Me.Connection2.MailSmtpServer
                Me.txtPop3ServerUserName.Text = Me.Connection2.MailFrom
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Unlike ReadRegSmtpServer, there is no per-account Try here. One failing account abandons the
    ''' rest of the first path and restarts from the second path. Entries added before the failure
    ''' stay in cboPop3ServerName and pop3ServerUNs.
    ''' </summary>
    Private Sub ReadRegPop3Server()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser
        Dim SubKeyNames As String()
        Dim x As Integer
        Try
            RegKey = RegKey.OpenSubKey("Software\Microsoft\Internet Account Manager\Accounts")
            SubKeyNames = RegKey.GetSubKeyNames
            RegKey.Close()
            For x = 0 To SubKeyNames.Length - 1
                Dim RegName As Microsoft.Win32.RegistryKey = Registry.CurrentUser
                Dim RegUName As Microsoft.Win32.RegistryKey = Registry.CurrentUser

                RegName = RegName.OpenSubKey("Software\Microsoft\Internet Account Manager\Accounts\" + SubKeyNames(x).ToString)
                RegUName = RegUName.OpenSubKey("Software\Microsoft\Internet Account Manager\Accounts\" + SubKeyNames(x).ToString)

                ' The server combo and pop3ServerUNs grow together, so the user name for a chosen
                ' server sits at the same index.
                Me.cboPop3ServerName.Items.Add(RegName.GetValue("POP3 Server"))
                Me.pop3ServerUNs.Add(RegUName.GetValue("POP3 User Name"))
                RegName.Close()
                RegUName.Close()

            Next
        Catch ex As Exception
            Try
                RegKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\IAM\Accounts")
                SubKeyNames = RegKey.GetSubKeyNames
                RegKey.Close()
                For x = 0 To SubKeyNames.Length - 1
                    Dim RegName As Microsoft.Win32.RegistryKey = Registry.CurrentUser
                    Dim RegUName As Microsoft.Win32.RegistryKey = Registry.CurrentUser

                    RegName = RegName.OpenSubKey("Software\Microsoft\IAM\Accounts\" + SubKeyNames(x).ToString)
                    RegUName = RegUName.OpenSubKey("Software\Microsoft\IAM\Accounts\" + SubKeyNames(x).ToString)

                    Me.cboPop3ServerName.Items.Add(RegName.GetValue("POP3 Server"))
                    Me.pop3ServerUNs.Add(RegUName.GetValue("POP3 User Name"))
                    RegName.Close()
                    RegUName.Close()
                Next
            Catch ex2 As Exception
                ' Connection1 values are used only when neither accounts path could be read.
                Me.cboPop3ServerName.Text = Me.Connection1.MailPop3Server
                Me.txtPop3ServerUserName.Text = Me.Connection1.MailPop3UserName
            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Lists the names of the subkeys under RemoteAccess\Profile as choices for both connections. A
    ''' missing key throws on GetSubKeyNames, and the saved connection names are shown instead.
    ''' </summary>
    Private Sub ReadRegServerName()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser
        Try
            RegKey = RegKey.OpenSubKey("RemoteAccess\Profile")
            Me.cboServerName.Items.AddRange(RegKey.GetSubKeyNames)
            Me.cboServerName2.Items.AddRange(RegKey.GetSubKeyNames)
            RegKey.Close()
        Catch ex As Exception
            Me.cboServerName.Text = Me.Connection1.MailConnName
            Me.cboServerName2.Text = Me.Connection2.MailConnName
        End Try
    End Sub

    Private Sub ReadRegSmsTimerEnabled()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Timer")
            ' The stored value passes through PrivateKey.Decrypt before conversion. A missing key,
            ' a failed decrypt or text that is not a Boolean all end in the Catch as False.
            boolTimerEnabled = CType(PrivateKey.Decrypt(RegKey.GetValue("Enabled")), Boolean)
            RegKey.Close()
        Catch ex As Exception
            boolTimerEnabled = False
        End Try
    End Sub

    Private Sub ReadRegUserEnabled()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\UsersCtrl")
            ' Same read-decrypt-convert pattern as the timer flag, with the same False default.
            boolUserEnabled = CType(PrivateKey.Decrypt(RegKey.GetValue("Enabled")), Boolean)
            RegKey.Close()
        Catch ex As Exception
            boolUserEnabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds alAdminPhones from Admins_list.txt in the application folder, one entry per line.
    ''' Blank lines are kept as empty entries.
    ''' </summary>
    Private Sub ReadAdminPhone()
        Try
            Dim fileName As String = strAppPath & "\" & "Admins_list.txt"
            ' The list is cleared only after the file is found, so with no file, any entries
            ' already in alAdminPhones are kept.
            If Not IO.File.Exists(fileName) Then Exit Sub

            Dim rdr As IO.StreamReader = Nothing
            Dim str As String

            alAdminPhones.Clear()

            Try
                rdr = New IO.StreamReader(fileName)

                Do
                    str = rdr.ReadLine
                    ' Exit Sub inside the Try still runs the Finally block, so the reader is
                    ' closed on normal end of file. The Loop While test is never what ends the
                    ' loop.
                    If str Is Nothing Then Exit Sub

                    alAdminPhones.Add(str)
                Loop While Not str Is Nothing

            Catch
                ' The log tag names another form's method. Entries read before the error stay in
                ' the list.
                modErrorCatcher.ErrorLogger("frmAdminControl_ReadServerList", Err)
            Finally
                ' If the StreamReader constructor threw, rdr is still Nothing. Close then throws,
                ' and the empty outer Catch absorbs it.
                rdr.Close()
            End Try
        Catch
        End Try
    End Sub

    Private Sub ReadRegAdminEnabled()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\AdminCtrl")
            boolAdminEnabled = CType(PrivateKey.Decrypt(RegKey.GetValue("Enabled")), Boolean)
            RegKey.Close()
        Catch ex As Exception
            boolAdminEnabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Protection is switched on only when both the Mu and the Mp values under the PP key are
    ''' non-empty. If the second read fails, strPassUserName may already hold a value while
    ''' boolPasswordProtected stays False.
    ''' </summary>
    Private Sub ReadRegPassProtection()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Dim RegKey2 As Microsoft.Win32.RegistryKey = Registry.LocalMachine

        boolPasswordProtected = False

        Try
            RegKey = RegKey.OpenSubKey("Software\Microsoft\.NETFramework\PP")

            Dim RegValue As Object = RegKey.GetValue("Mu")
            RegKey.Close()
            ' A missing value comes back as Nothing. In this comparison Nothing equals "", so an
            ' absent value takes the Else branch rather than throwing.
            If RegValue <> "" Then
                strPassUserName = CType(RegValue, String)
            Else
                boolPasswordProtected = False
                Exit Sub
            End If
        Catch
            boolPasswordProtected = False
            Exit Sub
        End Try

        Try
            RegKey2 = RegKey2.OpenSubKey("Software\Microsoft\.NETFramework\PP")

            Dim RegValue2 As Object = RegKey2.GetValue("Mp")
            RegKey2.Close()
            If RegValue2 <> "" Then
                strPassPassword = CType(RegValue2, String)
                boolPasswordProtected = True
            Else
                boolPasswordProtected = False
            End If
        Catch
            boolPasswordProtected = False
        End Try
    End Sub

    Private Sub ReadRegMoveToTray()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        boolMoveToTray = False
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")

            Dim RegValue As Object = RegKey.GetValue("Auto move to tray")
            RegKey.Close()
            ' A missing value converts from Nothing to False. Text such as "True" or a number
            ' converts normally, and anything unconvertible throws into the Catch, which also
            ' gives False.
            boolMoveToTray = CType(RegValue, Boolean)
        Catch
            boolMoveToTray = False
        End Try
    End Sub

    ''' <summary>
    ''' Reads four reply texts independently, each with its own Try and built-in default. For
    ''' example, if only "No credits left" is absent, CreditsFailure becomes "No credits left!"
    ''' while the other three keep their stored text.
    ''' </summary>
    Private Sub ReadRegStandardInfoSMS()
        Dim RegKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Dim RegKey2 As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Dim RegKey3 As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Dim RegKey4 As Microsoft.Win32.RegistryKey = Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")

            Dim RegValue As Object = RegKey.GetValue("Data Not found")
            RegKey.Close()
            If RegValue <> "" Then
                Me.sMsgInfoText.DataNotFound = CType(RegValue, String)
            Else
                Me.sMsgInfoText.DataNotFound = "Data Not found!"
            End If
        Catch
            Me.sMsgInfoText.DataNotFound = "Data Not found!"
        End Try

        Try
            RegKey2 = RegKey2.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")

            Dim RegValue2 As Object = RegKey2.GetValue("Authorization failure")
            RegKey2.Close()
            If RegValue2 <> "" Then
                Me.sMsgInfoText.AuthorizationFailure = CType(RegValue2, String)
            Else
                Me.sMsgInfoText.AuthorizationFailure = "Authorization failure!"
            End If
        Catch
            Me.sMsgInfoText.AuthorizationFailure = "Authorization failure!"
        End Try

        Try
            RegKey3 = RegKey3.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")

            Dim RegValue3 As Object = RegKey3.GetValue("No credits left")
            RegKey3.Close()
            If RegValue3 <> "" Then
                Me.sMsgInfoText.CreditsFailure = CType(RegValue3, String)
            Else
                Me.sMsgInfoText.CreditsFailure = "No credits left!"
            End If
        Catch
            Me.sMsgInfoText.CreditsFailure = "No credits left!"
        End Try

        Try
            RegKey4 = RegKey4.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")

            Dim RegValue4 As Object = RegKey4.GetValue("User not registered")
            RegKey4.Close()
            If RegValue4 <> "" Then
                Me.sMsgInfoText.UserNotRegistered = CType(RegValue4, String)
            Else
                Me.sMsgInfoText.UserNotRegistered = "User not registered!"
            End If
        Catch
            Me.sMsgInfoText.UserNotRegistered = "User not registered!"
        End Try
    End Sub
#End Region

#Region "Connect -> Disconnect Phones"
    ''' <summary>
    ''' Opens connection 1 in the mode chosen in cboConnectionMode. The progress bar moves through
    ''' 0, 25, 50, 75 and 100. The outcome is then applied through boolPhoneModeConnected: on
    ''' success the connection controls are locked, and otherwise they are unlocked and a failure
    ''' line is logged to the list view.
    ''' </summary>
    Private Sub PhoneConnect()
        With Me.ProgressBar1
            .Value = 0
            .Maximum = 100
            .Visible = True
        End With

        Dim boolPhoneModeConnected As Boolean = False

        Try
            '1st Checking all needed variables before connecting
            Select Case Me.cboConnectionMode.SelectedIndex
                Case 0 '=>Mail connection
                    ' All three mail fields must be non-empty. Exit Select skips the client setup
                    ' and falls through to the failure branch, which re-enables the controls.
                    If Me.cboPop3ServerName.Text = "" OrElse _
                       Me.txtPop3ServerUserName.Text = "" OrElse _
                       Me.txtPop3ServerPassword.Text = "" Then

                        With Me.lvwAppMessages.Items.Insert(0, Date.Now)
                            .SubItems.Add("Please, enter missed informations!")
                        End With
                        boolPhoneModeConnected = False
                        Exit Select
                    End If

                    ' Form values are copied into Connection1 first, because the POP3 client and
                    ' the timer below read their settings from Connection1.
                    Me.WritteConnection1MailValues()
                    Try
                        Me.eMailReceive = New Net.Mail.Pop3Client(Connection1.MailPop3Server, Connection1.MailPop3Port, _
                                                   Connection1.MailPop3UserName, Connection1.MailPop3Password)
                        With Me.eMailReceive
                            .UseSSL = Connection1.MailUseSSL
                            ' Downloaded messages are removed from the server, so each mail is
                            ' fetched only once.
                            .DeleteMessagesAfterDownload = True
                        End With

                        ' Polling starts here. The interval comes from Connection1.MailTimerCheck
                        ' in milliseconds, as the Windows Forms timer expects.
                        With tMailCheck
                            .Interval = Connection1.MailTimerCheck
                            .Start()
                        End With
                        boolPhoneModeConnected = True
                    Catch ex As Exception
                        boolPhoneModeConnected = False
                    End Try

                    With Me
                        .pboConn.Image = .ImageList1.Images.Item(0)
                        .panMail1.Enabled = False
                        boolPhoneModeConnected = True
                    End With

                    Me.ProgressBar1.Value = 75
                Case 1 '=> Phone connection
                    Me.ProgressBar1.Value = 25
                    ' Port and line settings are applied only while the modem object is not
                    ' connected, so an existing session keeps its earlier settings.
                    With objATmodem
                        If Not .IsConnected Then
                            .Port = Me.cboPort1.Text
                            .BaudRate = Connection1.ModemBaudRate
                            .DataBits = Connection1.ModemDataBits
                            .Parity = Connection1.ModemParity
                            .StopBits = Connection1.ModemStopBits + 1 '! => 1- OneToTwo, 0-One
                            .FlowControl = Connection1.ModemFlowControl
                            .PIN = Connection1.ModemPIN
                            .ModemInitString = Connection1.ModemInitString
                        End If
                    End With

                    Me.btnConnect.Enabled = False

                    Me.ProgressBar1.Value = 50

                    ' A failed Connect is reported through MobileError with the modem's error code
                    ' and leads to the failure branch.
                    If Me.objATmodem.Connect() = False Then
                        Me.MobileError(Me.objATmodem.ErrorCode)
                        boolPhoneModeConnected = False
                    Else
                        ' The service centre address read from the modem is copied into the SMS
                        ' settings.
                        Me.SMS.SCAddress = Me.objATmodem.SMSC

                        With objATmodem
                            ' An error while applying these options is only reported. The
                            ' connection still counts as open.
                            Try
                                .MessageMemory = Connection1.ModemMsgMem
                                .NewMessageIndication = True
                                .NewMessageConcatenate = True
                                .AutoDeleteNewMessage = Connection1.ModemAutoDelNewMsg
                                .SendDelay = Connection1.ModemSendDelay
                                .Timeout = Connection1.ModemTimeout
                                .ReadIntervalTimeout = Connection1.ModemReadIntervalTimeout
                            Catch
                                Me.MobileError(Me.objATmodem.ErrorCode)
                            End Try
                        End With

                        Me.ReadAtInfo()
                        Me.LinklblAtReadInfo.Enabled = True
                        Me.ProgressBar1.Value = 75
                        boolPhoneModeConnected = True

                    End If
            End Select

            ' On success, Connection1 is saved and flagged connected, and the unsent-SMS timer is
            ' set to 5000 ms (5 s). Phone memory is read only when the ReadSmsPhoneMemory option
            ' is set. The mode, port and connect controls are locked so the mode cannot change
            ' while connected.
            If boolPhoneModeConnected Then
                With Me
                    .pboConn.Image = .ImageList1.Images.Item(0)
                    .WritteConnection1Values()
                    .tNotSentSms.Interval = 5000
                    .Connection1.Connected = True
                    If Me.SMS.ReadSmsPhoneMemory Then Me.ReadSmsPhoneMemory()
                    .cboConn1WorkAs.Enabled = False
                    .cboConnectionMode.Enabled = False
                    .btnConnect.Enabled = False
                    .cboPort1.Enabled = False

                    With .lvwAppMessages.Items.Insert(0, Date.Now)
                        .SubItems.Add("Opened connection1!")
                    End With
                End With
            Else
                With Me
                    .pboConn.Image = .ImageList1.Images.Item(1)
                    .cboConn1WorkAs.Enabled = True
                    .cboConnectionMode.Enabled = True
                    .btnConnect.Enabled = True
                    .cboPort1.Enabled = True
                    .Connection1.Connected = False

                    With .lvwAppMessages.Items.Insert(0, Date.Now)
                        .SubItems.Add("Connection closed or not configured properly to send SMS!")
                    End With
                End With
            End If

        Catch
            ' Any unexpected error gets the same rollback as the failure branch, and the error is
            ' also logged.
            Me.pboConn.Image = Me.ImageList1.Images.Item(1)
            Me.cboConn1WorkAs.Enabled = True
            Me.cboConnectionMode.Enabled = True
            Me.btnConnect.Enabled = True
            Me.cboPort1.Enabled = True
            Me.Connection1.Connected = False

            With Me.lvwAppMessages.Items.Insert(0, Date.Now)
                .SubItems.Add("Connection closed or not configured properly to send SMS!")
            End With
            modErrorCatcher.ErrorLogger("frmSMSReceiver_PhoneConnect", Err)
        End Try

        With Me.ProgressBar1
            .Value = 100
            .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Closes connection 1 for whichever mode is selected. The mode combo stays disabled while
    ''' connected, so the index still matches the mode that was opened.
    ''' </summary>
    Private Sub PhoneDisconnect()
        With Me.ProgressBar1
            .Value = 0
            .Maximum = 100
            .Visible = True
        End With

        Try
            If Me.cboConnectionMode.SelectedIndex = 0 Then
                ' Polling is stopped before the mail client is disconnected and disposed.
                Me.tMailCheck.Stop()
                Me.eMailReceive.Disconnect()
                Me.eMailReceive.Dispose()

                Me.Connection1.Connected = False
                Me.ProgressBar1.Value = 50
                Me.pboConn.Image = Me.ImageList1.Images.Item(1)
                Me.panMail1.Enabled = True

                With Me.lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Closed connection1!")
                End With

                ' Fields are cleared only after a successful close. An exception skips this and
                ' goes to the logger.
                Me.ClearAllFields()
            End If

            If Me.cboConnectionMode.SelectedIndex = 1 Then
                Me.objATmodem.Disconnect()
                Me.Connection1.Connected = False
                Me.ProgressBar1.Value = 50
                Me.pboConn.Image = Me.ImageList1.Images.Item(1)

                With Me.lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Closed connection1!")
                End With

                Me.ClearAllFields()
            End If

        Catch
            ' Errors are logged only. The controls below are unlocked even when closing failed.
            ErrorLogger("frmSMSReceiver_PhoneDisconnect", Err)
        Finally
        End Try

        ' The controls are unlocked whatever the outcome, so another connection can be opened.
        With Me
            .btnConnect.Enabled = True
            .cboConn1WorkAs.Enabled = True
            .cboPort1.Enabled = True
            .cboConnectionMode.Enabled = True
        End With

        With Me.ProgressBar1
            .Value = 100
            .Visible = False
        End With

    End Sub
#End Region

End Class
