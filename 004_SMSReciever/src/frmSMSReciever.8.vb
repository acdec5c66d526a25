Option Compare Text
Option Explicit On

Imports System.Net
Imports System.IO

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Phone2"
    'Open connection2
    Private Sub Phone2Connect()
        ' iResult holds the keep-alive reply text and sRequest the balance-query URL; despite its
        ' prefix, iResult is a String.
        Dim iResult As String
        Dim sRequest As String

        ' The progress bar is reset and shown for the length of the attempt. It moves to 25, 50
        ' and 75 at milestones and is hidden at the end of the sub whichever path is taken.
        With ProgressBar1 : .Value = 0 : .Maximum = 100 : .Visible = True : End With
        ' blnConn starts False and is set True only by a branch that passed its checks. The block
        ' after the Select reads it to choose between the connected and the failed UI state.
        Dim blnConn As Boolean = False
        Try
            ' SelectedIndex picks the transport for connection2, and index 0 means nothing was
            ' chosen. An unlisted index, such as -1 with no selection, leaves blnConn False and
            ' falls through to the failure path.
            Select Case cboConn2WorkAs.SelectedIndex
                Case 0
                    With lvwAppMessages.Items.Insert(0, Date.Now)
                        .SubItems.Add("Please, select job for connection2!")
                    End With
                    blnConn = False
                Case 1, 3 'Clickatell and SMSC
                    ' All four credential boxes must be non-empty before any login is tried; an
                    ' empty one logs a prompt and fails the attempt.
                    If txtApiId.Text = "" OrElse txtAccount.Text = "" OrElse txtPassword.Text = "" OrElse txtFrom.Text = "" Then
                        With lvwAppMessages.Items.Insert(0, Date.Now)
                            .SubItems.Add("Please, enter missed informations!")
                        End With
                        blnConn = False
                    Else
                        ' A login exception is logged with the component's error code and text
                        ' rather than rethrown, so the attempt goes on to the SessionID check
                        ' below.
                        Try
                            SessionID = oSMSC.Authenticate(txtApiId.Text, txtAccount.Text, txtPassword.Text, True)
                        Catch
                            With lvwAppMessages.Items.Insert(0, Date.Now)
                                .SubItems.Add("Clickatell login error: " & CStr(oSMSC.smsERROR) & "-" & oSMSC.smsERROR_DESC)
                            End With
                        End Try
                        ' InStr returns 0 when "OK" is absent, so any reply without it counts as a
                        ' failed login. Under Option Compare Text the match ignores case.
                        If InStr(SessionID, "OK") = 0 Then
                            blnConn = False
                        Else
                            'Start Clickatell Balance Watch.
                            strSmscBalance = oSMSC.QueryBalance
                            ' CInt turns the balance string into a number, for example "120"
                            ' becomes 120, kept as the starting figure for the balance watch. A
                            ' non-numeric reply throws and lands in the outer Catch, which marks
                            ' the connection failed.
                            intSmscOldBalance = CInt(strSmscBalance)
                            With lvwAppMessages.Items.Insert(0, Date.Now)
                                .SubItems.Add("Clickatell credits left: " & strSmscBalance)
                            End With
                            ' The ping reply only chooses which message is logged; the timer below
                            ' is started in both cases.
                            iResult = oSMSC.Ping()
                            If InStr(iResult, "OK") = 0 Then
                                With lvwAppMessages.Items.Insert(0, Date.Now)
                                    .SubItems.Add("Prevention from expiring in periods of inactivity is NOT active! Try to reconnect to activate it!")
                                End With
                            Else
                                With lvwAppMessages.Items.Insert(0, Date.Now)
                                    .SubItems.Add("Prevention from expiring in periods of inactivity is active!")
                                End With
                            End If
                            ' Phone2Disconnect stops this timer for indices 1, 3 and 5.
                            tClicatellPing.Start()
                            pboConn2.Image = ImageList1.Images(0)
                            ' Locking the settings panel keeps the saved values matching the ones
                            ' the session was opened with; disconnect enables it again.
                            panSMSC.Enabled = False
                            'Save connection2 values to regitry
                            WritteConnection2SmscValues()

                            blnConn = True
                            ProgressBar1.Value = 75
                        End If
                    End If
                Case 2 'Mail
                    ' Mail needs an SMTP server, plus the subject and sender already held in
                    ' Connection2. No server is contacted, so success here only means the settings
                    ' were saved.
                    If cboMailSmtpServer.Text = "" OrElse Connection2.MailSubject = "" OrElse Connection2.MailFrom = "" Then
                        With lvwAppMessages.Items.Insert(0, Date.Now)
                            .SubItems.Add("Please, enter missed informations!")
                        End With
                        blnConn = False
                    Else
                        pboConn2.Image = ImageList1.Images(0)
                        panMail2.Enabled = False

                        'Save connection2 values to regitry
                        WritteConnection2MailValues()

                        blnConn = True
                        ProgressBar1.Value = 75
                    End If
                Case 4 'AT modem
                    ' Progress moves to 25 before the port settings are applied, 50 before Connect
                    ' and 75 once the modem is set up.
                    ProgressBar1.Value = 25

                    ' Port and line settings are copied only when the modem is not already
                    ' connected, so an open port is reused with its existing settings.
                    If objATmodem2.IsConnected = False Then
                        objATmodem2.Port = cboPort2.Text
                        ' Stored values are cast to the mCore enums by number. StopBits is offset
                        ' by one, so a stored 0 becomes enum value 1.
                        objATmodem2.BaudRate = CType(CInt(Connection2.ModemBaudRate), mCore.BaudRate)
                        objATmodem2.DataBits = CType(CInt(Connection2.ModemDataBits), mCore.DataBits)
                        objATmodem2.Parity = CType(Connection2.ModemParity, mCore.Parity)
                        objATmodem2.StopBits = CType(Connection2.ModemStopBits + 1, mCore.StopBits)
                        objATmodem2.FlowControl = CType(Connection2.ModemFlowControl, mCore.FlowControl)
                        objATmodem2.PIN = Connection2.ModemPIN
                        objATmodem2.ModemInitString = Connection2.ModemInitString
                    End If
                    ' The connect button is disabled during the Connect call; the shared failure
                    ' block enables it again if the attempt fails.
                    btnConnect2.Enabled = False
                    ProgressBar1.Value = 50
                    If objATmodem2.Connect = True Then
                        ' The SMSC address reported by the modem becomes the service centre
                        ' address used by SMS.
                        SMS.SCAddress = objATmodem2.SMSC
                        ' Errors while applying these behaviour settings are reported through
                        ' MobileError but do not fail the connection, since blnConn is still set
                        ' True below.
                        Try
                            With objATmodem2
                                ' New-message indication is switched off and AutoDeleteNewMessage
                                ' is switched on for the modem.
                                .NewMessageIndication = False
                                .AutoDeleteNewMessage = True
                                .SendDelay = Connection2.ModemSendDelay
                                .Timeout = CLng(Connection2.ModemTimeout)
                                .ReadIntervalTimeout = Connection2.ModemReadIntervalTimeout
                            End With
                        Catch
                            MobileError(CInt(objATmodem2.ErrorCode))
                        End Try
                        ' ReadAtInfo2 runs only after a successful Connect. The info link is
                        ' enabled so the user can read the details again.
                        ReadAtInfo2()
                        LinklblAtReadInfo2.Enabled = True
                        ProgressBar1.Value = 75

                        blnConn = True
                    Else
                        MobileError(CInt(objATmodem2.ErrorCode))
                        blnConn = False
                    End If
                Case 5 'SMSC-Route
                    If txtRouteUser.Text = "" OrElse txtRouteFrom.Text = "" OrElse txtRoutePass.Text = "" Then
                        With lvwAppMessages.Items.Insert(0, Date.Now)
                            .SubItems.Add("Please, enter missed informations!")
                        End With
                        blnConn = False
                    Else
                        pboConn2.Image = ImageList1.Images(0)
                        panSMSCroute.Enabled = False

                        'Save connection2 values to regitry
                        WritteConnection2SmscRouteValues()

                        blnConn = True
                        ProgressBar1.Value = 75
                    End If
                Case 6 'Net2sms
                    If txtNet2SmsUser.Text = "" OrElse txtNet2SmsFrom.Text = "" OrElse txtNet2SmsPass.Text = "" Then
                        With lvwAppMessages.Items.Insert(0, Date.Now)
                            .SubItems.Add("Please, enter missed informations!")
                        End With
                        blnConn = False
                    Else
                        ' User name and password are escaped with Uri.EscapeDataString so
                        ' characters such as & or spaces cannot break the query string; for
                        ' example "a b&c" becomes "a%20b%26c".
                        sRequest = "http://www.net2sms.net/api/getbalance.asp?username=" & Uri.EscapeDataString(txtNet2SmsUser.Text) & "&password=" & Uri.EscapeDataString(txtNet2SmsPass.Text)
                        Try
                            Dim url As New Uri(sRequest)
                            Dim wreq As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                            ' The Using block disposes the response even when Exit Select leaves
                            ' early.
                            Using wresp As HttpWebResponse = CType(wreq.GetResponse(), HttpWebResponse)
                            Dim data As Stream = wresp.GetResponseStream()
                            Dim iostr As New StreamReader(data, System.Text.Encoding.ASCII)
                            Dim rData As String = iostr.ReadToEnd()
                            ' A reply containing "Credit" counts as a valid login. Any other reply
                            ' text is logged, and the Select is left with blnConn False, skipping
                            ' the lock and save steps.
                            If InStr(rData, "Credit") > 0 Then
                                With lvwAppMessages.Items.Insert(0, Date.Now)
                                    .SubItems.Add(rData)
                                End With
                                blnConn = True
                            Else
                                With lvwAppMessages.Items.Insert(0, Date.Now)
                                    .SubItems.Add(rData)
                                End With
                                blnConn = False
                                Exit Select
                            End If
                            wresp.Close()
                            End Using
                        Catch
                            ' Any exception from the request or the read fails the attempt without
                            ' its own message; only the generic failure message below is logged.
                            blnConn = False
                            Exit Select
                        End Try
                        ' Reached only after a "Credit" reply; only the user and password boxes
                        ' are locked, not a whole panel.
                        pboConn2.Image = ImageList1.Images(0)
                        txtNet2SmsUser.Enabled = False
                        txtNet2SmsPass.Enabled = False

                        'Save connection2 values to regitry
                        WritteConnection2SmscNet2SmsValues()

                        blnConn = True
                        ProgressBar1.Value = 75
                    End If
                Case 7 'HTTP POST
                    ' Only the target address is checked; nothing is sent to it while connecting.
                    If txtHttpPostAddress.Text = "" Then
                        With lvwAppMessages.Items.Insert(0, Date.Now)
                            .SubItems.Add("Please, enter missed informations!")
                        End With
                        blnConn = False
                    Else
                        pboConn2.Image = ImageList1.Images(0)
                        panHttpPost.Enabled = False

                        'Save connection2 values to regitry
                        WritteConnection2HttpPostValues()

                        blnConn = True
                        ProgressBar1.Value = 75
                    End If
            End Select
            ' This is the shared success path for every transport. It sets image 0, saves the
            ' common settings, sets Connection2.Connected to True and locks the transport, mode
            ' and port selectors so they cannot change while connected.
            If blnConn = True Then
                pboConn2.Image = ImageList1.Images(0)

                'Save connection2 values to regitry
                WritteConnection2Values()

                Connection2.Connected = True

                cboConn2WorkAs.Enabled = False
                cboConnectionMode2.Enabled = False
                btnConnect2.Enabled = False
                cboPort2.Enabled = False

                'Ende
                With lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Opened connection2!")
                End With
            Else
                ' Failure sets image 1 and unlocks every selector so the user can change settings
                ' and retry.
                pboConn2.Image = ImageList1.Images(1)
                cboConn2WorkAs.Enabled = True
                cboConnectionMode2.Enabled = True
                btnConnect2.Enabled = True
                cboPort2.Enabled = True
                Connection2.Connected = False

                With lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Connection2 failed to open!")
                End With
            End If
        Catch
            ' Any exception from a branch, including the balance conversion or the registry
            ' writes, restores the same state as a plain failure and also passes Err to
            ' ErrorLogger.
            pboConn2.Image = ImageList1.Images(1)
            cboConn2WorkAs.Enabled = True
            cboConnectionMode2.Enabled = True
            btnConnect2.Enabled = True
            cboPort2.Enabled = True

            Connection2.Connected = False

            With lvwAppMessages.Items.Insert(0, Date.Now)
                .SubItems.Add("Connection2 failed to open!")
            End With

            ErrorLogger("frmSMSReceiver_Phone2Connect", Err)
        End Try

        ' The progress bar is hidden on every path, including after an exception.
        With ProgressBar1 : .Value = 100 : .Visible = False : End With
    End Sub

    'Close connection2
    Private Sub Phone2Disconnect()
        With ProgressBar1 : .Value = 0 : .Maximum = 100 : .Visible = True : End With

        Try
            ' Disconnect branches on the current SelectedIndex, which stays locked while
            ' connected, so it matches the transport that was opened. Indices 1, 3 and 5 share one
            ' branch that unlocks both SMS panels and stops the ping timer. Index 0 or any
            ' unlisted value matches no branch, yet the common reset below still runs.
            If cboConn2WorkAs.SelectedIndex = 1 Or cboConn2WorkAs.SelectedIndex = 3 Or cboConn2WorkAs.SelectedIndex = 5 Then 'clickatell or SMSC
                ProgressBar1.Value = 50
                pboConn2.Image = ImageList1.Images(1)
                panSMSC.Enabled = True
                panSMSCroute.Enabled = True
                tClicatellPing.Stop()
                With lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Closed connection2!")
                End With
                ClearAllFields2()
            End If
            If cboConn2WorkAs.SelectedIndex = 2 Then 'mail
                ProgressBar1.Value = 50
                pboConn2.Image = ImageList1.Images(1)
                panMail2.Enabled = True

                With lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Closed connection2!")
                End With
                ClearAllFields2()
            End If
            If cboConn2WorkAs.SelectedIndex = 4 Then 'AT modem
                ' Only the modem branch closes a real link; the other branches just unlock their
                ' controls, log the close and clear fields.
                objATmodem2.Disconnect()
                Connection2.Connected = False
                ProgressBar1.Value = 50
                pboConn2.Image = ImageList1.Images(1)

                With lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Closed connection2!")
                End With
                ClearAllFields2()
            End If
            If cboConn2WorkAs.SelectedIndex = 6 Then 'Net2sms
                ProgressBar1.Value = 50
                pboConn2.Image = ImageList1.Images(1)
                txtNet2SmsUser.Enabled = True
                txtNet2SmsPass.Enabled = True

                With lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Closed connection2!")
                End With
                ClearAllFields2()
            End If
            If cboConn2WorkAs.SelectedIndex = 7 Then 'HTTP POST
                ProgressBar1.Value = 50
                pboConn2.Image = ImageList1.Images(1)
                panHttpPost.Enabled = True

                With lvwAppMessages.Items.Insert(0, Date.Now)
                    .SubItems.Add("Closed connection2!")
                End With
                ClearAllFields2()
            End If
        Catch
            ' An exception is logged but does not stop the reset below.
            ErrorLogger("frmSMSReceiver_Phone2Disconnect", Err)
        End Try


        ' This runs whether a branch matched, matched nothing or threw, so the form always returns
        ' to the editable, disconnected state with Connection2.Connected False.
        btnConnect2.Enabled = True
        cboConnectionMode2.Enabled = True
        cboConn2WorkAs.Enabled = True
        cboPort2.Enabled = True

        Connection2.Connected = False

        With ProgressBar1 : .Value = 100 : .Visible = False : End With
    End Sub
#End Region

End Class
