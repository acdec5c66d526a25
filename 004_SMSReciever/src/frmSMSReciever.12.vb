Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports SMS_COMAPILib
Imports mCoreLib


Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "SMS functions"
    '------------------------------------------------------------------------------
    ' Function: fboolAdminControl
    ' Loads an updates Db Tables when neccessary, from a sms
    ' Input: SMS Text
    ' Output: boolean
    ' Date: 03.Nov.2006
    '------------------------------------------------------------------------------
    Private Function fboolAdminControl(ByVal strSmsText As String) As Boolean
        ' The function returns True whenever the first word matches a row in tblAdminControl. That
        ' holds even if the database command then fails or the Action value has no case below.
        ' False means the keyword was unknown, could not be taken from the text, or its bracketed
        ' arguments could not be parsed. A command message is a keyword, a space, then each
        ' argument wrapped in angle brackets.
        Dim adminAction As Integer
        Dim sCmd As OleDb.OleDbCommand '   Starts with AC (Admin Control)
        Dim sqlSMSCtrl As String
        Dim strAdminControl As String

        Dim iOpen As Integer

        Dim nSmsRSIndex As Integer

        Dim strSmsRecieve As String
        Dim strSmsSend As String
        Dim strTelNo As String
        Dim strName As String
        Dim bAuthorized As Boolean

        Dim bSMS2Meny As Boolean
        Dim strTelNo2 As String

        'Split the SMS message to base functionality
        Try
            ' The keyword is everything before the first space. With no space, InStr returns 0,
            ' Mid gets a length of -1 and throws, so a message such as "AC07<123>" is rejected
            ' here before any database work.
            strAdminControl = Mid(strSmsText, 1, InStr(strSmsText, " ") - 1)
        Catch ex As Exception
            Return False
        End Try

        ' A failed Open is only logged, and processing goes on. Opening a connection that is
        ' already open also throws and lands here, which leaves it open for the commands below.
        Try
            sqlConn.Open()
        Catch Ex As Exception
            ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
        End Try

        ' OleDb binds positional ? markers, so the parameter names given to AddWithValue are
        ' ignored and only the order of the calls decides which value goes where.
        sqlSMSCtrl = "SELECT Action" & _
             " FROM tblAdminControl" & _
             " WHERE SmsStartText = ?"

        sCmd = New OleDb.OleDbCommand(sqlSMSCtrl, sqlConn)
        sCmd.CommandType = CommandType.Text
        sCmd.Parameters.AddWithValue("@SmsStartText", strAdminControl)

        ' adapterAdminCtrl and dsAdminCtrl are form-level and reused for every message. Clear
        ' empties the previous lookup, because Fill would otherwise add new rows to the old ones
        ' and Rows(0) could belong to an earlier message.
        adapterAdminCtrl.SelectCommand = sCmd
        dsAdminCtrl.Clear()
        adapterAdminCtrl.Fill(dsAdminCtrl)

        ' Only the first matching row is used. Its Action value is turned into text and then
        ' implicitly converted to Integer, so 0 picks the AC01 branch, 1 picks AC02 and so on. A
        ' numeric value with no Case does nothing and still returns True.
        If dsAdminCtrl.Tables(0).Rows.Count > 0 Then
            adminAction = dsAdminCtrl.Tables(0).Rows(0)(0).ToString
            Select Case adminAction
                Case 0 'AC01 - INSERT
                    '   AC01<Recieved SMS><Reply SMS>
                    If Me.DatabaseConnection.Type = framework.Provider.OleDb Then
                        ' Parsing, traced for "AC01 <Hi><Hello>": the first "<" is at 6, so the
                        ' start is 7, and the first ">" is at 9, giving Mid(s, 7, 2) = "Hi". The
                        ' second search starts at 7, finds "<" at 10 (start 11) and ">" at 16,
                        ' giving Mid(s, 11, 5) = "Hello". A missing ">" makes InStr return 0, so
                        ' the length is negative and Mid throws; the connection is then closed and
                        ' False returned.
                        Try
                            nSmsRSIndex = InStr(strSmsText, "<") + 1
                            iOpen = InStr(strSmsText, ">")
                            strSmsRecieve = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                            nSmsRSIndex = InStr(nSmsRSIndex, strSmsText, "<") + 1
                            iOpen = InStr(nSmsRSIndex, strSmsText, ">")
                            strSmsSend = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                        Catch Ex As Exception
                            sqlConn.Close()
                            Return False
                        End Try

                        ' The received text binds to the first ? and the reply text to the second,
                        ' matching the column list.
                        Dim sqlSMSRS As String = "INSERT INTO tblSMSRS (SMSRecieve, SMSSend)" & _
                                                 " VALUES (?, ?)"

                        Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                        sCmdRS.CommandType = CommandType.Text
                        sCmdRS.Parameters.AddWithValue("@SMSRecieve", strSmsRecieve)
                        sCmdRS.Parameters.AddWithValue("@SMSSend", strSmsSend)

                        ' A failed insert, for example on a connection that never opened, is only
                        ' logged. Execution then falls through to the shared Close and Return True
                        ' after the Select.
                        Try
                            sCmdRS.ExecuteNonQuery()
                        Catch Ex As Exception
                            sCmdRS.Cancel()
                            ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
                        End Try
                    Else
                        ' The tblSMSRS commands (AC01 to AC03) run only when the connection's
                        ' provider type is OleDb. Any other provider closes the connection and
                        ' returns False without touching the table.
                        sqlConn.Close()
                        Return False
                    End If
                Case 1 'AC02 - UPDATE
                    '   AC02<Recieved SMS><Reply SMS>
                    If Me.DatabaseConnection.Type = framework.Provider.OleDb Then
                        Try
                            nSmsRSIndex = InStr(strSmsText, "<") + 1
                            iOpen = InStr(strSmsText, ">")
                            strSmsRecieve = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                            nSmsRSIndex = InStr(nSmsRSIndex, strSmsText, "<") + 1
                            iOpen = InStr(nSmsRSIndex, strSmsText, ">")
                            strSmsSend = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                        Catch Ex As Exception
                            sqlConn.Close()
                            Return False
                        End Try

                        ' The reply value is added first because the SET marker comes before the
                        ' WHERE marker. Swapping the two AddWithValue calls would match rows on
                        ' the reply text instead. Every row with that received text is updated,
                        ' and no match still returns True.
                        Dim sqlSMSRS As String = "UPDATE tblSMSRS SET SMSSend = ?" & _
                                                 " WHERE (SMSRecieve = ?)"

                        Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                        sCmdRS.CommandType = CommandType.Text
                        sCmdRS.Parameters.AddWithValue("@SMSSend", strSmsSend)
                        sCmdRS.Parameters.AddWithValue("@SMSRecieve", strSmsRecieve)

                        Try
                            sCmdRS.ExecuteNonQuery()
                        Catch Ex As Exception
                            sCmdRS.Cancel()
                            ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
                        End Try
                    Else
                        sqlConn.Close()
                        Return False
                    End If
                Case 2 'AC03 - DELETE
                    '   AC03<Recieved SMS>
                    If Me.DatabaseConnection.Type = framework.Provider.OleDb Then
                        Try
                            nSmsRSIndex = InStr(strSmsText, "<") + 1
                            iOpen = InStr(strSmsText, ">")
                            strSmsRecieve = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                        Catch Ex As Exception
                            sqlConn.Close()
                            Return False
                        End Try

                        ' Only the first bracketed argument is read, and any later brackets are
                        ' ignored. Every row with that received text is removed.
                        Dim sqlSMSRS As String = "DELETE FROM tblSMSRS" & _
                                                 " WHERE (SMSRecieve = ?)"

                        Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                        sCmdRS.CommandType = CommandType.Text
                        sCmdRS.Parameters.AddWithValue("@SMSRecieve", strSmsRecieve)

                        Try
                            sCmdRS.ExecuteNonQuery()
                        Catch Ex As Exception
                            sCmdRS.Cancel()
                            ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
                        End Try
                    Else
                        sqlConn.Close()
                        Return False
                    End If
                ' Cases 3 to 6 work on tblSMSTelNo and, unlike cases 0 to 2, run whatever the
                ' connection's provider type is. This insert supplies only TelNo and Name.
                Case 3 'AC04 - ADD USER
                    '   AC04<TelNo><Name>
                    Try
                        nSmsRSIndex = InStr(strSmsText, "<") + 1
                        iOpen = InStr(strSmsText, ">")
                        strTelNo = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                        nSmsRSIndex = InStr(nSmsRSIndex, strSmsText, "<") + 1
                        iOpen = InStr(nSmsRSIndex, strSmsText, ">")
                        strName = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                    Catch Ex As Exception
                        sqlConn.Close()
                        Return False
                    End Try

                    Dim sqlSMSRS As String = "INSERT INTO tblSMSTelNo (TelNo, Name)" & _
                                             " VALUES (?, ?)"

                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    sCmdRS.Parameters.AddWithValue("@TelNo", strTelNo)
                    sCmdRS.Parameters.AddWithValue("@Name", strName)

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
                    End Try
                Case 4 'AC05 - UPDATE AUTHORIZATION
                    '   AC05<TelNo><True/False>    Change Authorization to YES or NO
                    Try
                        nSmsRSIndex = InStr(strSmsText, "<") + 1
                        iOpen = InStr(strSmsText, ">")
                        strTelNo = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                        nSmsRSIndex = InStr(nSmsRSIndex, strSmsText, "<") + 1
                        iOpen = InStr(nSmsRSIndex, strSmsText, ">")
                        ' Assigning the text to a Boolean uses VB string conversion. "True" or
                        ' "False" in any letter case is accepted, and so is a number, where
                        ' non-zero means True. Any other text throws, and the Catch closes the
                        ' connection and returns False.
                        bAuthorized = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                    Catch Ex As Exception
                        sqlConn.Close()
                        Return False
                    End Try

                    Dim sqlSMSRS As String = "UPDATE tblSMSTelNo" & _
                                             " SET Authorized = ?" & _
                                             " WHERE (TelNo = ?)"

                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    sCmdRS.Parameters.AddWithValue("@Authorized", bAuthorized)
                    sCmdRS.Parameters.AddWithValue("@TelNo", strTelNo)

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
                    End Try
                ' Same layout as case 4, but the flag goes to SMS2Meny. It uses its own locals,
                ' strTelNo2 and bSMS2Meny.
                Case 5 'AC06 - UPDATE SMS2MENY
                    '   AC06<TelNo><True/False>    Change SMS2Meny to YES or NO

                    Try
                        nSmsRSIndex = InStr(strSmsText, "<") + 1
                        iOpen = InStr(strSmsText, ">")
                        strTelNo2 = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                        nSmsRSIndex = InStr(nSmsRSIndex, strSmsText, "<") + 1
                        iOpen = InStr(nSmsRSIndex, strSmsText, ">")
                        bSMS2Meny = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                    Catch Ex As Exception
                        sqlConn.Close()
                        Return False
                    End Try

                    Dim sqlSMSRS As String = "UPDATE tblSMSTelNo" & _
                                             " SET SMS2Meny = ?" & _
                                             " WHERE (TelNo = ?)"

                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    sCmdRS.Parameters.AddWithValue("@SMS2Meny", bSMS2Meny)
                    sCmdRS.Parameters.AddWithValue("@TelNo", strTelNo2)

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
                    End Try
                ' Deletes every tblSMSTelNo row with the bracketed number. An unknown number
                ' affects no rows and still returns True.
                Case 6 'AC07 - DELETE USER
                    '   AC07<TelNo>
                    Try
                        nSmsRSIndex = InStr(strSmsText, "<") + 1
                        iOpen = InStr(strSmsText, ">")
                        strTelNo = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                    Catch Ex As Exception
                        sqlConn.Close()
                        Return False
                    End Try

                    Dim sqlSMSRS As String = "DELETE FROM tblSMSTelNo" & _
                                            " WHERE (TelNo = ?)"

                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    sCmdRS.Parameters.AddWithValue("@TelNo", strTelNo)

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
                    End Try
            End Select
            ' This one Close and Return True serves every case whose parsing succeeded, including
            ' those whose command failed and was only logged.
            sqlConn.Close()
            Return True
        End If
        sqlConn.Close()
        ' Reached when the lookup returned no row for the keyword. The connection is closed and
        ' False tells the caller the text was not an admin command.
        Return False
    End Function

    '------------------------------------------------------------------------------
    ' Function: fboolUserControl
    ' Loads an updates Db Tables when neccessary, from a sms
    ' Input: SMS Text, SMS PhoneNumber
    ' Output: boolean
    ' Date: 06.Nov.2006
    '------------------------------------------------------------------------------
    Private Function fboolUserControl(ByVal strSmsText As String, ByVal strSmsPhoneNumber As String) As Boolean
        ' Works like fboolAdminControl, but looks the keyword up in tblUsersControl. Every command
        ' is keyed on the sender's own phone number, not on text in the message, so a sender can
        ' only change the tblSMSTelNo row with their own number. Returns True once the keyword is
        ' known and any argument parsed, whatever the command's outcome.
        Dim UserAction As Integer
        Dim sCmd As OleDb.OleDbCommand 'Starts with UC (User Control)
        Dim sqlSMSCtrl As String
        Dim strAdminControl As String

        Dim iOpen As Integer

        Dim nSmsRSIndex As Integer

        Dim strName As String
        Dim bSMS2Meny As Boolean

        'All messages sent from mobile have to start with UC
        Try
            ' Appending a space lets a bare keyword work. For "UC04", InStr("UC04 ", " ") is 5, so
            ' Mid(s, 1, 4) returns "UC04". This lets UC04, which takes no argument, be sent alone.
            strAdminControl = Mid(strSmsText, 1, InStr(strSmsText & " ", " ") - 1)
        Catch ex As Exception
            Return False
        End Try

        ' As in the admin path, a failed Open is logged and processing continues.
        Try
            sqlConn.Open()
        Catch Ex As Exception
            ErrorLogger("frmSMSReceiver_fboolAdminControl", Err)
        End Try

        sqlSMSCtrl = "SELECT Action" & _
             " FROM tblUsersControl" & _
             " WHERE SmsStartText = ?"

        sCmd = New OleDb.OleDbCommand(sqlSMSCtrl, sqlConn)
        sCmd.CommandType = CommandType.Text
        sCmd.Parameters.AddWithValue("@SmsStartText", strAdminControl)

        ' adapterUserCtrl and dsUserCtrl persist across calls. Clear stops rows from an earlier
        ' lookup from surviving this Fill.
        adapterUserCtrl.SelectCommand = sCmd
        dsUserCtrl.Clear()
        adapterUserCtrl.Fill(dsUserCtrl)

        ' Action values 0 to 3 map to UC01 to UC04. Other numeric values fall through and still
        ' return True.
        If dsUserCtrl.Tables(0).Rows.Count > 0 Then
            UserAction = dsUserCtrl.Tables(0).Rows(0)(0).ToString
            Select Case UserAction
                Case 0 'UC01 - SIGN UP (ADD NEW USER DATA)
                    '   UC01<Name>
                    Try
                        nSmsRSIndex = InStr(strSmsText, "<") + 1
                        iOpen = InStr(strSmsText, ">")
                        strName = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                    Catch Ex As Exception
                        sqlConn.Close()
                        Return False
                    End Try

                    Dim sqlSMSRS As String = "INSERT INTO tblSMSTelNo (TelNo, Name)" & _
                                             " VALUES (?, ?)"

                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    ' If(..., "") turns a Nothing sender number into an empty string, so the
                    ' parameter always carries a value. TelNo binds before Name, matching the
                    ' column list.
                    sCmdRS.Parameters.AddWithValue("@TelNo", If(strSmsPhoneNumber, ""))
                    sCmdRS.Parameters.AddWithValue("@Name", strName)

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolUserControl", Err)
                    End Try
                Case 1 'UC02 - EDIT USER DATA (NAME)
                    '   UC02<Name>
                    Try
                        nSmsRSIndex = InStr(strSmsText, "<") + 1
                        iOpen = InStr(strSmsText, ">")
                        strName = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                    Catch Ex As Exception
                        sqlConn.Close()
                        Return False
                    End Try

                    ' Renames every row with the sender's number. A sender with no row yet changes
                    ' nothing and still gets True.
                    Dim sqlSMSRS As String = "UPDATE tblSMSTelNo" & _
                                             " SET Name = ?" & _
                                             " WHERE (TelNo = ?)"

                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    sCmdRS.Parameters.AddWithValue("@Name", strName)
                    sCmdRS.Parameters.AddWithValue("@TelNo", If(strSmsPhoneNumber, ""))

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolUserControl", Err)
                    End Try
                Case 2 'UC03 - EDIT USER DATA (SMS2Meny ENABLE/DISABLE)
                    '   UC03<true/false>
                    Try
                        nSmsRSIndex = InStr(strSmsText, "<") + 1
                        iOpen = InStr(strSmsText, ">")
                        ' Same Boolean conversion as AC05: True/False text or a number is
                        ' accepted. Any other text throws, and the function returns False.
                        bSMS2Meny = Mid(strSmsText, nSmsRSIndex, iOpen - nSmsRSIndex)
                    Catch Ex As Exception
                        sqlConn.Close()
                        Return False
                    End Try

                    Dim sqlSMSRS As String = "UPDATE tblSMSTelNo" & _
                                             " SET SMS2Meny = ?" & _
                                             " WHERE (TelNo = ?)"

                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    sCmdRS.Parameters.AddWithValue("@SMS2Meny", bSMS2Meny)
                    sCmdRS.Parameters.AddWithValue("@TelNo", If(strSmsPhoneNumber, ""))

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolUserControl", Err)
                    End Try
                Case 3 'UC04 - DELETE USER FROM tblSMSTelNo
                    '   UC04
                    Dim sqlSMSRS As String = "DELETE FROM tblSMSTelNo" & _
                                             " WHERE (TelNo = ?)"

                    ' No argument is parsed, so any text after UC04 is ignored and the rows with
                    ' the sender's number are deleted.
                    Dim sCmdRS As New OleDb.OleDbCommand(sqlSMSRS, sqlConn)
                    sCmdRS.CommandType = CommandType.Text
                    sCmdRS.Parameters.AddWithValue("@TelNo", If(strSmsPhoneNumber, ""))

                    Try
                        sCmdRS.ExecuteNonQuery()
                    Catch Ex As Exception
                        sCmdRS.Cancel()
                        ErrorLogger("frmSMSReceiver_fboolUserControl", Err)
                    End Try
            End Select
            ' Shared exit for all user cases that got past parsing, whether or not their command
            ' succeeded.
            sqlConn.Close()
            Return True
        End If
        sqlConn.Close()
        Return False
    End Function

