' Receiving: SMS and e-mail answered by the rules, parking, commands, scheduled messages.
<Collection("Program")>
Public Class ReceivingTests
    Implements IDisposable

    Private Const Port As String = "COM17"
    Private main As frmSMSReciever

    ''' <summary>
    ''' Clears the port's modem folders, then starts the server, keeping the form in main so Dispose
    ''' can close it.
    ''' </summary>
    Private Function Start(Optional ByVal port As String = "COM17") As frmSMSReciever
        ClearModem(port)
        main = StartServer(port)
        Return main
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Tests that never start a server leave main as Nothing.
        If main Is Nothing Then Return
        CType(Field(main, "tMailCheck"), Timers.Timer).Interval = Integer.MaxValue ' let ticks already queued run out first
        Settle(0.5)
        main.Close()
        ' Admins_list.txt is written by the admin tests and removed here so later tests start
        ' without an admin.
        File.Delete(Path.Combine(Folder, "Admins_list.txt"))
    End Sub

    Private Shared Sub AddPrice()
        ' The requests arrive as "PRICE", "price" and "Opening hours", so these lookups ignore
        ' case.
        Query("INSERT INTO tblSMSRS (SMSRecieve, SMSSend) VALUES ('Price', 'Ten euro'), ('opening hours', '9 to 5')")
    End Sub

    <Theory>
    <InlineData(clsSMS.SMSSendType.Allways, "111: " & Prefix & "Ten euro|111: " & Prefix & "Data Not found!")>
    <InlineData(clsSMS.SMSSendType.Never, "")>
    <InlineData(clsSMS.SMSSendType.WhenDataFound, "111: " & Prefix & "Ten euro")>
    Public Sub KnownRequestGetsItsReplyUnknownIsLoggedAsInfoAndAnsweredBySendType(ByVal sendType As clsSMS.SMSSendType, ByVal replies As String)
        FreshStart()
        ' The server started below is expected to work with this send type.
        Dim settings As New clsSMS() With {.SendType = sendType}
        AddPrice()
        Start()
        Receive(Port, "111", "PRICE")
        Receive(Port, "111", "no such thing")
        ' Once the unknown request reaches the info monitor, Settle lets any replies finish before
        ' the outbox is compared.
        Assert.True(WaitFor(Function() main.lvwInfoMonitor.Items.Count = 1))
        Settle()
        Assert.Equal(replies, String.Join("|", Sent(Port)))
        Assert.Equal("no such thing", main.lvwInfoMonitor.Items(0).SubItems(2).Text)
        Assert.Equal(2, Query("SELECT * FROM tblSMSdata WHERE MessageType = 1").Rows.Count)
        ' Both requests are logged as received (type 1), and only the unknown one is also logged
        ' as type 3.
        Assert.Equal(1, Query("SELECT * FROM tblSMSdata WHERE MessageType = 3 AND MessageText = 'no such thing'").Rows.Count)
        Assert.Equal("2", main.sbpReceived.Text)
    End Sub

    <Theory>
    <InlineData(True, "222", "Ten euro", 1)>
    <InlineData(True, "333", "No credits left!", 2)>
    <InlineData(True, "999", "User not registered!", 2)>
    <InlineData(False, "999", "User not registered!", 2)>
    <InlineData(False, "333", "Authorization failure!", 2)>
    Public Sub CreditsAndAuthorisationDecideTheReply(ByVal credits As Boolean, ByVal phone As String, ByVal reply As String, ByVal creditsLeft As Integer)
        FreshStart()
        ' Each case uses either credits or authorization, never both.
        Dim settings As New clsSMS() With {.CreditsRequired = credits, .AuthorizationRequired = Not credits}
        AddPrice()
        ' 222 is authorized with 2 credits, and 333 has neither authorization nor credits.
        Query("INSERT INTO tblSMSTelNo (TelNo, Authorized, Credits) VALUES ('222', 1, 2), ('333', 0, 0)")
        Start()
        Receive(Port, phone, "price")
        Assert.True(WaitFor(Function() Sent(Port).Count = 1))
        Assert.Equal(phone & ": " & Prefix & reply, Sent(Port)(0))
        ' 222's balance drops from 2 to 1 only when 222 is answered. Every other case leaves it at
        ' 2.
        Assert.Equal(creditsLeft, CInt(Query("SELECT Credits FROM tblSMSTelNo WHERE TelNo = '222'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub AdminAndUserCommandsChangeTheTablesWithoutReplyOtherTextsGetDataReplies()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Admins_list.txt"), "444" & vbCrLf)
        ' Admin control is turned on through an encrypted registry value, and 444 is made an admin
        ' by the list file.
        Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\AdminCtrl").SetValue("Enabled", PrivateKey.Encrypt("True"))
        Query("INSERT INTO tblAdminControl (SmsStartText, Action) VALUES ('RSADD', 0), ('PNADD', 3)")
        Query("INSERT INTO tblUsersControl (SmsStartText, Action) VALUES ('JOIN', 0), ('QUIT', 3)")
        AddPrice()
        Start()
        Using t As Timer = AnswerDialogs(Sub(f)
                                             Dim users As frmUserCtrl = TryCast(f, frmUserCtrl)
                                             If users Is Nothing Then Return
                                             users.chkEnabled.Checked = True
                                             users.btnSave.PerformClick()
                                         End Sub)
            ' User commands are enabled through the dialog before any message arrives.
            main.btnUserControl.PerformClick()
        End Using
        Receive(Port, "444", "RSADD <Menu><Soup of the day>")
        Receive(Port, "444", "PNADD <555><Ann>")
        Receive(Port, "666", "join <Bob>")
        Receive(Port, "666", "QUIT")
        ' A bare RSADD without arguments changes nothing and gets "Data Not found!", while the two
        ' command lines before it get no reply.
        Receive(Port, "444", "RSADD")
        Receive(Port, "444", "Opening hours")
        Assert.True(WaitFor(Function() Sent(Port).Count = 2))
        Settle()
        Assert.Equal("444: " & Prefix & "Data Not found!|444: " & Prefix & "9 to 5", String.Join("|", Sent(Port)))
        Assert.Equal("Soup of the day", Query("SELECT SMSSend FROM tblSMSRS WHERE SMSRecieve = 'Menu'").Rows(0)(0))
        ' SQLite "||" concatenation. Only 555 Ann remains, because QUIT removed the contact JOIN
        ' added for 666.
        Assert.Equal("555 Ann", String.Join("|", Query("SELECT TelNo || ' ' || Name FROM tblSMSTelNo ORDER BY TelNo").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
        Assert.Equal("2", main.sbpAdmin.Text)
        Assert.Equal("2", main.sbpUser.Text)
    End Sub

    <Fact>
    Public Sub ParkedMessagesWaitForTheTimerAndTheMenusEmptyQueueCountersAndMonitors()
        FreshStart()
        Dim settings As New clsSMS() With {.Parking = True}
        AddPrice()
        Start()
        ' A one-minute interval holds parked messages, so the test can count and delete them
        ' before they are sent.
        main.tNotSentSms.Interval = 60000
        Receive(Port, "110", "price")
        Assert.True(WaitFor(Function() main.sbpParked.Text = "1"))
        main.mnuParkedSMSDel.PerformClick()
        Assert.Equal("0", main.sbpParked.Text)
        Receive(Port, "111", "price")
        Receive(Port, "112", "opening hours")
        Assert.True(WaitFor(Function() main.sbpParked.Text = "2"))
        Settle()
        Assert.Empty(Sent(Port))
        ' Shortening the interval releases the parked messages, which are answered in arrival
        ' order.
        main.tNotSentSms.Interval = 100
        Assert.True(WaitFor(Function() Sent(Port).Count = 2))
        Assert.Equal("111: " & Prefix & "Ten euro|112: " & Prefix & "9 to 5", String.Join("|", Sent(Port)))
        Assert.Equal("0", main.sbpParked.Text)
        ' With send type Never every parked message is still looked up, and none is answered.
        main.cboSendType.SelectedIndex = clsSMS.SMSSendType.Never
        main.tNotSentSms.Interval = 60000
        Receive(Port, "113", "no such thing")
        Receive(Port, "114", "nothing here")
        Assert.True(WaitFor(Function() main.sbpParked.Text = "2"))
        main.tNotSentSms.Interval = 100
        Assert.True(WaitFor(Function() main.lvwInfoMonitor.Items.Count = 2))
        ' The two unknown texts reach the info monitor and leave the queue, but the sent count
        ' stays at 2.
        Assert.Equal("0", main.sbpParked.Text)
        Assert.Equal(2, Sent(Port).Count)

        main.mnuResetCounterReceived.PerformClick()
        ' Resetting the received counter leaves the sent count, and resetting all clears it as
        ' well.
        Assert.Equal("0|2", main.sbpReceived.Text & "|" & main.sbpSent.Text)
        main.mnuResetCounterAll.PerformClick()
        Assert.Equal("0", main.sbpSent.Text)
        Dim rows As Integer = main.lvwServerMonitor.Items.Count
        main.lvwServerMonitor.Items(0).Selected = True
        main.mnuServerRemoveSel.PerformClick()
        Assert.Equal(rows - 1, main.lvwServerMonitor.Items.Count)
        main.mnuAppRemoveAll.PerformClick()
        Assert.Empty(main.lvwAppMessages.Items)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ReadFromPhoneAnswersTheMessagesInMemoryAndDeletesThem(ByVal onConnect As Boolean)
        FreshStart()
        ' Stored as a plain Boolean, unlike the encrypted Enabled values.
        Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options").SetValue("ReadSmsPhoneMemory", onConnect) ' as Options writes it
        AddPrice()
        ClearModem(Port)
        ' The message sits in the modem's inbox before the server starts, standing for a message
        ' in phone memory.
        Receive(Port, "111", "price")
        main = StartServer(Port)
        Settle()
        Assert.Equal(onConnect, Sent(Port).Count = 1)
        ' Without reading on connect, clicking the link reads the messages and answers them.
        If Not onConnect Then Raise(main.LinklblReReadPhoneSms, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.Equal("111: " & Prefix & "Ten euro", String.Join("|", Sent(Port)))
        ' The answered message is deleted from the inbox.
        Assert.Empty(Directory.GetFiles(ModemDir(Port, "Inbox")))
    End Sub

    <Fact>
    Public Sub DueScheduledMessagesAreSentAsTheyStandOrLookedUpAndRemoved()
        FreshStart()
        Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Timer").SetValue("Enabled", PrivateKey.Encrypt("True"))
        AddPrice()
        ' Two rows are already due and one is an hour away. SendOriginalText 0 sends "Hello" as it
        ' is, and 1 looks up "price" and sends "Ten euro".
        Query("INSERT INTO tblSMSTimer (DateTime, PhoneNumber, SmsText, SendOriginalText) VALUES (@p0, '111', 'Hello', 0), (@p1, '112', 'price', 1), (@p2, '113', 'Later', 0)",
              Date.Now.AddMinutes(-2), Date.Now.AddMinutes(-1), Date.Now.AddHours(1))
        Start()
        Assert.True(WaitFor(Function() Sent(Port).Count = 2))
        Assert.Equal("111: " & Prefix & "Hello|112: " & Prefix & "Ten euro", String.Join("|", Sent(Port)))
        ' Sent rows are removed, and the future one stays.
        Assert.Equal("Later", Query("SELECT SmsText FROM tblSMSTimer").Rows.Cast(Of DataRow)().Single()(0))
    End Sub

    <Theory>
    <InlineData(False, "To: ann@example.com", "Ten euro")>
    <InlineData(True, "To: boss@example.com", "Question:price")>
    Public Sub EMailIsAnsweredOrForwardedAndAdminMailChangesTheTables(ByVal forwarding As Boolean, ByVal recipient As String, ByVal text As String)
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Admins_list.txt"), "444" & vbCrLf)
        Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\AdminCtrl").SetValue("Enabled", PrivateKey.Encrypt("True"))
        Query("INSERT INTO tblAdminControl (SmsStartText, Action) VALUES ('RSADD', 0)")
        Query("INSERT INTO tblSMSTelNo (TelNo, Email) VALUES ('444', 'adm@example.com')")
        AddPrice()
        Using pop As New Pop3Server(), smtp As New SmtpServer()
            ' Ann asks for the price, and the second sender matches 444's e-mail, so its RSADD is
            ' run as an admin command.
            pop.Messages.Add("From: Ann <ann@example.com>" & vbCrLf & "Subject: Question" & vbCrLf & vbCrLf & "price" & vbCrLf)
            pop.Messages.Add("From: adm@example.com" & vbCrLf & "Subject: x" & vbCrLf & vbCrLf & "RSADD <Menu><Soup>" & vbCrLf)
            Dim c1 As New clsConnection1() With {.MailPop3Port = pop.Port, .MailTimerCheck = 300}
            Dim c2 As New clsConnection2() With {.MailSmtpServer = "127.0.0.1", .MailSmtpPort = smtp.Port, .MailFrom = "server@example.com", .MailForwarding = forwarding, .MailForwardAddress = "boss@example.com"}
            main = New frmSMSReciever()
            main.Show()
            main.cboConnectionMode.SelectedIndex = 0
            main.cboConn1WorkAs.SelectedIndex = 1
            main.cboPop3ServerName.Text = "127.0.0.1"
            main.txtPop3ServerUserName.Text = "server"
            main.txtPop3ServerPassword.Text = "pw"
            main.btnConnect.PerformClick()
            Assert.True(WaitFor(Function() smtp.Messages.Count = 1))
            Settle()
            ' Only one mail goes out: the admin mail changes the table without a reply. With
            ' forwarding, the question goes to the forward address as "subject:body".
            Assert.Equal(1, smtp.Messages.Count)
            Assert.Contains(recipient, smtp.Messages(0))
            Assert.Contains(Prefix & text, smtp.Messages(0))
            ' Both mails are removed from the POP3 server after reading.
            Assert.Empty(pop.Messages)
            Assert.Equal(1, Query("SELECT * FROM tblSMSRS WHERE SMSRecieve = 'Menu'").Rows.Count)
        End Using
    End Sub

End Class
