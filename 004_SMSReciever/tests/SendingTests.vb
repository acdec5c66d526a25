' Sending: both connections connect from the window, and Send sends by every route that runs here.
<Collection("Program")>
Public Class SendingTests

    ''' <summary>
    ''' Shows a fresh main window so that its load and control handlers run as they do on screen.
    ''' Each test closes the window it opens.
    ''' </summary>
    Private Shared Function Opened() As frmSMSReciever
        Dim main As New frmSMSReciever()
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Reads the message column (sub-item 1) of the top row of the application log. The tests
    ''' compare it with the newest log text, so they treat row 0 as the latest entry.
    ''' </summary>
    Private Shared Function LastAppMessage(ByVal main As frmSMSReciever) As String
        Return main.lvwAppMessages.Items(0).SubItems(1).Text
    End Function

    <Fact>
    Public Sub Connection1ModemShowsThePhonesInfoAndDisconnectClearsIt()
        FreshStart()
        Dim main As frmSMSReciever = Opened()
        ' Index 1 of the connection mode list picks the modem panel and hides the mail panel, as
        ' the two asserts that follow check.
        main.cboConnectionMode.SelectedIndex = 1
        Assert.True(main.panATcomm.Visible)
        Assert.False(main.panMail1.Visible)
        main.cboPort1.Text = "COM65"
        main.btnConnect.PerformClick()
        Assert.Equal("Opened connection1!", LastAppMessage(main))

        ' Disconnect clears the phone's name label and sets the signal label back to "0%", besides
        ' logging the close.
        main.btnDisconnect.PerformClick()
        Assert.Equal("", main.lblAtName.Text)
        Assert.Equal("0%", main.lblAtSignal.Text)
        Assert.Equal("Closed connection1!", LastAppMessage(main))
        main.Close()
    End Sub

    <Fact>
    Public Sub Connection1MailStoresTheWindowsServerAndItsTimerChecksThatServer()
        FreshStart()
        Using pop3 As New Pop3Server()
            ' One message is waiting on the test server. A mail check has taken it once the
            ' server's list is empty, which is what the WaitFor calls below poll for.
            pop3.Messages.Add("From: ann@example.com" & vbCrLf & "Subject: Hi" & vbCrLf & vbCrLf & "price" & vbCrLf)
            ' The POP3 port and a check interval of 100 are written through clsConnection1 before
            ' the window opens, so the connection made from the window uses this test server's
            ' port.
            Dim settings As New clsConnection1() With {.MailPop3Port = pop3.Port, .MailTimerCheck = 100}
            Dim main As frmSMSReciever = Opened()
            main.cboConnectionMode.SelectedIndex = 0
            Assert.True(main.panMail1.Visible)
            main.cboPop3ServerName.Text = "127.0.0.1"
            main.txtPop3ServerUserName.Text = "shop"
            main.txtPop3ServerPassword.Text = "secret"
            main.btnConnect.PerformClick()
            ' A new clsConnection1 reads back the server typed in the window, so connecting stores
            ' the window's values outside the form.
            Assert.Equal("127.0.0.1", New clsConnection1().MailPop3Server)
            Assert.Equal("Opened connection1!", LastAppMessage(main))

            ' The first check goes to the server typed in the window and takes its message.
            Assert.True(WaitFor(Function() pop3.Messages.Count = 0))
            ' A check that cannot log in is logged, and the next one takes the new message.
            pop3.Refuse = True
            ' The list is locked while adding because the server may be taking messages from it at
            ' the same time, during a timer check.
            SyncLock pop3.Messages
                pop3.Messages.Add("From: ann@example.com" & vbCrLf & vbCrLf & "price" & vbCrLf)
            End SyncLock
            ' With Refuse set the login fails; the window keeps its timer running and logs the
            ' not-configured message instead of stopping.
            Assert.True(WaitFor(Function() LastAppMessage(main) = "Connection not configured properly to receive emails!"))
            pop3.Refuse = False
            ' Once refusals stop, a later tick of the same timer logs in and takes the message, so
            ' one failed check does not end the polling.
            Assert.True(WaitFor(Function() pop3.Messages.Count = 0))

            main.btnDisconnect.PerformClick()
            ' Disconnect must also stop the mail check timer, otherwise checks would go on against
            ' the server after the connection is closed.
            Assert.False(CType(Field(main, "tMailCheck"), Timers.Timer).Enabled)
            Assert.Equal("Closed connection1!", LastAppMessage(main))
            main.Close()
            ' Started again, the window shows the user name the connection was made with.
            main = Opened()
            Assert.Equal("shop", main.txtPop3ServerUserName.Text)
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Connection2ModemSendsAndItsModemGetsUnicodeAndLongMessage()
        FreshStart()
        ' The modem's port name chooses the folder: sending through COM68 writes its message file
        ' into Folder\Modem\COM68\Outbox.
        Dim outbox As String = Path.Combine(Folder, "Modem", "COM68", "Outbox")
        ' Removing an old outbox means the file LastFile returns below can only come from this
        ' send.
        If Directory.Exists(outbox) Then Directory.Delete(outbox, True)
        Dim main As frmSMSReciever = Opened()
        ' Unicode is switched on in the window's SMS object before connecting; the sent file must
        ' then record Unicode_16Bit encoding.
        CType(Field(main, "SMS"), clsSMS).TypeUnicode = True
        ' Index 4 of the connection 2 list picks the modem panel.
        main.cboConn2WorkAs.SelectedIndex = 4
        Assert.True(main.panATcomm2.Visible)
        main.cboPort2.Text = "COM68"
        main.btnConnect2.PerformClick()
        Assert.Equal("Opened connection2!", LastAppMessage(main))

        Dim text As String = "Your order has been packed and leaves the store today."
        SendFromWindow(main, "5551234", text)
        Dim sent As String = LastFile(outbox)
        Assert.Contains("To: 5551234", sent)
        Assert.Contains("Encoding: Unicode_16Bit", sent)
        Assert.Contains("LongMessage: Concatenate", sent)
        ' The body is the last part of the file, after the final line feed, and is Prefix followed
        ' by the typed text.
        Assert.EndsWith(vbLf & Prefix & text, sent)
        AssertSent(main, text)
        main.Close()
    End Sub

    <Fact>
    Public Sub Connection2SmsCentreSends()
        FreshStart()
        Dim outbox As String = Path.Combine(Path.GetTempPath(), "SendingSmsc")
        If Directory.Exists(outbox) Then Directory.Delete(outbox, True)
        ' The SMS centre route writes to the folder named by this environment variable, so the
        ' test can read what was sent.
        Environment.SetEnvironmentVariable("MARKETSMS_SMSC_OUTBOX", outbox)
        Dim main As frmSMSReciever = Opened()
        ' Index 1 of the connection 2 list picks the SMS centre panel.
        main.cboConn2WorkAs.SelectedIndex = 1
        Assert.True(main.panSMSC.Visible)
        main.txtApiId.Text = "3301"
        main.txtAccount.Text = "shop"
        main.txtPassword.Text = "secret"
        main.txtFrom.Text = "Shop"
        main.btnConnect2.PerformClick()
        Assert.Equal("Opened connection2!", LastAppMessage(main))

        SendFromWindow(main, "5551234", "Order ready")
        Dim sent As String = LastFile(outbox)
        Assert.Contains("5551234", sent)
        Assert.Contains("Unicode: True", sent)
        ' The body is expected as hex: each UTF-16 character of Prefix & text becomes four
        ' upper-case hex digits. For example, "O" (code 79) gives "004F".
        Assert.EndsWith(vbLf & String.Concat((Prefix & "Order ready").Select(Function(c) AscW(c).ToString("X4"))), sent)
        AssertSent(main, "Order ready")
        main.Close()
        ' The variable is cleared so later tests do not write to this folder.
        Environment.SetEnvironmentVariable("MARKETSMS_SMSC_OUTBOX", Nothing)
    End Sub

    <Fact>
    Public Sub Connection2EmailSends()
        FreshStart()
        Using smtp As New SmtpServer()
            ' The from address and the test server's SMTP port are set through clsConnection2
            ' before the window opens; the window supplies only the server name.
            Dim settings As New clsConnection2()
            settings.MailFrom = "shop@example.com"
            settings.MailSmtpPort = smtp.Port
            Dim main As frmSMSReciever = Opened()
            ' Index 2 of the connection 2 list picks the mail panel; the recipient typed below is
            ' a mail address rather than a number.
            main.cboConn2WorkAs.SelectedIndex = 2
            Assert.True(main.panMail2.Visible)
            main.cboMailSmtpServer.Text = "127.0.0.1"
            main.btnConnect2.PerformClick()
            Assert.Equal("Opened connection2!", LastAppMessage(main))

            SendFromWindow(main, "friend@example.com", "Order ready")
            ' Single also checks that exactly one mail reached the server for one send.
            Dim mail As String = smtp.Messages.Single()
            Assert.Contains("friend@example.com", mail)
            Assert.Contains(Prefix & "Order ready", mail)
            AssertSent(main, "Order ready")
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Connection2HttpPostSends()
        FreshStart()
        Dim address As String = Nothing
        ' StartHttp fills address with the local server's base URL. The returned function gives
        ' the query string of the request the server got.
        Dim received As Func(Of String) = StartHttp(address)
        Dim main As frmSMSReciever = Opened()
        ' Index 7 of the connection 2 list picks the HTTP POST panel.
        main.cboConn2WorkAs.SelectedIndex = 7
        Assert.True(main.panHttpPost.Visible)
        ' The {from} and {content} placeholders are replaced by the number and the prefixed text,
        ' giving "?to=5551234&text=" followed by the prefix and "Order ready".
        main.txtHttpPostAddress.Text = address & "send?to={from}&text={content}"
        main.btnConnect2.PerformClick()
        Assert.Equal("Opened connection2!", LastAppMessage(main))

        SendFromWindow(main, "5551234", "Order ready")
        Assert.Equal("?to=5551234&text=" & Prefix & "Order ready", received())
        AssertSent(main, "Order ready")
        main.Close()
    End Sub

    <Fact>
    Public Sub Connection2RoutoSendsAnInternationalNumberWithItsWholeCountryCode()
        FreshStart()
        Dim address As String = Nothing
        ' This server answers "success", which the route reads as a sent message.
        Dim received As Func(Of String) = StartHttp(address, "success")
        ' The default proxy is saved here and restored in Finally, so requests in other tests are
        ' not routed to this server.
        Dim proxy As System.Net.IWebProxy = System.Net.WebRequest.DefaultWebProxy
        ' The provider's host is reached through a proxy on this machine.
        System.Net.WebRequest.DefaultWebProxy = New System.Net.WebProxy(address)
        Try
            Dim main As frmSMSReciever = Opened()
            ' Index 5 of the connection 2 list picks this provider route, with user, password and
            ' sender fields.
            main.cboConn2WorkAs.SelectedIndex = 5
            main.txtRouteUser.Text = "shop"
            main.txtRoutePass.Text = "secret"
            main.txtRouteFrom.Text = "Shop"
            main.btnConnect2.PerformClick()

            ' A country code that begins with 99 stays whole.
            SendFromWindow(main, "+99412345678", "Order ready")
            ' The leading plus is dropped and every digit is kept: "+99412345678" is sent as
            ' number=99412345678, followed by the user and password.
            Assert.StartsWith("?number=99412345678&user=shop&pass=secret&", received())
            AssertSent(main, "Order ready")
            main.Close()
        Finally
            System.Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    <Fact>
    Public Sub AFailedSendIsLoggedAsFailedAndQueuedAsTheTextItTriedToSend()
        FreshStart()
        Dim main As frmSMSReciever = Opened()
        main.cboConn2WorkAs.SelectedIndex = 7
        ' FreePort gives a port with nothing listening, so the post fails.
        main.txtHttpPostAddress.Text = "http://127.0.0.1:" & FreePort() & "/send?to={from}&text={content}"
        main.btnConnect2.PerformClick()

        SendFromWindow(main, "5551234", "Order ready")
        ' A failed send shows its status column (sub-item 3) in red in the server monitor.
        Assert.Equal(Color.Red, main.lvwServerMonitor.Items(0).SubItems(3).ForeColor)
        Dim rows As DataTable = Query("SELECT MessageType, MessageText FROM tblSMSdata")
        ' A failure is still logged in tblSMSdata, with message type 4 and the prefixed text.
        Assert.Equal("4", rows.Rows(0)(0).ToString())
        Assert.Equal(Prefix & "Order ready", rows.Rows(0)(1))
        ' The not-sent queue holds exactly one entry. Its Text and TextType fields are read by
        ' reflection, because the entry's type is not public to the tests.
        Dim queued As Object = CType(Field(main, "NotSentSmsArray"), ArrayList).Cast(Of Object)().Single()
        Assert.Equal(Prefix & "Order ready", queued.GetType().GetField("Text").GetValue(queued))
        Assert.Equal(0, CInt(queued.GetType().GetField("TextType").GetValue(queued)))
        main.Close()
    End Sub

    <Fact>
    Public Sub AReplyThatCannotGoOutIsQueuedAsTheTextItTriedToSend()
        FreshStart()
        ' A file written into the COM64 inbox reaches the window as an incoming message on
        ' connection 1.
        Dim inbox As String = Path.Combine(Folder, "Modem", "COM64", "Inbox")
        If Directory.Exists(inbox) Then Directory.Delete(inbox, True)
        ' These registry values point the receive/send lookup at the test database and at the
        ' tblSMSRS columns, with SMSRecieve as the column matched against incoming text.
        Using data As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
            data.SetValue("Path", Db)
            data.SetValue("ConnectionString", "SELECT SMSRecieve AS Receive,SMSSend AS Send FROM tblSMSRS")
            data.SetValue("ReceiveString", "SMSRecieve")
        End Using
        ' The rule answers an incoming "price" with "Ten euro".
        Query("INSERT INTO tblSMSRS (SMSRecieve, SMSSend) VALUES (@p0, @p1)", "price", "Ten euro")
        Dim settings As New clsConnection2()
        settings.MailFrom = "shop@example.com"
        Dim main As frmSMSReciever = Opened()
        ' Working as a server makes the window answer incoming messages by the rules, through
        ' connection 2.
        main.chkWorkAsServer.Checked = True
        main.cboConnectionMode.SelectedIndex = 1
        main.cboPort1.Text = "COM64"
        main.btnConnect.PerformClick()
        ' Connection 2 works as mail here, so the reply to a plain number has no address to go to.
        main.cboConn2WorkAs.SelectedIndex = 2
        main.cboMailSmtpServer.Text = "127.0.0.1"
        main.btnConnect2.PerformClick()

        ' The reply goes by e-mail to a number with no address: it fails before it is sent.
        File.WriteAllText(Path.Combine(inbox, "1.txt"), "5551234" & vbLf & "price")
        Dim queue As ArrayList = CType(Field(main, "NotSentSmsArray"), ArrayList)
        ' The WaitFor result is not asserted; if nothing is queued, Single fails instead.
        WaitFor(Function() queue.Count > 0)
        Dim queued As Object = queue.Cast(Of Object)().Single()
        Assert.Equal(Prefix & "Ten euro", queued.GetType().GetField("Text").GetValue(queued))
        Assert.Equal(0, CInt(queued.GetType().GetField("TextType").GetValue(queued)))
        main.Close()
    End Sub

    <Fact>
    Public Sub AnEmptyNumberOrTextSendsNothing()
        FreshStart()
        ' The COM66 outbox must stay empty, so an old one is removed first.
        Dim outbox As String = Path.Combine(Folder, "Modem", "COM66", "Outbox")
        If Directory.Exists(outbox) Then Directory.Delete(outbox, True)
        Dim main As frmSMSReciever = Opened()
        main.cboConn2WorkAs.SelectedIndex = 4
        main.cboPort2.Text = "COM66"
        main.btnConnect2.PerformClick()

        ' First the number is empty, then the text; neither call may write a file, add a monitor
        ' row or log a row.
        SendFromWindow(main, "", "Order ready")
        SendFromWindow(main, "5551234", "")
        Assert.Empty(Directory.GetFiles(outbox))
        Assert.Equal(0, main.lvwServerMonitor.Items.Count)
        Assert.Equal(0, Query("SELECT * FROM tblSMSdata").Rows.Count)
        main.Close()
    End Sub

End Class