#End Region

#Region "Modem/GSM data procedures"
    ''' <summary>
    ''' Adds one row at index 0 of lvwAppMessages, so the newest error is listed first. The item
    ''' text is the current time and the sub-item is the message. Codes with no Case, such as 5 or
    ''' 21, get the generic text from Case Else.
    ''' </summary>
    Private Sub MobileError(ByVal ErrorCode As Integer)
        Select Case ErrorCode
            Case 1 'No port
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'Winsock is not initialized!'")
            Case 2 '- No Irda
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'IrDA is not installed!'")
            Case 3 'No active port
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'No active IrDA-devices!'")
            Case 4 '- No right drivers
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'IrDA connection error!'")
            Case 10 'No phone or incorrect, no response or etc
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'No phone on DLR-3 cable!'")
            Case 11 'Port is busy
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'Com port is busy!'")
            Case 12 'Port not exist in system
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'Com port doesn't exist in the system!'")
            Case 13 'No phone or incorrect, no response or etc
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'No phone attached to port!'")
            Case 20 'Unknown error
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(": Connection Error:'Unknown error!'")
            ' Codes above 1000 show Err.Description, which is whatever error the VB Err object
            ' holds when this runs. It is not text derived from ErrorCode.
            Case Is > 1000 'Unknown error
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add(Err.Description)
            Case Else
                lvwAppMessages.Items.Insert(0, Date.Now).SubItems.Add("'Unknown error!'")
        End Select
    End Sub

    ''' <summary>
    ''' Appends one row to tblSMSdata per call. MessageType is stored as its decimal text through
    ''' CStr. The timestamp is the moment of logging, not a time carried by the message.
    ''' </summary>
    Private Sub UpdateSMSdata(ByVal MessageType As Short, ByVal strMessageFrom As String, ByVal strMessageText As String)
        Dim sCmd As OleDb.OleDbCommand
        Dim strDate As String

        'Replace character if it is inside the messageText
        If InStr(strMessageText, "|") > 0 Then
            ' ReplaceIfCharExists is called only when a "|" is present. A Nothing text gives InStr
            ' 0 and skips it, and is turned into an empty string below.
            strMessageText = ReplaceIfCharExists(strMessageText)
        End If

        ' Formatted as day.month.year with a 24-hour clock and passed as a string, not as a
        ' DateTime.
        strDate = Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss")
        'Define SQL and open SQL
        Try
            sqlConn.Open()

            Dim sSQL As String = "INSERT INTO tblSMSdata (MessageDateTime,MessageType, MessageFromTo, MessageText)" & _
                                  " VALUES (?, ?, ?, ?)"

            sCmd = New OleDb.OleDbCommand(sSQL, sqlConn)
            sCmd.CommandType = CommandType.Text
            ' The four values bind in the column order of the INSERT. If(..., "") replaces Nothing
            ' with an empty string for the sender and the text.
            sCmd.Parameters.AddWithValue("@MessageDateTime", strDate)
            sCmd.Parameters.AddWithValue("@MessageType", CStr(MessageType))
            sCmd.Parameters.AddWithValue("@MessageFromTo", If(strMessageFrom, ""))
            sCmd.Parameters.AddWithValue("@MessageText", If(strMessageText, ""))
            sCmd.ExecuteNonQuery()
        Catch ex As Exception
            ErrorLogger("frmSMSReceiver_UpdateSMSdata", Err)
        Finally
            ' Finally closes the connection whether Open, the insert or nothing failed, so the
            ' next caller that opens sqlConn finds it closed.
            sqlConn.Close()
        End Try

    End Sub
#End Region

#Region "Mail Receiving"

    ''' <summary>
    ''' Each tick runs NewMailCheck. The method has no Handles clause, so it only runs when it has
    ''' been attached with AddHandler.
    ''' </summary>
    Private Sub tMailCheck_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        NewMailCheck()
    End Sub

#End Region


End Class
