' Receives SMS messages from a modem, answers them, and sends messages that were scheduled or held
' back. An incoming message is logged and then checked against admin commands and user commands.
' If neither handles it, a reply is built with SMSSendData and sent according to SMS.SendType.
' When SMS.Parking is set, messages go into NotSentSmsArray instead, and tNotSentSms later drains
' that queue through PerformLateSending, which runs the same checks. Scheduled messages come from
' tblSMSTimer: SmsTimerCheck loads them earliest first, and tSmsTimer fires the first one once it
' is due. Each fired row is deleted before the table is reloaded.
Option Compare Text

Imports mCore
Imports SMS_COMAPILib
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Byte-backed so that tSmsTimer_Tick can turn a table column into this type with CByte.
    ''' </summary>
    Public Enum SmsTextType As Byte
        OriginalText = 0
        DataText = 1
    End Enum

#Region "Structures"

    ''' <summary>
    ''' Running counters, one per category, shown in the matching status-bar panels; each counter is
    ''' only ever incremented.
    ''' </summary>
    Private Structure StatusSMS
        Dim Received As Integer
        Dim Sent As Integer
        Dim Info As Integer
        Dim Failed As Integer
        Dim Admin As Integer
        Dim User As Integer
    End Structure

    Private Structure MsgInfoText
        Dim DataNotFound As String
        Dim AuthorizationFailure As String
        Dim CreditsFailure As String
        Dim UserNotRegistered As String
    End Structure

    ''' <summary>
    ''' One queued outgoing message. A TextType of DataText means the reply is generated by
    ''' SMSSendData; otherwise Text is sent unchanged.
    ''' </summary>
    Private Structure NotSentSMS
        Dim Time As Double
        Dim Text As String
        Dim PhoneNumber As String
        Dim TextType As SmsTextType
    End Structure

#End Region

#Region "Timer,StatusChanged 'tNotSentSms_Tick'"
    Private Sub tNotSentSms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tNotSentSms.Tick
        Try
            ' Drains only when the queue is non-empty and the link can send: Connection1 acting as
            ' receiver-sender and free to send, or Connection2 connected and not already sending.
            If (Connection1.Connected And Connection1.ConnWorkAs = clsConnection1.SMSConnWorkAs.ReceiverSender And SMS.Status = clsSMS.SMSStatus.FreeToSend Or Connection2.Connected And SMS.Status <> clsSMS.SMSStatus.SendingSMS) AndAlso NotSentSmsArray.Count > 0 Then
                Dim k As Integer
                Dim intCount As Integer
                Dim structSms As NotSentSMS
                ' The timer is stopped for the whole drain so that a tick cannot start a second
                ' pass over the same queue.
                tNotSentSms.Stop()
                ' The count is taken before the loop so the status label shows a fixed total, e.g.
                ' "sending...(2/5)" for the second of five items.
                intCount = NotSentSmsArray.Count
                For k = 0 To NotSentSmsArray.Count - 1
                    ' Always takes the head item and removes it before processing. An item whose
                    ' processing throws has therefore already left the queue when the Catch
                    ' restarts the timer.
                    structSms = NotSentSmsArray.Item(0)
                    NotSentSmsArray.RemoveAt(0)
                    PerformLateSending(structSms, k + 1, intCount)
                Next
                tNotSentSms.Start()
            End If
        Catch
            ErrorLogger("frmSMSReceiver_tNotSentSms_Tick", Err)
            tNotSentSms.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Applies the same order of checks as the live receive handler: admin command, then user
    ''' command, then an automatic reply. iCurrent and iAll are passed through to SendSMS for
    ''' progress display.
    ''' </summary>
    Private Sub PerformLateSending(ByVal SMSSent As NotSentSMS, Optional ByVal iCurrent As Integer = 1, Optional ByVal iAll As Integer = 1)
        Dim strSMS As String

        ' Admin commands are accepted only from phones listed in alAdminPhones. If
        ' fboolAdminControl rejects the text, the message falls through to the user check.
        If boolAdminEnabled AndAlso alAdminPhones.Contains(SMSSent.PhoneNumber) Then
            If fboolAdminControl(SMSSent.Text) Then
                sStatusSMS.Admin += 1
                sbpSMSstatus.Text = "Msg Received"
                sbpAdmin.Text = sStatusSMS.Admin
                ' The category codes passed to UpdateSMSdata match the receive handler: 5 for
                ' admin-handled, 6 for user-handled, 3 for info and 1 for received messages.
                UpdateSMSdata(5, SMSSent.PhoneNumber, SMSSent.Text)
                sbpParked.Text = NotSentSmsArray.Count
                Exit Sub
            End If
        End If


        If boolUserEnabled AndAlso fboolUserControl(SMSSent.Text, SMSSent.PhoneNumber) Then
            sStatusSMS.User += 1
            sbpSMSstatus.Text = "Msg Received"
            sbpUser.Text = sStatusSMS.User
            UpdateSMSdata(6, SMSSent.PhoneNumber, SMSSent.Text)
            sbpParked.Text = NotSentSmsArray.Count
            Exit Sub
        End If


        ' Parked incoming messages are always queued as DataText, so they get a generated reply.
        ' Timer rows may carry either type.
        If SMSSent.TextType = SmsTextType.DataText Then
            strSMS = SMSSendData(SMSSent.PhoneNumber, SMSSent.Text)
            SMS.SmsText = strSMS
            SMS.TextType = clsSMS.SMSTextType.DataText
        Else
            SMS.SmsText = SMSSent.Text
            SMS.TextType = clsSMS.SMSTextType.OriginalText
        End If

        SMS.SmsOtherEndAddress = SMSSent.PhoneNumber

        ' boolInfoReceived is read after the reply is built and reset at the end, so the flag for
        ' one message does not carry over into the next.
        If boolInfoReceived Then
            Dim itmX As ListViewItem
            Dim subX As ListViewItem.ListViewSubItem
            sStatusSMS.Info += 1
            sbpInfo.Text = sStatusSMS.Info
            itmX = lvwInfoMonitor.Items.Insert(0, Date.Now)
            subX = itmX.SubItems.Add(SMSSent.PhoneNumber)
            subX = itmX.SubItems.Add(SMSSent.Text)
            UpdateSMSdata(3, SMSSent.PhoneNumber, SMSSent.Text)
        End If


        ' Allways sends every time, Never sends nothing, and WhenDataFound sends only when
        ' boolInfoReceived is false at this point.
        Select Case SMS.SendType
            Case clsSMS.SMSSendType.Allways
                SendSMS(iCurrent, iAll)
            Case clsSMS.SMSSendType.Never
            Case clsSMS.SMSSendType.WhenDataFound
                If Not boolInfoReceived Then
                    SendSMS(iCurrent, iAll)
                End If
        End Select

        sbpParked.Text = NotSentSmsArray.Count
        boolInfoReceived = False
    End Sub
