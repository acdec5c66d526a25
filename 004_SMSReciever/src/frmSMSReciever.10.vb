' Builds SMS replies and manages the main form's sending, lookups, dialogs and modem status.
' SMSSendData turns an incoming text into a reply by looking it up in a configured database query,
' after optional credit and authorization checks on the sender's row in tblSMSTelNo.
' ReadSmsPhoneMemory feeds inbox messages through SMSSendData and sends the reply, or parks them
' when parking is on. SendSMS2Meny sends one text to every flagged number through whichever
' connection is active. All senders hand work to SendSMS through the shared SMS object, so
' SmsOtherEndAddress and SmsText must be set before each call. Option Compare Text makes the
' string comparisons and InStr searches below case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports mCore

Imports Microsoft.Win32.Registry
Imports System.Runtime.InteropServices
Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region " !SMS sending codes "

    ''' <summary>
    ''' Returns the reply text for an incoming message. The sender's row is read into dsTelNo over
    ''' sqlConn, and the reply row is read into dsSMSRS over sqlConn2. Both connections are opened
    ''' here and closed on every exit path; a Return inside the Try still runs the Finally. The
    ''' checks run in this order: credits, then data lookup, then authorization. So a sender with
    ''' zero credits gets CreditsFailure even when the key exists. An unauthorized sender asking for
    ''' a missing key gets DataNotFound, not AuthorizationFailure.
    ''' </summary>
    Private Function SMSSendData(ByVal strTelNo As String, ByVal strSMSRecieveText As String) As String
        Dim cmdMessage As OleDbCommand
        Dim SmsResponseText As String = ""
        Dim cmdCheckTelNo As OleDbCommand
        Dim cmdCreditsCheck As OleDbCommand

#Region "Open db conn"
        ' An open failure is only logged, so execution continues. The later Fill or
        ' ExecuteNonQuery then fails inside the main Try, or outside it for the TelNo lookup.
        Try
            sqlConn.Open()
            sqlConn2.Open()
        Catch ex As Exception
            modErrorCatcher.ErrorLogger("frmSMSReceiver_SMSSendData", Err)
        End Try
#End Region
#Region "Check TelNo auth"
        cmdCheckTelNo = New OleDbCommand("SELECT TelNo,Authorized,Credits FROM tblSMSTelNo WHERE TelNo = ?", sqlConn)
        ' A Nothing number is sent as an empty string, so the query matches no row instead of
        ' binding a null parameter.
        cmdCheckTelNo.Parameters.AddWithValue("@TelNo", If(strTelNo, ""))
        cmdCheckTelNo.CommandType = CommandType.Text
        adapterTelNo.SelectCommand = cmdCheckTelNo
        dsTelNo.Clear()
        adapterTelNo.Fill(dsTelNo)
#End Region
#Region "Preparing SQL query for server"
        ' DatabaseConnection.ConnectionString acts as the SELECT prefix, and ReceiveString names
        ' the column compared with the message. Because comparison is text mode, "string" also
        ' matches "String".
        If DatabaseConnection.ReceiveStringType = "String" Then
            cmdMessage = New OleDbCommand(DatabaseConnection.ConnectionString + " WHERE " + DatabaseConnection.ReceiveString + " = ?", sqlConn2)
            cmdMessage.Parameters.AddWithValue("@ReceiveText", Trim(strSMSRecieveText))
        Else
            cmdMessage = New OleDbCommand(DatabaseConnection.ConnectionString + " WHERE " + DatabaseConnection.ReceiveString + " = ?", sqlConn2)
            ' In non-string mode, numeric text is bound as a Double so it matches a numeric key
            ' column. For example, " 42 " is trimmed and bound as 42.0. Non-numeric text falls
            ' back to the trimmed string.
            If IsNumeric(Trim(strSMSRecieveText)) Then
                cmdMessage.Parameters.AddWithValue("@ReceiveText", CDbl(Trim(strSMSRecieveText)))
            Else
                cmdMessage.Parameters.AddWithValue("@ReceiveText", Trim(strSMSRecieveText))
            End If
        End If
