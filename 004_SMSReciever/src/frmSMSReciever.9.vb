' Sends the one message held in the form-level SMS object through the outgoing channels that the
' two connection objects are set up for, then records the outcome. While sending, SMS.Status is
' SendingSMS, and it is set back to FreeToSend before the method returns, with SmsStatusChanged
' raised after each change. Connection1 can send by mail or by the first GSM modem. Connection2
' chooses one of an SMSC COM object, mail, a WAP push request, the second modem, two HTTP gateways
' or a templated HTTP address. Every path writes to one shared success flag, and the value it
' holds at the end decides whether the message is logged as sent (blue, code 2, Sent counter) or
' failed (red, code 4, Failed counter, NotSentSmsArray). Option Compare Text makes plain string
' comparisons such as the empty-address check case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Drawing.Printing
Imports System.Text

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form


#Region " COM declarations "

    ' GSM modem object
    ' second GSM modem object
    ' SMS - COM Api object

#End Region

#Region " Miscellaneous object declarations "

    ' connection objects
    ' sms object
    ' mail variables
    ' smsc variables
    ' not sent sms array
    ' StatusSMS Structure variables
    'indicates whether current user is regd or not

#End Region

#Region " Controls "

#End Region

#Region " Routines & Functions .... "

#Region " SMS Sending "

    ''' <summary>
    ''' iCurrent and iAll are used only in the first SmsStatusChanged call to report progress, and
    ''' every later call passes 1, 1. An empty address or text stops the method right after the busy
    ''' status, before anything is sent or logged. The method can rewrite SMS.SmsOtherEndAddress and
    ''' SMS.SmsText, so after the call the shared SMS object holds the translated address and any
    ''' prefixed text.
    ''' </summary>
    Private Sub SendSMS(Optional ByVal iCurrent As Integer = 1, Optional ByVal iAll As Integer = 1)
        ' SetEvent, SMS to send: status -> SendingSMS
        SMS.Status = clsSMS.SMSStatus.SendingSMS
        ' raise event
        Call SmsStatusChanged(iCurrent, iAll)
        ' is the message good
        If SMS.SmsOtherEndAddress = "" Or SMS.SmsText = "" Then
            ' SetEvent, SMS to send: status -> FreeToSend
            SMS.Status = clsSMS.SMSStatus.FreeToSend
            ' raise event
            Call SmsStatusChanged(1, 1)
            ' exit
            Exit Sub
        End If
        'first add the copyright notice to the message text
        If Not boolRegd Then
            ' The prefix is written into SMS.SmsText itself, and only when boolRegd is False, so
            ' every length check, send and log entry below uses the longer text.
            SMS.SmsText = "C2012 LansaVik Co -" & SMS.SmsText
        End If
        ' declare variables
        Dim boolEmailSent As Boolean = False
        ' Each mail branch that runs creates its own SmtpClient, while eMailSend is a form-level
        ' message reused across calls.
        Dim oSmtpMail As System.Net.Mail.SmtpClient
        ' oNewMessage is filled and added to NotSentSmsArray only on failure, either in the outer
        ' Catch or in the failure branch at the end.
        Dim oNewMessage As NotSentSMS
        ' *************** SEND SMS ***************
        Try
            ' CONN1
            If Connection1.Connected = True Then
                ' Connection1 sends only when it works as ReceiverSender. With Receiver, nothing
                ' is sent here, so unless Connection2 sends the message the flag stays False and
                ' the message is logged as failed.
                Select Case Connection1.ConnWorkAs
                    Case clsConnection1.SMSConnWorkAs.Receiver

                    Case clsConnection1.SMSConnWorkAs.ReceiverSender
                        ' Internet mode sends the text as mail and ModemGSMAT queues it on the
                        ' first modem; any other mode sends nothing.
                        Select Case Connection1.ConnectionMode
                            Case clsConnection1.SMSConnectionMode.Internet
                                ' translate phone no to e-mail address
                                If InStr(SMS.SmsOtherEndAddress, "@", CompareMethod.Text) = 0 Then
                                    ' An address without "@" is treated as a phone number and
                                    ' turned into a mail address by SMSSendEmail. The result is
                                    ' stored back in SMS, so the monitor and database show the
                                    ' mail form.
                                    SMS.SmsOtherEndAddress = SMSSendEmail(SMS.SmsOtherEndAddress)
                                End If
                                ' EMAIL SEND ************************************************************************************


                                oSmtpMail = New System.Net.Mail.SmtpClient()
                                ' Even on this Connection1 path, the server, port, sender, subject
                                ' and credentials all come from Connection2.
                                oSmtpMail.Host = Connection2.MailSmtpServer
                                oSmtpMail.Port = Connection2.MailSmtpPort

                                ' A MailFrom value that is not a valid address throws here,
                                ' outside the inner Try, so the outer Catch stores the message as
                                ' not sent.
                                eMailSend.From = New System.Net.Mail.MailAddress(Connection2.MailFrom)
                                eMailSend.Subject = Connection2.MailSubject
                                ' A malformed recipient also throws outside the inner Try and ends
                                ' in the outer Catch, not in the failure branch at the end.
                                eMailSend.To.Add(SMS.SmsOtherEndAddress)
                                eMailSend.IsBodyHtml = False
                                eMailSend.Body = SMS.SmsText
                                Try
                                    ' Default credentials are turned off before the explicit
                                    ' NetworkCredential is set, so the server receives the
                                    ' configured user name and password.
                                    oSmtpMail.UseDefaultCredentials = False
                                    oSmtpMail.Credentials = New System.Net.NetworkCredential(Connection2.MailSmtpUserName, Connection2.MailSmtpPassword)
                                    oSmtpMail.EnableSsl = Connection2.MailUseSSL
                                    oSmtpMail.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
                                    ' Send is synchronous, so the form waits for the SMTP
                                    ' exchange; success means only that the server accepted the
                                    ' mail.
                                    oSmtpMail.Send(eMailSend)

                                    ' succesfully sent e-mail (bypass modem)
                                    boolEmailSent = True
                                Catch
                                    ' sending failure
                                    boolEmailSent = False
                                    ' An SMTP failure is logged under its own tag and clears the
                                    ' flag, but it does not reach the outer Catch, so the message
                                    ' still goes through the failure branch at the end.
                                    ErrorLogger("frmSMSReceiver_SendSMS_Con1email", Err())
                                Finally
                                    ' Finally clears To whether Send worked or not, so this
                                    ' recipient is not carried into the next call on the shared
                                    ' eMailSend.
                                    eMailSend.To.Clear()
                                End Try
                                ' EMAIL SEND COMPLETE ***************************************************************************
                            Case clsConnection1.SMSConnectionMode.ModemGSMAT

                                ' CHECK THE TYPE OF SMS I.E UNICODE OR ENGLISH
                                If SMS.TypeUnicode Then
                                    ' IF MESSAGE CONTAINS UNICODE BASED CHARACTERS
                                    objATmodem.Encoding = mCore.Encoding.Unicode_16Bit
                                    ' 70 characters is the single-part limit for 16-bit text, so a
                                    ' 71-character text is concatenated. At 70 or fewer,
                                    ' LongMessage is not set and keeps the value the modem object
                                    ' already had.
                                    If SMS.SmsText.Length > 70 Then
                                        ' IF LONG MESSAGE THEN SENT ACCORDINGLY
                                        objATmodem.LongMessage = mCore.LongMessage.Concatenate
                                    End If
                                Else
                                    ' IF MESSAGE CONTAINS ENGLISH CHARACTERS
                                    objATmodem.Encoding = mCore.Encoding.GSM_Default_7Bit
                                    ' 160 is the single-part limit for the 7-bit GSM alphabet; for
                                    ' example, a 161-character text switches to Concatenate.
                                    If SMS.SmsText.Length > 160 Then
                                        ' IF LONG MESSAGE THEN SENT ACCORDINGLY
                                        objATmodem.LongMessage = mCore.LongMessage.Concatenate
                                    End If
                                End If

                                ' send gsm modem sms here
                                Select Case SMS.Action
                                    ' Only the text and news-flash actions queue anything; any
                                    ' other action leaves the flag unchanged.
                                    Case clsSMS.SMSAction.SendTextMessage
                                        Try
                                            ' The call returns once the message is queued, so the
                                            ' flag set below records a queued message, not
                                            ' confirmed delivery.
                                            objATmodem.SendSMSToQueue(SMS.SmsOtherEndAddress, SMS.SmsText, mCore.QueuePriority.High)
                                            ' The queue is enabled after each enqueue so it can
                                            ' start processing the new entry.
                                            objATmodem.Queue.Enabled = True
                                            boolEmailSent = True
                                        Catch ex As Exception
                                            ' A queuing exception is swallowed here and only
                                            ' clears the flag; nothing goes to ErrorLogger on this
                                            ' path.
                                            boolEmailSent = False
                                        End Try
                                    Case clsSMS.SMSAction.SendNewsFlashMessage
                                        Try
                                            ' The trailing True is the only difference from the
                                            ' text branch above and is used for the news-flash
                                            ' action.
                                            objATmodem.SendSMSToQueue(SMS.SmsOtherEndAddress, SMS.SmsText, mCore.QueuePriority.High, True)
                                            objATmodem.Queue.Enabled = True
                                            boolEmailSent = True
                                        Catch ex As Exception
                                            boolEmailSent = False
                                        End Try
                                End Select
                        End Select
                End Select
            End If

            ' CONN2
            If Connection2.Connected = True Then
                ' Connection2 runs after Connection1 and separately from it. When both are
                ' connected, a message can go out twice, and the flag ends with whatever this
                ' block sets or leaves.
                Select Case Connection2.ConnWorkAs
                    Case clsConnection2.SMSConnWorkAs.SenderSMSCClickatell
                        ' The SMSC needs a phone number, so an address containing "@" is mapped
                        ' back through SMSSendPhone; plain numbers are used as they are.
                        If InStr(SMS.SmsOtherEndAddress, "@", CompareMethod.Text) > 0 Then
                            ' translate the eMail address to phone number
                            SMS.SmsOtherEndAddress = SMSSendPhone(SMS.SmsOtherEndAddress)
                        End If

                        ' SMSC SEND *************************************************************************************
                        ' SMSC - Unicode support
                        oSMSC.smsUNICODE = SMS.TypeUnicode
                        ' SMSC - From support
                        oSMSC.smsFROM = Connection2.SmscFrom
                        ' SMSC - msg type
                        Select Case SMS.Action
                            Case clsSMS.SMSAction.SendTextMessage
                                ' Text messages get eNormalSMS plus a concatenation setting; news
                                ' flash gets eFlashSMS and no concatenation setting.
                                oSMSC.smsMSG_TYPE = SMS_COMAPILib.eSMSMsgType.eNormalSMS
                                ' The length picks the part count: 100 characters fall in 71 To
                                ' 140 and get efd_Concat2SMS. Above 210 no case matches, and
                                ' smsCONCAT keeps its previous value.
                                Select Case SMS.SmsText.Length
                                    Case 1 To 70
                                        oSMSC.smsCONCAT = SMS_COMAPILib.eSMSConcatType.efd_40CharactersPerSMS
                                    Case 71 To 140
                                        oSMSC.smsCONCAT = SMS_COMAPILib.eSMSConcatType.efd_Concat2SMS
                                    Case 141 To 210
                                        oSMSC.smsCONCAT = SMS_COMAPILib.eSMSConcatType.efd_Concat3SMS
                                End Select
                            Case clsSMS.SMSAction.SendNewsFlashMessage
                                oSMSC.smsMSG_TYPE = SMS_COMAPILib.eSMSMsgType.eFlashSMS
                        End Select
                        ' SMSC - send the messages
                        Try
                            ' Despite its name, this holds SendMsg's string reply, which is
                            ' scanned for "ERR" below.
                            Dim lngMsgID As String
                            If SMS.TypeUnicode Then
                                ' Unicode text is converted by EncodeToUnicode before sending, and
                                ' the address goes through ConvertToInt in both branches.
                                lngMsgID = oSMSC.SendMsg(True, oSMSC.EncodeToUnicode(SMS.SmsText), ConvertToInt(SMS.SmsOtherEndAddress))
                            Else
                                lngMsgID = oSMSC.SendMsg(True, SMS.SmsText, ConvertToInt(SMS.SmsOtherEndAddress))
                            End If
                            ' InStr returns 0 when the substring is absent, so any reply
                            ' containing "ERR" in any case counts as a failure.
                            If InStr(lngMsgID, "ERR", CompareMethod.Text) > 0 Then
                                ' smsc returned an error
                                boolEmailSent = False
                            Else
                                ' successfully sent to smsc
                                boolEmailSent = True
                            End If
                        Catch
                            ' display error on app surface
                            Dim flItem As ListViewItem = lvwAppMessages.Items.Insert(0, Date.Now)
                            ' The row shows smsERROR and smsERROR_DESC from the COM object, and
                            ' the flag keeps the value it had before this Try.
                            Dim slItem As ListViewItem.ListViewSubItem = flItem.SubItems.Add("Clickatell SMS sending error" & oSMSC.smsERROR & "-" & oSMSC.smsERROR_DESC)
                            ' Clearing these locals only drops the references; the inserted row
                            ' stays in the list.
                            slItem = Nothing : flItem = Nothing
                        End Try

                        ' read smsc balance
                        strSmscBalance = oSMSC.QueryBalance
                        ' new smsc balance
                        intSmscNewBalance = CInt(strSmscBalance)

                        ' display smsc credits left
                        With lvwAppMessages.Items.Insert(0, Date.Now)
                            ' CInt above is outside any inner Try, so a non-numeric balance reply
                            ' throws into the outer Catch before this row is added.
                            With .SubItems.Add("Clickatell credits left: " & strSmscBalance)
                            End With
                        End With

                        ' compare balances
                        If intSmscNewBalance > 0 Then
                            ' A positive new balance that differs from the last recorded one sets
                            ' the flag True: old 50 and new 49 count as sent. An unchanged
                            ' balance, or one of 0 or less, leaves the flag as the "ERR" check set
                            ' it.
                            If intSmscNewBalance <> intSmscOldBalance Then
                                boolEmailSent = True
                            End If
                        End If
                        ' record old balance
                        intSmscOldBalance = intSmscNewBalance

                        ' SMSC SEND COMPLETE ****************************************************************************

                    Case clsConnection2.SMSConnWorkAs.SenderEmail
                        ' translate phone no to e-mail address
                        If InStr(SMS.SmsOtherEndAddress, "@", CompareMethod.Text) = 0 Then
                            ' This is the same phone-to-mail translation as on the Connection1
                            ' mail path.
                            SMS.SmsOtherEndAddress = SMSSendEmail(SMS.SmsOtherEndAddress)
                        End If

                        ' EMAIL SEND ************************************************************************************


                        oSmtpMail = New System.Net.Mail.SmtpClient()
                        oSmtpMail.Host = Connection2.MailSmtpServer
                        oSmtpMail.Port = Connection2.MailSmtpPort

                        ' The message is built exactly as on the Connection1 mail path, from the
                        ' same Connection2 settings, so a change to one usually belongs in both.
                        eMailSend.From = New System.Net.Mail.MailAddress(Connection2.MailFrom)
                        eMailSend.Subject = Connection2.MailSubject
                        eMailSend.To.Add(SMS.SmsOtherEndAddress)
                        eMailSend.IsBodyHtml = False
                        eMailSend.Body = SMS.SmsText
                        Try
                            oSmtpMail.UseDefaultCredentials = False
                            oSmtpMail.Credentials = New System.Net.NetworkCredential(Connection2.MailSmtpUserName, Connection2.MailSmtpPassword)
                            oSmtpMail.EnableSsl = Connection2.MailUseSSL
                            oSmtpMail.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
                            ' As above, the form blocks until the SMTP server answers or the send
                            ' throws.
                            oSmtpMail.Send(eMailSend)

                            ' succesfully sent e-mail (bypass modem)
                            boolEmailSent = True
                        Catch
                            ' sending failure
                            boolEmailSent = False
                            ' This tag separates Connection2 mail failures from Connection1 ones
                            ' in the error log.
                            ErrorLogger("frmSMSReceiver_SendSMS_Con2email", Err())
                        Finally
                            ' Clearing To here keeps the reused eMailSend free of this recipient
                            ' on later calls.
                            eMailSend.To.Clear()
                        End Try
                        ' EMAIL SEND COMPLETE ***************************************************************************

                    Case clsConnection2.SMSConnWorkAs.SenderWapClickatell
                        ' WAPSMS SEND ***********************************************************************************
                        ' build service string
                        Dim strServString As String = "http://api.clickatell.com/mms/si_push?api_id=" & _
                        EncodeUrlValue(txtApiId.Text) & "&user=" & EncodeUrlValue(txtAccount.Text) & _
                        "&password=" & EncodeUrlValue(txtPassword.Text) & _
                        "&to=" & EncodeUrlValue(SMS.SmsOtherEndAddress) & _
                        "&si_url=" & EncodeUrlValue(SMS.SmsText) & _
                        "&si_text=" & EncodeUrlValue(txtFrom.Text)

                        ' The push request takes the API id, account, password and sender from the
                        ' form's text boxes, not from Connection2. SmsText goes in as si_url and
                        ' txtFrom as si_text, and every value passes through EncodeUrlValue so
                        ' spaces or "&" cannot break the query.
                        Try
                            Dim hTTPreq As System.Net.HttpWebRequest
                            Dim hTTPres As System.Net.HttpWebResponse
                            Dim resStream As IO.Stream : Dim rdResStream As IO.StreamReader
                            Dim uURL As Uri : Dim rTval As String
                            uURL = New Uri(strServString)
                            ' For an http address, WebRequest.Create returns an HttpWebRequest,
                            ' which is what this assignment relies on.
                            hTTPreq = System.Net.WebRequest.Create(uURL)
                            ' GetResponse is a blocking GET; an HTTP error status throws a
                            ' WebException into the Catch below.
                            hTTPres = hTTPreq.GetResponse
                            resStream = hTTPres.GetResponseStream
                            rdResStream = New IO.StreamReader(resStream, System.Text.Encoding.ASCII)
                            rTval = rdResStream.ReadToEnd
                            ' Success depends only on "success" appearing anywhere in the reply,
                            ' in any case; otherwise the flag is left as it was.
                            If InStr(rTval, "success", CompareMethod.Text) > 0 Then
                                boolEmailSent = True
                            End If
                            ' Closing the response also releases the stream that rdResStream read
                            ' from.
                            hTTPres.Close()
                        Catch
                            ' display error on app surface
                            Dim flItem As ListViewItem = lvwAppMessages.Items.Insert(0, Date.Now)
                            Dim slItem As ListViewItem.ListViewSubItem = flItem.SubItems.Add("Clickatell SMS sending error" & oSMSC.smsERROR & "-" & oSMSC.smsERROR_DESC)
                            slItem = Nothing : flItem = Nothing
                        End Try
                    ' The second modem mirrors the first, except that non-Unicode text uses
                    ' ANSI_8Bit instead of the GSM 7-bit encoding.
                    Case clsConnection2.SMSConnWorkAs.SenderGSMAT
                        ' CHECK THE TYPE OF SMS I.E UNICODE OR ENGLISH
                        If SMS.TypeUnicode Then
                            ' IF MESSAGE CONTAINS UNICODE BASED CHARACTERS
                            objATmodem2.Encoding = mCore.Encoding.Unicode_16Bit
                            If SMS.SmsText.Length > 70 Then
                                ' IF LONG MESSAGE THEN SENT ACCORDINGLY
                                objATmodem2.LongMessage = mCore.LongMessage.Concatenate
                            End If
                        Else
                            ' IF MESSAGE CONTAINS ENGLISH CHARACTERS
                            objATmodem2.Encoding = mCore.Encoding.ANSI_8Bit
                            ' The concatenation threshold stays at 160 even with the 8-bit
                            ' encoding set above.
                            If SMS.SmsText.Length > 160 Then
                                ' IF LONG MESSAGE THEN SENT ACCORDINGLY
                                objATmodem2.LongMessage = mCore.LongMessage.Concatenate
                            End If
                        End If
                        ' send gsm modem sms here
                        Select Case SMS.Action
                            Case clsSMS.SMSAction.SendTextMessage
                                Try
                                    ' The fourth argument is passed as False for text, and as True
                                    ' in the flash case below.
                                    objATmodem2.SendSMSToQueue(SMS.SmsOtherEndAddress, SMS.SmsText, mCore.QueuePriority.High, False)
                                    objATmodem2.Queue.Enabled = True
                                    boolEmailSent = True
                                Catch ex As Exception
                                    boolEmailSent = False
                                End Try
                            Case clsSMS.SMSAction.SendNewsFlashMessage
                                Try
                                    objATmodem2.SendSMSToQueue(SMS.SmsOtherEndAddress, SMS.SmsText, mCore.QueuePriority.High, True)
                                    objATmodem2.Queue.Enabled = True
                                    boolEmailSent = True
                                Catch ex As Exception
                                    boolEmailSent = False
                                End Try
                        End Select
                    Case clsConnection2.SMSConnWorkAs.SenderSMSCRouto
                        ' translate eMail address to phone no
                        If InStr(SMS.SmsOtherEndAddress, "@", CompareMethod.Text) > 0 Then
                            ' The route gateway takes a phone number, so "@" addresses are mapped
                            ' back through SMSSendPhone first.
                            SMS.SmsOtherEndAddress = SMSSendPhone(SMS.SmsOtherEndAddress)
                        End If
                        ' ROUTOSMS sending number in international form don't add it 
                        If InStr(SMS.SmsOtherEndAddress, "+", CompareMethod.Text) > 0 Then
                            ' Replace removes every "+", not only a leading one: "+4412345"
                            ' becomes "4412345".
                            SMS.SmsOtherEndAddress = SMS.SmsOtherEndAddress.Replace("+", "")
                        End If
                        ' After the "+" removal, exactly one leading "00" is cut: "0044123" and
                        ' "+0044123" both become "44123".
                        If SMS.SmsOtherEndAddress.StartsWith("00") Then
                            SMS.SmsOtherEndAddress = SMS.SmsOtherEndAddress.Remove(0, 2)
                        End If

                        Try
                            Dim Url As String = ""
                            ' The name of the SmscRouteType value is spliced into the host name,
                            ' so the enum value decides which server is called.
                            Dim SMSType As String = Connection2.SmscRouteType.ToString

                            ' The four addresses differ only in the message form and the type
                            ' value (unicode, SMS, uni_flash or FlashSMS). For any other action
                            ' Url stays empty, and New Uri below throws into the Catch.
                            Select Case SMS.Action
                                Case clsSMS.SMSAction.SendTextMessage
                                    If SMS.TypeUnicode Then
                                        ' Unicode text goes through oSMSC.EncodeToUnicode before
                                        ' URL escaping, so the gateway receives the COM object's
                                        ' encoded form rather than the raw characters.
                                        Url = "http://smsc" & SMSType & ".routotelecom.com/SMSsend?number=" & EncodeUrlValue(SMS.SmsOtherEndAddress) & _
                                        "&user=" & EncodeUrlValue(Connection2.SmscRouteAccount) & _
                                        "&pass=" & EncodeUrlValue(Connection2.SmscRoutePassword) & _
                                        "&message=" & EncodeUrlValue(oSMSC.EncodeToUnicode(SMS.SmsText)) & _
                                        "&ownnum=" & EncodeUrlValue(Connection2.SmscRouteFrom) & _
                                        "&type=unicode"
                                    Else
                                        Url = "http://smsc" & SMSType & ".routotelecom.com/SMSsend?number=" & EncodeUrlValue(SMS.SmsOtherEndAddress) & _
                                        "&user=" & EncodeUrlValue(Connection2.SmscRouteAccount) & _
                                        "&pass=" & EncodeUrlValue(Connection2.SmscRoutePassword) & _
                                        "&message=" & EncodeUrlValue(SMS.SmsText) & _
                                        "&ownnum=" & EncodeUrlValue(Connection2.SmscRouteFrom) & _
                                        "&type=SMS"
                                    End If

                                Case clsSMS.SMSAction.SendNewsFlashMessage
                                    If SMS.TypeUnicode Then
                                        Url = "http://smsc" & SMSType & ".routotelecom.com/SMSsend?number=" & EncodeUrlValue(SMS.SmsOtherEndAddress) & _
                                        "&user=" & EncodeUrlValue(Connection2.SmscRouteAccount) & _
                                        "&pass=" & EncodeUrlValue(Connection2.SmscRoutePassword) & _
                                        "&message=" & EncodeUrlValue(oSMSC.EncodeToUnicode(SMS.SmsText)) & _
                                        "&ownnum=" & EncodeUrlValue(Connection2.SmscRouteFrom) & _
                                        "&type=uni_flash"
                                    Else
                                        Url = "http://smsc" & SMSType & ".routotelecom.com/SMSsend?number=" & EncodeUrlValue(SMS.SmsOtherEndAddress) & _
                                        "&user=" & EncodeUrlValue(Connection2.SmscRouteAccount) & _
                                        "&pass=" & EncodeUrlValue(Connection2.SmscRoutePassword) & _
                                        "&message=" & EncodeUrlValue(SMS.SmsText) & _
                                        "&ownnum=" & EncodeUrlValue(Connection2.SmscRouteFrom) & _
                                        "&type=FlashSMS"
                                    End If
                            End Select

                            Dim hTTPreq As System.Net.HttpWebRequest
                            Dim hTTPres As System.Net.HttpWebResponse
                            Dim resStream As IO.Stream : Dim rdResStream As IO.StreamReader
                            Dim uURL As Uri : Dim rTval As String
                            uURL = New Uri(Url)
                            hTTPreq = System.Net.WebRequest.Create(uURL)
                            hTTPres = hTTPreq.GetResponse
                            resStream = hTTPres.GetResponseStream
                            ' The False argument turns off byte-order-mark detection, so the reply
                            ' is read as UTF-8.
                            rdResStream = New IO.StreamReader(resStream, False)
                            rTval = rdResStream.ReadToEnd
                            ' As on the WAP path, any reply containing "success" in any case
                            ' counts as sent.
                            If InStr(rTval, "success", CompareMethod.Text) > 0 Then
                                boolEmailSent = True
                            Else
                                ' display smsc sending error
                                With lvwAppMessages.Items.Insert(0, Date.Now)
                                    ' Underscores in the reply are shown as spaces, so "a_b"
                                    ' appears as "a b".
                                    With .SubItems.Add("RouteSMS sending error: " & rTval.Replace("_", " "))
                                    End With
                                End With

                                ' This path clears the flag on a non-success reply, unlike the WAP
                                ' path.
                                boolEmailSent = False
                            End If
                            hTTPres.Close()
                        Catch
                            ' display error on app surface
                            With lvwAppMessages.Items.Insert(0, Date.Now)
                                ' Err.Description carries the text of the exception caught here,
                                ' and the flag keeps its earlier value.
                                With .SubItems.Add("RouteSMS sending error!" & Err.Description)
                                End With
                            End With
                        End Try
                    ' The number is normalised the same way as on the route path above: "@"
                    ' translation, "+" removal and one leading "00" cut.
                    Case clsConnection2.SMSConnWorkAs.SenderSMSCnet2sms
                        ' translate eMail address to phone no
                        If InStr(SMS.SmsOtherEndAddress, "@", CompareMethod.Text) > 0 Then
                            ' This is the same "@" to phone translation as on the route path.
                            SMS.SmsOtherEndAddress = SMSSendPhone(SMS.SmsOtherEndAddress)
                        End If
                        ' ROUTOSMS sending number in international form don't add it 
                        If InStr(SMS.SmsOtherEndAddress, "+", CompareMethod.Text) > 0 Then
                            SMS.SmsOtherEndAddress = SMS.SmsOtherEndAddress.Replace("+", "")
                        End If
                        If SMS.SmsOtherEndAddress.StartsWith("00") Then
                            SMS.SmsOtherEndAddress = SMS.SmsOtherEndAddress.Remove(0, 2)
                        End If

                        Try
                            Dim wc As New System.Net.WebClient
                            ' A fixed browser-style user-agent header is sent with the request.
                            wc.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR1.0.3705;)")

                            ' The user name, password and sender come from the form's text boxes,
                            ' not from Connection2.
                            wc.QueryString.Add("username", txtNet2SmsUser.Text)
                            wc.QueryString.Add("password", txtNet2SmsPass.Text)
                            wc.QueryString.Add("phonenumbers", SMS.SmsOtherEndAddress)

                            ' The unicode parameter tells the gateway which form smsdata is in:
                            ' EncodeToUnicode output or plain text.
                            If SMS.TypeUnicode Then
                                wc.QueryString.Add("smsdata", oSMSC.EncodeToUnicode(SMS.SmsText))
                                wc.QueryString.Add("unicode", "unicode")
                            Else
                                wc.QueryString.Add("smsdata", SMS.SmsText)
                                wc.QueryString.Add("unicode", "english")
                            End If

                            wc.QueryString.Add("sender", txtNet2SmsFrom.Text)

                            Dim url As String = "http://www.net2sms.net/api/httpsend.asp"

                            ' OpenRead sends a GET with the QueryString collection appended to the
                            ' address.
                            Dim stream As System.IO.Stream = wc.OpenRead(url)
                            Dim reader As New IO.StreamReader(stream)

                            Dim Response As String = reader.ReadToEnd

                            stream.Close()
                            reader.Close()

                            ' StartsWith is not affected by Option Compare Text, so it compares
                            ' case-sensitively and the reply must begin with "Ok" exactly.
                            If Response.StartsWith("Ok") Then
                                With lvwAppMessages.Items.Insert(0, Date.Now)
                                    ' On success, the gateway's raw reply is shown as the notice.
                                    With .SubItems.Add(Response)
                                    End With
                                End With

                                boolEmailSent = True
                            Else
                                ' display smsc sending error
                                With lvwAppMessages.Items.Insert(0, Date.Now)
                                    With .SubItems.Add("NET2SMS sending error: " & Response)
                                    End With
                                End With

                                ' Any other reply is shown as an error and clears the flag.
                                boolEmailSent = False
                            End If
                        Catch
                            ' display error on app surface
                            With lvwAppMessages.Items.Insert(0, Date.Now)
                                With .SubItems.Add("NET2SMS sending error!" & Err.Description)
                                End With
                            End With
                        End Try

                    ' HttpPostAddress is a template. Each "{from}", "{subject}" and "{content}" is
                    ' replaced by the escaped value, so "x={from}" with the address "a b" becomes
                    ' "x=a%20b".
                    Case clsConnection2.SMSConnWorkAs.SenderHttpPost
                        Dim strURL As String = Connection2.HttpPostAddress
                        strURL = strURL.Replace("{from}", EncodeUrlValue(SMS.SmsOtherEndAddress))
                        strURL = strURL.Replace("{subject}", EncodeUrlValue(SMS.SmsSubject))
                        strURL = strURL.Replace("{content}", EncodeUrlValue(SMS.SmsText))

                        Try
                            Dim hTTPreq As System.Net.HttpWebRequest
                            Dim hTTPres As System.Net.HttpWebResponse
                            Dim resStream As IO.Stream : Dim rdResStream As IO.StreamReader
                            Dim uURL As Uri : Dim rTval As String
                            uURL = New Uri(strURL)
                            hTTPreq = System.Net.WebRequest.Create(uURL)
                            ' The request goes out with the default GET method, whatever the
                            ' setting's name suggests.
                            hTTPres = hTTPreq.GetResponse
                            resStream = hTTPres.GetResponseStream
                            rdResStream = New IO.StreamReader(resStream, System.Text.Encoding.ASCII)
                            rTval = rdResStream.ReadToEnd
                            ' Any response that does not throw counts as sent; the reply text is
                            ' read but not inspected.
                            boolEmailSent = True
                            hTTPres.Close()
                        Catch ex As Exception
                            ' display error on app surface
                            With lvwAppMessages.Items.Insert(0, Date.Now)
                                ' ex.Message is shown, and the flag keeps the value it had before
                                ' this Try.
                                With .SubItems.Add("HTTP POST error: " & ex.Message)
                                End With
                            End With
                        End Try
                End Select
            End If
        Catch
            ' keep message as not sent
            oNewMessage.Time = Date.Now.ToOADate
            ' This Catch is reached only by exceptions outside the inner Try blocks, such as
            ' SMSSendEmail, SMSSendPhone, MailAddress, the oSMSC property sets, QueryBalance or
            ' CInt. The time is stored as an OLE Automation date number.
            oNewMessage.Text = SMS.SmsText
            oNewMessage.PhoneNumber = SMS.SmsOtherEndAddress
            ' The text is marked OriginalText because it is stored as it stood when the send broke
            ' off.
            oNewMessage.TextType = SmsTextType.OriginalText
            ' The stored address is the possibly translated one, so a later resend uses the mail
            ' or stripped phone form.
            NotSentSmsArray.Add(oNewMessage)
            ' log error
            ErrorLogger("frmSMSReceiver_SendSMS", Err)
            ' free resources
            boolInfoReceived = False
            ' Status is reset here because the Exit Sub below skips the reset at the end of the
            ' method.
            SMS.Status = clsSMS.SMSStatus.FreeToSend
            Call SmsStatusChanged(1, 1)
            ' Exiting here skips the logging below, so this failure is not counted in
            ' sStatusSMS.Failed and not written through UpdateSMSdata.
            Exit Sub
        End Try

        ' *************** SEND SMS ***************
        If boolEmailSent = True Then
            ' notify in monitor and in sms - DATASEND event
            With lvwServerMonitor.Items.Insert(0, "")
                ' unformat
                .UseItemStyleForSubItems = False
                ' Both outcomes use image 3; only the blue or red text tells sent from failed.
                .ImageIndex = 3
                ' date
                .SubItems.Add(Date.Now)
                ' address
                With .SubItems.Add("To:" & SMS.SmsOtherEndAddress)
                    ' ForeColor on a subitem only shows because UseItemStyleForSubItems was set to
                    ' False above.
                    .ForeColor = Color.Blue
                End With
                ' text
                With .SubItems.Add(SMS.SmsText)
                    .ForeColor = Color.Blue
                End With
            End With

            ' log sms in db
            Call UpdateSMSdata(2, SMS.SmsOtherEndAddress, SMS.SmsText)

            ' update sms sent count
            sStatusSMS.Sent += 1
            ' The running count lives in sStatusSMS and is copied to the status bar after each
            ' increment.
            sbpSMSstatus.Text = "Msg Sent"
            sbpSent.Text = sStatusSMS.Sent
        Else
            ' notify in monitor and in sms - DATAFAILED event
            With lvwServerMonitor.Items.Insert(0, "")
                ' unformat
                .UseItemStyleForSubItems = False
                .ImageIndex = 3
                ' date
                .SubItems.Add(Date.Now)
                ' address
                With .SubItems.Add("To:" & SMS.SmsOtherEndAddress)
                    ' Red marks the failed entry, in contrast with blue for sent.
                    .ForeColor = Color.Red
                End With
                ' text
                With .SubItems.Add(SMS.SmsText)
                    .ForeColor = Color.Red
                End With
            End With

            ' log sms in db
            Call UpdateSMSdata(4, SMS.SmsOtherEndAddress, SMS.SmsText)

            ' update sms failed count
            sStatusSMS.Failed += 1
            ' The status bar shows the latest outcome, and the Failed count is copied from
            ' sStatusSMS.
            sbpSMSstatus.Text = "Msg Failed"
            sbpFailed.Text = sStatusSMS.Failed

            ' TextType stays OriginalText, as in the outer Catch: the text is sent as it stands.
            oNewMessage.Time = Date.Now.ToOADate
            oNewMessage.Text = SMS.SmsText
            oNewMessage.PhoneNumber = SMS.SmsOtherEndAddress
            ' Failed messages are kept in NotSentSmsArray with the final text and address.
            NotSentSmsArray.Add(oNewMessage)

            ' A separate notice also goes to the application message list, newest first.
            With lvwAppMessages.Items.Insert(0, Date.Now)
                With .SubItems.Add("Sending message failure!")
                End With
            End With
        End If

        ' free resources
        boolEmailSent = False
        ' boolInfoReceived is cleared on every completed send, as in the outer Catch.
        boolInfoReceived = False
        ' Status returns to FreeToSend only after all logging, so another message is not loaded
        ' while the monitor and database are being updated.
        SMS.Status = clsSMS.SMSStatus.FreeToSend
        ' raise event
        Call SmsStatusChanged(1, 1)
    End Sub

    ''' <summary>
    ''' Nothing becomes "" before escaping. EscapeDataString percent-encodes everything outside the
    ''' unreserved characters, so "a b&amp;c" becomes "a%20b%26c" and "+" becomes "%2B".
    ''' </summary>
    Private Function EncodeUrlValue(ByVal value As String) As String
        Return Uri.EscapeDataString(If(value, ""))
    End Function

#End Region

#End Region

End Class