#End Region

#Region "License Check 'ReplaceIfCharExists','CheckReged'"
    ''' <summary>
    ''' Replaces every "|" with "_", e.g. "a|b|c" becomes "a_b_c"; a string without "|" is returned
    ''' unchanged.
    ''' </summary>
    Private Function ReplaceIfCharExists(ByVal strString As String) As String
        Dim cr As Char = "|"c
        Dim strRelaceWith As Char = "_"c
        Dim strAfterReplace As String

        strAfterReplace = strString.Replace(cr, strRelaceWith)

        Return strAfterReplace

    End Function
    ''' <summary>
    ''' Returns True only if the hex form of the C: drive's volume serial is contained in
    ''' Reg.HDDserial. Any exception during the lookup gives False.
    ''' </summary>
    Private Function CheckReged() As Boolean

        Dim fso As New Scripting.FileSystemObject
        Dim strSerialNo As String

        Try
            ' If the serial cannot be read, the value falls back to an empty string instead of
            ' aborting the check.
            strSerialNo = Hex(fso.Drives.Item("C:\").SerialNumber)
        Catch
            strSerialNo = ""
        End Try

        Try
            If Reg.HDDserial.Contains(strSerialNo) Then
                CheckReged = True
                Exit Function
            Else
                CheckReged = False
            End If
        Catch
            CheckReged = False
        End Try

    End Function
#End Region

#Region "lblStatus and SmsStatus change ,SmsTimerCheck 'SmsStatusChange','SmsTimerCheck' "

    ''' <summary>
    ''' Updates lblStatus from SMS.Status, e.g. ReceivingSMS with 4 and 4 shows "receiving...(4/4)".
    ''' Any other status leaves the label unchanged.
    ''' </summary>
    Private Sub SmsStatusChanged(Optional ByVal iCurrent As Integer = 1, Optional ByVal iAll As Integer = 1)
        Select Case SMS.Status
            Case clsSMS.SMSStatus.FreeToSend
                lblStatus.Text = "nothing"
            Case clsSMS.SMSStatus.ReceivingSMS
                lblStatus.Text = "receiving...(" & iCurrent & "/" & iAll & ")"
            Case clsSMS.SMSStatus.SendingSMS
                lblStatus.Text = "sending...(" & iCurrent & "/" & iAll & ")"
        End Select
    End Sub
    Private Sub SmsTimerCheck()
        Try


            ' Ordering by DateTime makes row 0 the earliest scheduled message; tSmsTimer_Tick and
            ' SmsTimerRemoveItem both rely on this.
            sqlConnT.Open()
            Dim oCmd As New System.Data.OleDb.OleDbCommand("SELECT DateTime,PhoneNumber,SmsText,SendOriginalText FROM tblSMSTimer ORDER BY DateTime", sqlConnT)
            oCmd.CommandType = CommandType.Text
            adapterSmsTimer.SelectCommand = oCmd
            dsSmsTimer.Clear()
            adapterSmsTimer.Fill(dsSmsTimer)
        Catch
            ErrorLogger("frmSMSReceiver_SmsTimerCheck", Err)
        Finally
            sqlConnT.Close()
        End Try

        ' The timer runs only while at least one scheduled row exists, so an emptied table stops
        ' the polling.
        If dsSmsTimer.Tables(0).Rows.Count > 0 Then
            tSmsTimer.Start()
        Else
            tSmsTimer.Stop()
        End If
    End Sub
    Private Sub SmsTimerRemoveItem()
        Try
            sqlConnT.Open()
            ' The stored DateTime is compared as an OLE Automation double, which is why the
            ' parameter is built with ToOADate. Every row matching the time, phone and text is
            ' deleted, including exact duplicates.
            Dim oRemOrder As New OleDbCommand("DELETE FROM tblSMSTimer " + _
                                             " WHERE (CDbl([DateTime]) = ?)" + _
                                             " AND (PhoneNumber = ?)" + _
                                             " AND (SmsText = ?)", sqlConnT)
            oRemOrder.Parameters.AddWithValue("@DateTime", CDate(dsSmsTimer.Tables(0).Rows(0)(0)).ToOADate())
            oRemOrder.Parameters.AddWithValue("@PhoneNumber", dsSmsTimer.Tables(0).Rows(0)(1).ToString())
            oRemOrder.Parameters.AddWithValue("@SmsText", dsSmsTimer.Tables(0).Rows(0)(2).ToString())
            oRemOrder.ExecuteNonQuery()
        Catch
            ErrorLogger("frmSMSReceiver_SmsTimerRemoveItem", Err)
        Finally
            sqlConnT.Close()
        End Try
    End Sub
    Private Sub tSmsTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tSmsTimer.Tick
        Dim strSMS As String

        ' Only row 0 is checked each tick, because rows are sorted and later rows cannot be due
        ' before it.
        If CDate(dsSmsTimer.Tables(0).Rows(0)(0)).ToOADate <= Now.ToOADate Then
            tSmsTimer.Stop()

            Dim structTimer As NotSentSMS

            ' While parking is on, the due message joins the same queue that tNotSentSms drains,
            ' instead of being sent now.
            If SMS.Parking Then
                structTimer.PhoneNumber = dsSmsTimer.Tables(0).Rows(0)(1).ToString
                structTimer.Text = dsSmsTimer.Tables(0).Rows(0)(2).ToString
                ' The fourth column (SendOriginalText) is converted with CByte into SmsTextType,
                ' so 0 means OriginalText and 1 means DataText.
                structTimer.TextType = CByte(dsSmsTimer.Tables(0).Rows(0)(3).ToString)
                NotSentSmsArray.Add(structTimer)
                sbpParked.Text = NotSentSmsArray.Count
                SmsTimerRemoveItem()
                SmsTimerCheck()
                sqlConnT.Close()
            Else
                SMS.SmsOtherEndAddress = dsSmsTimer.Tables(0).Rows(0)(1).ToString
                SMS.SmsText = dsSmsTimer.Tables(0).Rows(0)(2).ToString

                ' A true value in the fourth column makes SMSSendData build the outgoing text from
                ' the stored text and number.
                If dsSmsTimer.Tables(0).Rows(0)(3) Then
                    strSMS = SMSSendData(SMS.SmsOtherEndAddress, SMS.SmsText)
                    SMS.SmsText = strSMS
                    SMS.TextType = clsSMS.SMSTextType.DataText
                Else
                    SMS.SmsText = dsSmsTimer.Tables(0).Rows(0)(2).ToString
                    SMS.TextType = clsSMS.SMSTextType.OriginalText
                End If

                ' The row is deleted before SmsTimerCheck reloads the table; otherwise the same
                ' due row would be read again and fire on the next tick.
                SmsTimerRemoveItem()
                SendSMS(1, 1)
                SmsTimerCheck()
            End If
        End If
    End Sub

#End Region

#Region "Server Monitor - Received SMS Event ,UnicodeMsg"
    ''' <summary>
    ''' Maps a phone model string to a picture number, with 0 for any unlisted model. Under Option
    ''' Compare Text the match ignores case, so "3510I" also returns 11. The numbers do not follow
    ''' list order: "6630" returns 38.
    ''' </summary>
    Private Function MobilePhonePicture(ByVal PhoneModel As String) As Short
        Select Case PhoneModel
            Case "1100"
                Return 1
            Case "2100"
                Return 2
            Case "3100"
                Return 3
            Case "3200"
                Return 4
            Case "3210"
                Return 5
            Case "3300"
                Return 6
            Case "3310"
                Return 7
            Case "3330"
                Return 8
            Case "3410"
                Return 9
            Case "3510"
                Return 10
            Case "3510i"
                Return 11
            Case "5100"
                Return 12
            Case "5110"
                Return 13
            Case "5210"
                Return 14
            Case "5510"
                Return 15
            Case "6100"
                Return 16
            Case "6110"
                Return 17
            Case "6150"
                Return 18
            Case "6210"
                Return 19
            Case "6220"
                Return 20
            Case "6250"
                Return 21
            Case "6310"
                Return 22
            Case "6310i"
                Return 23
            Case "6510"
                Return 24
            Case "6610"
                Return 25
            Case "6630"
                Return 38
            Case "6650"
                Return 26
            Case "6800"
                Return 27
            Case "7110"
                Return 28
            Case "7210"
                Return 29
            Case "7250"
                Return 30
            Case "7250i"
                Return 31
            Case "8210"
                Return 32
            Case "8810"
                Return 33
            Case "8850"
                Return 34
            Case "8890"
                Return 35
            Case "8910"
                Return 36
            Case "8910i"
                Return 37
            Case Else
                Return 0
        End Select

    End Function
    ''' <summary>
    ''' Every message is logged in the server monitor. Parking, command handling and replies happen
    ''' only when chkWorkAsServer is checked.
    ''' </summary>
    Private Sub objATmodem_NewMessageReceived(ByVal sender As Object, ByVal e As mCore.NewMessageReceivedEventArgs) Handles objATmodem.NewMessageReceived
        Dim strSMS As String
        Dim SMSSend As NotSentSMS

        sStatusSMS.Received += 1
        sbpSMSstatus.Text = "Msg Received"
        sbpReceived.Text = sStatusSMS.Received
        Dim itmX As ListViewItem
        Dim subX As ListViewItem.ListViewSubItem
        itmX = lvwServerMonitor.Items.Insert(0, "")
        itmX.UseItemStyleForSubItems = False
        itmX.ImageIndex = 2
        subX = itmX.SubItems.Add(Date.Now)
        subX = itmX.SubItems.Add("From:" & SMSSendName(e.Phone))
        subX.ForeColor = Color.Green
        subX = itmX.SubItems.Add(e.TextMessage)
        subX.ForeColor = Color.Green
        UpdateSMSdata(1, e.Phone, e.TextMessage)

        If chkWorkAsServer.Checked Then
            SMS.Status = clsSMS.SMSStatus.ReceivingSMS
            ' With, say, 3 messages parked, this shows "receiving...(4/4)".
            SmsStatusChanged(NotSentSmsArray.Count + 1, NotSentSmsArray.Count + 1)

            ' Parking here happens before the admin and user checks; PerformLateSending applies
            ' those checks when the queue is drained.
            If SMS.Parking Then ' Prijem SMS -> Check if parking
                SMSSend.Text = e.TextMessage
                SMSSend.PhoneNumber = e.Phone
                SMSSend.TextType = SmsTextType.DataText
                NotSentSmsArray.Add(SMSSend)
                ' The status is returned to FreeToSend on every early exit, so tNotSentSms_Tick
                ' and other senders are not blocked.
                SMS.Status = clsSMS.SMSStatus.FreeToSend
                SmsStatusChanged()
                sbpParked.Text = NotSentSmsArray.Count
                Exit Sub
            Else
                SMS.SmsOtherEndAddress = e.Phone
            End If

            If boolAdminEnabled And alAdminPhones.Contains(e.Phone) Then
                If fboolAdminControl(e.TextMessage) Then
                    sStatusSMS.Admin += 1
                    sbpSMSstatus.Text = "Msg Received"
                    sbpAdmin.Text = sStatusSMS.Admin
                    UpdateSMSdata(5, e.Phone, e.TextMessage)
                    SMS.Status = clsSMS.SMSStatus.FreeToSend
                    SmsStatusChanged()
                    Exit Sub
                End If
            End If

            If boolUserEnabled Then
                If fboolUserControl(e.TextMessage, e.Phone) Then
                    sStatusSMS.User += 1
                    sbpSMSstatus.Text = "Msg Received"
                    sbpUser.Text = sStatusSMS.User
                    UpdateSMSdata(6, e.Phone, e.TextMessage)
                    SMS.Status = clsSMS.SMSStatus.FreeToSend
                    SmsStatusChanged()
                    Exit Sub
                End If
            End If

            strSMS = SMSSendData(e.Phone, e.TextMessage)
            SMS.SmsText = strSMS
            SMS.TextType = clsSMS.SMSTextType.DataText


            If boolInfoReceived Then
                sStatusSMS.Info += 1
                sbpInfo.Text = sStatusSMS.Info
                itmX = lvwInfoMonitor.Items.Insert(0, Date.Now)
                subX = itmX.SubItems.Add(e.Phone)
                subX = itmX.SubItems.Add(e.TextMessage)
                UpdateSMSdata(3, e.Phone, e.TextMessage)
            End If


            Select Case SMS.SendType
                Case clsSMS.SMSSendType.Allways
                    SendSMS(1, 1)
                Case clsSMS.SMSSendType.Never
                    'bez poruke
                Case clsSMS.SMSSendType.WhenDataFound
                    If Not boolInfoReceived Then
                        SendSMS(1, 1)
                    End If
            End Select

            ' Cleared after the send decision so the next message starts with a fresh flag.
            boolInfoReceived = False
        End If
    End Sub
    ''' <summary>
    ''' Encodes each UTF-16 code unit as four uppercase hex digits, padding with leading zeros. For
    ''' example, "A" (65, hex "41") becomes "0041", so "Hi" becomes "00480069". An empty input
    ''' returns an empty string.
    ''' </summary>
    Private Function UnicodeMsg(ByVal strSMSData As String) As String
        Dim k As Integer
        Dim strConveredText As String
        strConveredText = strSMSData
        strConveredText = ""
        For k = 1 To Len(strSMSData)
            Select Case Len(Hex((AscW(Mid$(strSMSData, k, 1)))))
                Case 1
                    strConveredText = strConveredText & "000" & Hex(AscW(Mid$(strSMSData, k, 1)))
                Case 2
                    strConveredText = strConveredText & "00" & Hex(AscW(Mid$(strSMSData, k, 1)))
                Case 3
                    strConveredText = strConveredText & "0" & Hex(AscW(Mid$(strSMSData, k, 1)))
                Case Else
                    strConveredText = strConveredText & Hex(AscW(Mid$(strSMSData, k, 1)))
            End Select
        Next

        Return strConveredText

    End Function
#End Region

#Region "Ping Timer For Clicatell 'tClicatellPing_Tick'"
    ''' <summary>
    ''' Calls oSMSC.Ping once per timer tick.
    ''' </summary>
    Private Sub tClicatellPing_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tClicatellPing.Tick
        oSMSC.Ping()
    End Sub
#End Region

End Class