#End Region
        Try
            cmdMessage.CommandType = CommandType.Text

            adapterSMSRS.SelectCommand = cmdMessage
            dsSMSRS.Clear()
            adapterSMSRS.Fill(dsSMSRS)

            If chkCreditsRequired.Checked Then
#Region "Checking and charging for credits"
                ' With credits required, a sender with no tblSMSTelNo row is refused before the
                ' reply lookup is examined.
                If dsTelNo.Tables(0).Rows.Count = 0 Then
                    Return sMsgInfoText.UserNotRegistered
                Else
                    ' Column 2 is Credits, as listed in the SELECT. Only exactly zero is refused;
                    ' any other value is charged.
                    If CLng(dsTelNo.Tables(0).Rows(0)(2)) = 0 Then
                        'show errormessage and return
                        SmsResponseText = sMsgInfoText.CreditsFailure
                        sqlConn.Close()
                        sqlConn2.Close()
                        Return SmsResponseText
                    Else
                        ' The credit is taken before the reply lookup is checked, so a message
                        ' that finds no data still costs one credit. A failed UPDATE is logged,
                        ' and the reply is still returned uncharged.
                        cmdCreditsCheck = New OleDbCommand("UPDATE tblSMSTelNo SET Credits = Credits - 1 WHERE TelNo = ?", sqlConn)
                        cmdCreditsCheck.Parameters.AddWithValue("@TelNo", If(strTelNo, ""))
                        cmdCreditsCheck.CommandType = CommandType.Text
                        Try
                            cmdCreditsCheck.ExecuteNonQuery()
                        Catch ex As Exception
                            cmdCreditsCheck.Cancel()
                            modErrorCatcher.ErrorLogger("frmSMSReceiver_SMSSendData_Credits", Err)
                        End Try
                    End If
                End If
#End Region
            End If

            If dsSMSRS.Tables(0).Rows.Count > 0 Then
                ' The reply is column 1 of the first matching row. Column 0 is whatever the
                ' configured SELECT lists first.
                SmsResponseText = dsSMSRS.Tables(0).Rows(0)(1).ToString
            Else
                ' boolInfoReceived is set only on this no-data path.
                boolInfoReceived = True
                SmsResponseText = sMsgInfoText.DataNotFound
                sqlConn.Close()
                sqlConn2.Close()
                Return SmsResponseText
            End If

            If chkAuthorizationRequired.Checked Then
#Region "Checking for auth"
                ' With authorization required, an unregistered sender's reply is replaced by
                ' UserNotRegistered. There is no early return here; the value simply flows out at
                ' the end.
                If dsTelNo.Tables(0).Rows.Count = 0 Then
                    SmsResponseText = sMsgInfoText.UserNotRegistered
                Else
                    ' Column 1 is Authorized. Its string form goes through CBool, so "False" or
                    ' "0" refuses the sender and "True" or "-1" lets the reply through.
                    If Not CBool(dsTelNo.Tables(0).Rows(0)(1).ToString) Then
                        SmsResponseText = sMsgInfoText.AuthorizationFailure
                        sqlConn.Close()
                        sqlConn2.Close()
                        Return SmsResponseText
                    End If
                End If
#End Region
            End If

        Catch
            ' Any error in lookup or checks yields DataNotFound instead of propagating to the
            ' caller.
            modErrorCatcher.ErrorLogger("frmSMSReceiver_SMSSendData", Err)
            SmsResponseText = sMsgInfoText.DataNotFound
        Finally
            sqlConn.Close()
            sqlConn2.Close()
        End Try

        SMSSendData = SmsResponseText

    End Function

    ''' <summary>
    ''' Returns the Email stored for a number, or the number itself when the lookup gives nothing
    ''' usable. A missing row makes ExecuteScalar return Nothing, so the Length test throws and the
    ''' Catch returns strTelNo. An empty email also returns the number.
    ''' </summary>
    Private Function SMSSendEmail(ByVal strTelNo As String) As String
        Dim retval As String

        Try
            Using myMainConnection As New OleDbConnection(strConn)
                myMainConnection.Open()
                Dim sqlselectcmd As New OleDbCommand("SELECT Email FROM tblSMSTelNo WHERE TelNo = ?", myMainConnection)
                sqlselectcmd.Parameters.AddWithValue("@TelNo", strTelNo)
                sqlselectcmd.CommandType = CommandType.Text
                retval = sqlselectcmd.ExecuteScalar()
            End Using

            If retval.Length = 0 Then
                retval = strTelNo
            Else
                retval = retval
            End If
        Catch ex As Exception
            retval = strTelNo
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Reverse lookup by Email. ExecuteScalar returns the first selected column, TelNo, so the
    ''' phone number comes back. On no row, an empty value or any error, the input address is
    ''' returned unchanged.
    ''' </summary>
    Private Function SMSSendPhone(ByVal strEmail As String) As String
        Dim retval As String

        Try
            Using myMainConnection As New OleDbConnection(strConn)
                myMainConnection.Open()
                Dim sqlselectcmd As New OleDbCommand("SELECT TelNo,Email FROM tblSMSTelNo WHERE Email = ?", myMainConnection)
                sqlselectcmd.Parameters.AddWithValue("@Email", strEmail)
                sqlselectcmd.CommandType = CommandType.Text
                retval = sqlselectcmd.ExecuteScalar()
            End Using

            If retval.Length = 0 Then
                retval = strEmail
            Else
                retval = retval
            End If
        Catch ex As Exception
            retval = strEmail
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Returns the Name stored for a number, falling back to the number on no row, an empty name or
    ''' any error, by the same ExecuteScalar pattern as SMSSendEmail.
    ''' </summary>
    Private Function SMSSendName(ByVal strPhone As String) As String
        Dim retval As String

        Try
            Using myMainConnection As New OleDbConnection(strConn)
                myMainConnection.Open()
                Dim sqlselectcmd As New OleDbCommand("SELECT Name FROM tblSMSTelNo WHERE TelNo = ?", myMainConnection)
                sqlselectcmd.Parameters.AddWithValue("@TelNo", strPhone)
                sqlselectcmd.CommandType = CommandType.Text
                retval = sqlselectcmd.ExecuteScalar()
            End Using

            If retval.Length = 0 Then
                retval = strPhone
            Else
                retval = retval
            End If
        Catch ex As Exception
            retval = strPhone
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Returns the Fax column for a row matched by TelNo, falling back to the input on no row, an
    ''' empty value or any error.
    ''' </summary>
    Private Function SMSSendFax(ByVal strPhoneEmail As String) As String
        Dim retval As String

        Try
            Using myMainConnection As New OleDbConnection(strConn)
                myMainConnection.Open()
                Dim sqlselectcmd As New OleDbCommand("SELECT Fax FROM tblSMSTelNo WHERE TelNo = ?", myMainConnection)
                sqlselectcmd.Parameters.AddWithValue("@TelNo", strPhoneEmail)
                sqlselectcmd.CommandType = CommandType.Text
                retval = sqlselectcmd.ExecuteScalar()
            End Using

            If retval.Length = 0 Then
                retval = strPhoneEmail
            Else
                retval = retval
            End If
        Catch ex As Exception
            retval = strPhoneEmail
        End Try
        Return retval
    End Function

#End Region

    ''' <summary>
    ''' Sends the text in txtTekst to every tblSMSTelNo row with SMS2Meny set. Blank text or no
    ''' usable sending connection stops before the confirmation prompt.
    ''' </summary>
    Private Sub SendSMS2Meny()
        If txtTekst.Text = "" Then
            With lvwAppMessages.Items.Insert(0, Date.Now)
                With .SubItems.Add("Text field left blank!") : End With
            End With
            Exit Sub
        ElseIf Not Connection1.Connected And Not Connection2.Connected Or (Connection1.Connected And Connection1.ConnWorkAs = clsConnection1.SMSConnWorkAs.Receiver) And Not Connection2.Connected Then
            With lvwAppMessages.Items.Insert(0, Date.Now)
                With .SubItems.Add("Connection closed or not configured properly to send SMS!") : End With
            End With
            Exit Sub
        End If
        Dim confirmation As MsgBoxResult = MsgBox("This option will send many messages, and could interrupt other proccessing services this application is handling!" & vbCrLf & "Are You sure to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Send2Many information")
        Select Case confirmation
            Case MsgBoxResult.No
                Exit Sub
        End Select
        Dim myCmd As OleDbCommand
        Dim TotalRows As Integer
        Dim rowindex As Integer

        ' The address and text are cleared so the joining loops below start from an empty address.
        SMS.SmsOtherEndAddress = ""
        SMS.SmsText = ""

        Dim myFrmSend2Many As New frmSend2Many
        myFrmSend2Many.ShowDialog()
        Select Case myFrmSend2Many.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                myCmd = New OleDbCommand("SELECT TelNo,Email FROM tblSMSTelNo WHERE SMS2Meny = True", sqlConn)
                Try
                    sqlConn.Open()
                    myCmd.CommandType = CommandType.Text
                    adapterSMS2Meny.SelectCommand = myCmd
                    dsSMS2Meny.Clear()
                    adapterSMS2Meny.Fill(dsSMS2Meny)
                    TotalRows = dsSMS2Meny.Tables(0).Rows.Count
                    If TotalRows = 0 Then
                        With lvwAppMessages.Items.Insert(0, Date.Now)
                            With .SubItems.Add("No selected numbers to send message to!") : End With
                        End With
                        sqlConn.Close()
                        ' Jumps to the reset block at back, so the form state is cleared even when
                        ' nothing is sent.
                        GoTo back
                    End If

                Catch ex As Exception
                    modErrorCatcher.ErrorLogger("frmSMSReceiver_SendSMS2Meny", Err)
                    GoTo back
                Finally
                    sqlConn.Close()
                End Try

                With ProgressBar1
                    .Value = 0
                    .Maximum = TotalRows
                    .Visible = True
                End With

                ' GSM modem modes send one message per row, passing SendSMS the 1-based position
                ' and the total. For example, with 3 rows the calls are (1,3), (2,3) and (3,3).
                If (Connection1.Connected And Connection1.ConnWorkAs = clsConnection1.SMSConnWorkAs.ReceiverSender) Or (Connection2.Connected And Connection2.ConnWorkAs = clsConnection2.SMSConnWorkAs.SenderGSMAT) Then
                    For rowindex = 0 To TotalRows - 1
                        SMS.SmsOtherEndAddress = dsSMS2Meny.Tables(0).Rows(rowindex).Item(0)
                        SMS.SmsText = txtTekst.Text
                        txtOtherEndAddress.Text = SMS.SmsOtherEndAddress
                        SendSMS(rowindex + 1, TotalRows)
                        ProgressBar1.PerformStep()
                    Next
                End If
                ' SMSC gateway modes join all numbers with commas into one address and call
                ' SendSMS once. For example, rows 111 and 222 give "111,222".
                If Connection2.Connected And (Connection2.ConnWorkAs = clsConnection2.SMSConnWorkAs.SenderSMSCClickatell Or Connection2.ConnWorkAs = clsConnection2.SMSConnWorkAs.SenderSMSCRouto) Then
                    For rowindex = 0 To TotalRows - 1
                        If SMS.SmsOtherEndAddress.Length > 0 Then
                            SMS.SmsOtherEndAddress = SMS.SmsOtherEndAddress & "," & dsSMS2Meny.Tables(0).Rows(rowindex).Item(0)
                        Else
                            SMS.SmsOtherEndAddress = dsSMS2Meny.Tables(0).Rows(rowindex).Item(0)
                        End If
                        ProgressBar1.PerformStep()
                    Next
                    SMS.SmsText = txtTekst.Text
                    txtOtherEndAddress.Text = SMS.SmsOtherEndAddress
                    SendSMS(TotalRows, 1)
                End If
                ' Email mode uses column 1 (Email) instead of TelNo and joins addresses with "; ".
                If Connection2.Connected And Connection2.ConnWorkAs = clsConnection2.SMSConnWorkAs.SenderEmail Then
                    For rowindex = 0 To TotalRows - 1
                        If SMS.SmsOtherEndAddress.Length > 0 Then
                            SMS.SmsOtherEndAddress = SMS.SmsOtherEndAddress & "; " & dsSMS2Meny.Tables(0).Rows(rowindex).Item(1)
                        Else
                            SMS.SmsOtherEndAddress = dsSMS2Meny.Tables(0).Rows(rowindex).Item(1)
                        End If
                        ProgressBar1.PerformStep()
                    Next
                    SMS.SmsText = txtTekst.Text
                    txtOtherEndAddress.Text = SMS.SmsOtherEndAddress
                    SendSMS(TotalRows, 1)
                End If
                If Connection2.Connected And Connection2.ConnWorkAs = clsConnection2.SMSConnWorkAs.SenderWapClickatell Then
                    For rowindex = 0 To TotalRows - 1
                        If SMS.SmsOtherEndAddress.Length > 0 Then
                            SMS.SmsOtherEndAddress = SMS.SmsOtherEndAddress & "," & dsSMS2Meny.Tables(0).Rows(rowindex).Item(0)
                        Else
                            SMS.SmsOtherEndAddress = dsSMS2Meny.Tables(0).Rows(rowindex).Item(0)
                        End If
                        ProgressBar1.PerformStep()
                    Next
                    SMS.SmsText = txtTekst.Text
                    txtOtherEndAddress.Text = SMS.SmsOtherEndAddress
                    SendSMS(TotalRows, 1)
                End If
        End Select
' Reset point for every exit from the dialog branch: clears the shared SMS fields, the input boxes
' and the progress bar.
back:
        SMS.SmsOtherEndAddress = ""
        SMS.SmsText = ""
        txtOtherEndAddress.Text = ""
        txtTekst.Text = ""
        ProgressBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Puts a number, or a comma-separated list of numbers, into international form using
    ''' SMS.InternationalPhoneCode. When no code is set, the input is returned as is. On any error,
    ''' such as non-numeric text reaching FormatNumber, the Catch returns the original input.
    ''' </summary>
    Private Function ConvertToInt(ByVal PhoneNumber As String) As String
        Dim ValidPh As String = ""
        Try
            If SMS.InternationalPhoneCode.Length = 0 Then
                ValidPh = PhoneNumber
                Return ValidPh
            End If

            If InStr(PhoneNumber, ",") = 0 Then
                ' A number that already starts with "+" is taken as international and left alone.
                If Mid(PhoneNumber, 1, 1) = "+" Then
                    ValidPh = PhoneNumber
                    Return ValidPh
                End If
                ' A number containing the code anywhere, not only at its start, is kept. If the
                ' code includes "+", a number that matches only once "+" is prefixed gets that
                ' "+". With code "+47", "4712345678" becomes "+4712345678".
                If InStr(PhoneNumber, SMS.InternationalPhoneCode) > 0 Then
                    ValidPh = PhoneNumber
                    Return ValidPh
                ElseIf InStr("+" & PhoneNumber, SMS.InternationalPhoneCode) > 0 Then
                    ValidPh = "+" & PhoneNumber
                    Return ValidPh
                End If
                ' Otherwise the code is prefixed to the number reformatted with no decimals, no
                ' grouping and no parentheses, which drops leading zeros. With code "+47",
                ' "012345678" becomes "+4712345678".
                ValidPh = SMS.InternationalPhoneCode & FormatNumber(PhoneNumber, 0, TriState.False, TriState.False, TriState.False)
                Return ValidPh
            End If

            Dim strTemp As String = PhoneNumber
            Dim count As Integer
            Dim i As Integer
            Dim StrArray() As String
            ' For a list, each element gets the same three rules and the parts are rejoined with
            ' commas. With code "+47", "12345,+4799" becomes "+4712345,+4799".
            StrArray = strTemp.Split(","c)
            count = StrArray.Length
            For i = 0 To count - 1
                If Mid(StrArray(i), 1, 1) = "+" Then
                    StrArray(i) = StrArray(i)
                ElseIf InStr(StrArray(i), SMS.InternationalPhoneCode) > 0 Then
                    StrArray(i) = StrArray(i)
                Else
                    If InStr("+" & StrArray(i), SMS.InternationalPhoneCode) > 0 Then
                        StrArray(i) = "+" & StrArray(i)
                    Else
                        StrArray(i) = SMS.InternationalPhoneCode & FormatNumber(StrArray(i), 0, TriState.False, TriState.False, TriState.False)
                    End If
                End If
            Next
            i = 0
            For i = 0 To count - 1
                If i = 0 Then
                    ValidPh = StrArray(i)
                Else
                    ValidPh = ValidPh & "," & StrArray(i)
                End If
            Next
        Catch
            modErrorCatcher.ErrorLogger("frmSMSReceiver_ConvertToInt", Err)
            ValidPh = PhoneNumber
        End Try

        ConvertToInt = ValidPh

    End Function

#Region "Buttons and Commands"

#Region "Data options"

    Private Sub btnDataRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataRS.Click
        Call ShowReceiverSenderWindow()
    End Sub

    Private Sub ShowReceiverSenderWindow()
        Dim objDataRS As New frmDataRS

        objDataRS.ShowDialog()

        ' The receiver/sender settings are reread whatever the dialog result was.
        SMS.ReReadValues2()
    End Sub

    Private Sub btnPhoneNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoneNumbers.Click
        Call ShowPhoneNumbersWindow()
    End Sub

    Private Sub ShowPhoneNumbersWindow()
        Dim objDatabaseEdit As New frmDataPN

        objDatabaseEdit.ShowDialog()
    End Sub

    Private Sub btnSMSlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMSlog.Click
        Call ShowSMSlogWindow()
    End Sub

    Private Sub ShowSMSlogWindow()
        Dim objSMSlog As New frmDataSMS

        objSMSlog.ShowDialog()
    End Sub

    Private Sub btnImportExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportExport.Click
        Call ShowImportExportWindow()
    End Sub

    Private Sub ShowImportExportWindow()
        Dim objImportExport As New frmDataImportExport

        objImportExport.ShowDialog()
    End Sub

    Private Sub btnDataOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataOptions.Click
        Call ShowOptionsWindow()
    End Sub

    Private Sub ShowOptionsWindow()
        Dim objSMSoptions As New frmDataOptions

        objSMSoptions.ShowDialog()

        ' Registry-backed settings, the SMS values and both connections' modem values are reloaded
        ' only when the options dialog returns OK.
        Select Case objSMSoptions.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                Call ReadRegStandardInfoSMS()
                Call ReadRegPassProtection()
                SMS.ReReadValues()
                Connection1.ReReadModemValues()
                Connection2.ReReadModemValues()
        End Select
    End Sub

#End Region

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Call ShowAboutWindow()
    End Sub

    Private Sub ShowAboutWindow()
        Dim objAbout As New frmAbout
        ' The About dialog's register button and label reflect boolRegd before the dialog is
        ' shown.
        If boolRegd Then
            objAbout.btnRegister.Visible = False
            objAbout.lblRegister.Text = "REGISTERED!"
        Else
            objAbout.btnRegister.Visible = True
            objAbout.lblRegister.Text = "UNREGISTERED!"
        End If

        objAbout.ShowDialog()
    End Sub

    Private Sub btnAdminControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdminControl.Click
        Call ShowAdminControlWindow()
    End Sub

    Private Sub ShowAdminControlWindow()
        Dim objAdminControl As New frmAdminCtrl

        objAdminControl.ShowDialog()
        ' Admin settings and the admin phone are reloaded only on OK.
        Select Case objAdminControl.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                Call ReadRegAdminEnabled()
                Call ReadAdminPhone()
        End Select
    End Sub

    Private Sub btnUserControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserControl.Click
        Call ShowUserControlWindow()
    End Sub

    Private Sub ShowUserControlWindow()
        Dim objUserCtrl As New frmUserCtrl
        objUserCtrl.ShowDialog()
        Select Case objUserCtrl.DialogResult
            ' User settings are reloaded only on OK.
            Case System.Windows.Forms.DialogResult.OK
                Call ReadRegUserEnabled()
        End Select
    End Sub

    Private Sub btnTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimer.Click
        Call ShowSmsTimerWindow()
    End Sub

    Private Sub ShowSmsTimerWindow()
        Dim objTimerControl As New frmTimer

        objTimerControl.ShowDialog()
        Select Case objTimerControl.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                Call ReadRegSmsTimerEnabled()
        End Select

        ' The timer is restarted or stopped from boolTimerEnabled even when the dialog was
        ' cancelled, so the current setting is reapplied either way.
        If boolTimerEnabled Then
            SmsTimerCheck()
        Else
            tSmsTimer.Stop()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#End Region

#Region "ComPort Management"

#Region "Port1 Management"

    Private Sub btnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Call PhoneConnect()
    End Sub

    Private Sub btnDisconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        Call PhoneDisconnect()
    End Sub

    ''' <summary>
    ''' Fills the first modem's status panel. The link is disabled while reading and re-enabled
    ''' afterwards even on error, because the Catch only logs.
    ''' </summary>
    Private Sub ReadAtInfo()
        LinklblAtReadInfo.Enabled = False
        Try
            lblAtName.Text = objATmodem.Manufacturer           'Getting modem manufacture name
            lblAtSignal.Text = CStr(objATmodem.SignalStrength) & "%"
            lblAtBattery.Text = CStr(objATmodem.BatteryLevel) & "%"

            ' Integer division maps a 0 to 100 percent reading onto images 0 to 5; 73 percent
            ' gives index 3. Battery images sit six places later, so 55 percent gives 2 + 6 = 8.
            pboATSignal.Image = ImageListSignal.Images(objATmodem.SignalStrength \ 20)
            pboAtBatteryLevel.Image = ImageListSignal.Images((objATmodem.BatteryLevel \ 20) + 6)
            Select Case objATmodem.Manufacturer
                Case "Nokia"
                    ' InStr is 1-based while Substring is 0-based, so the space position skips the
                    ' first word and the space. "Nokia 6230" gives InStr 6 and Substring(6)
                    ' "6230". A model without a space gives 0, which keeps the whole string.
                    lblAtModel.Text = objATmodem.Model.Substring(InStr(objATmodem.Model, " "))
                Case "Sony Ericsson"
                    lblAtModel.Text = objATmodem.Model.Substring(InStr(objATmodem.Model, " "))
                Case Else
                    lblAtModel.Text = objATmodem.Model
            End Select
            ' The phone picture key is "manufacturer model". An unknown key returns Nothing from
            ' the image list, so the "Unknown" picture is used.
            pboAtPhonePic.BackgroundImage = ImageListPhonePic.Images(lblAtName.Text & " " & lblAtModel.Text)
            If pboAtPhonePic.BackgroundImage Is Nothing Then
                pboAtPhonePic.BackgroundImage = ImageListPhonePic.Images("Unknown")
            End If
            txtSCAddress.Text = objATmodem.SMSC
        Catch
            modErrorCatcher.ErrorLogger("frmSMSReceiver_ReadAtInfo", Err)
        End Try

        LinklblAtReadInfo.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the stored Connection1 settings into the combo boxes. Mode and work-as values are
    ''' used as list indexes, so the combo item order must match those values. Any error, such as an
    ''' out-of-range index, is ignored.
    ''' </summary>
    Private Sub ReadConnection1Values()
        Try
            cboPort1.Text = Connection1.ComPort
            cboConnectionMode.SelectedIndex = Connection1.ConnectionMode
            cboConn1WorkAs.SelectedIndex = Connection1.ConnWorkAs
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of ReadConnection1Values: combo indexes are stored back as the connection's mode and
    ''' work-as values.
    ''' </summary>
    Private Sub WritteConnection1Values()
        Connection1.ComPort = cboPort1.Text
        Connection1.ConnectionMode = cboConnectionMode.SelectedIndex
        Connection1.ConnWorkAs = cboConn1WorkAs.SelectedIndex
    End Sub

    ''' <summary>
    ''' Processes the first modem's inbox and only runs while Connection1 is connected. Only the
    ''' ModemGSMAT mode is handled; other modes do nothing.
    ''' </summary>
    Private Sub ReadSmsPhoneMemory()
        If Not Connection1.Connected Then Exit Sub
        LinklblReReadPhoneSms.Enabled = False

        With lvwAppMessages.Items.Insert(0, Date.Now)
            With .SubItems.Add("Reading messages from phone memory") : End With
        End With
        Try
            Dim objMessage As mCore.Message
            Dim objNotSentSMS As NotSentSMS
            Dim strResponseText As String

            Select Case cboConnectionMode.SelectedIndex
                Case clsConnection1.SMSConnectionMode.ModemGSMAT
                    objATmodem.Inbox.Refresh()
                    If objATmodem.Inbox.HasMessages Then
                        For Each objMessage In objATmodem.Inbox
                            ' In parking mode, each message is queued in NotSentSmsArray as data
                            ' text and deleted from the phone. The parked count is shown in
                            ' sbpParked.
                            If SMS.Parking Then
                                objNotSentSMS.PhoneNumber = objMessage.Phone
                                objNotSentSMS.Text = objMessage.Text
                                objNotSentSMS.TextType = SmsTextType.DataText
                                NotSentSmsArray.Add(objNotSentSMS)
                                sbpParked.Text = NotSentSmsArray.Count
                                objMessage.Delete()
                            Else
                                SMS.SmsOtherEndAddress = objMessage.Phone
                                SMS.SmsText = objMessage.Text
                                ' Otherwise the reply from SMSSendData replaces SmsText while
                                ' SmsOtherEndAddress still holds the sender. The message is
                                ' deleted, and SendSMS then sends the reply back to the sender as
                                ' a single message.
                                strResponseText = SMSSendData(SMS.SmsOtherEndAddress, SMS.SmsText)
                                SMS.SmsText = strResponseText
                                SMS.TextType = clsSMS.SMSTextType.DataText

                                objMessage.Delete()
                                SendSMS(1, 1)
                            End If
                        Next
                    End If

            End Select
        Catch
            modErrorCatcher.ErrorLogger("frmSMSReceiver_ReadSmsPhoneMemory", Err)
        Finally
            LinklblReReadPhoneSms.Enabled = True
        End Try
    End Sub

#End Region

#Region "Port2 Management"

    Private Sub btnConnect2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConnect2.Click
        Call Phone2Connect()
    End Sub

    Private Sub btnDisconnect2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisconnect2.Click
        Call Phone2Disconnect()
    End Sub

    ''' <summary>
    ''' Same status read as ReadAtInfo for the second modem. The service-centre address is read
    ''' after the Try, so an error there reaches the caller. It is written into the same
    ''' txtSCAddress box the first modem uses.
    ''' </summary>
    Private Sub ReadAtInfo2()
        LinklblAtReadInfo2.Enabled = False
        Try
            lblAtName2.Text = objATmodem2.Manufacturer           'Getting modem manufacture name
            lblAtSignal2.Text = CStr(objATmodem2.SignalStrength) & "%"
            lblAtBattery2.Text = CStr(objATmodem2.BatteryLevel) & "%"

            ' Same index mapping as the first modem: signal images 0 to 5, battery images offset
            ' by six.
            pboATSignal2.Image = ImageListSignal.Images(objATmodem2.SignalStrength \ 20)
            pboAtBatteryLevel2.Image = ImageListSignal.Images((objATmodem2.BatteryLevel \ 20) + 6)

            Select Case objATmodem2.Manufacturer
                Case "Nokia"
                    lblAtModel2.Text = objATmodem2.Model.Substring(InStr(objATmodem2.Model, " "))
                Case "Sony Ericsson"
                    lblAtModel2.Text = objATmodem2.Model.Substring(InStr(objATmodem2.Model, " "))
                Case Else
                    lblAtModel2.Text = objATmodem2.Model
            End Select
            pboAtPhonePic2.BackgroundImage = ImageListPhonePic.Images(lblAtName2.Text & " " & lblAtModel2.Text)
            If pboAtPhonePic2.BackgroundImage Is Nothing Then
                pboAtPhonePic2.BackgroundImage = ImageListPhonePic.Images("Unknown")
            End If
        Catch
            modErrorCatcher.ErrorLogger("frmSMSReceiver_ReadAtInfo2", Err)
        End Try
        txtSCAddress.Text = objATmodem2.SMSC
        LinklblAtReadInfo2.Enabled = True
    End Sub

#End Region

#End Region

End Class
