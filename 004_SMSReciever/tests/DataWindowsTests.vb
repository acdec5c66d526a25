' Data windows: phone book, credits, receive/send pairs, message log, reports, preset messages, send to many.
<Collection("Program")>
Public Class DataWindowsTests

    ''' <summary>
    ''' Fills the entry fields and clicks Add, as a user would. The group is given as text, so the
    ''' group names this file uses are created first.
    ''' </summary>
    Private Shared Sub AddContact(ByVal pn As frmDataPN, ByVal phone As String, ByVal name As String, ByVal group As String)
        pn.txtPhoneNo.Text = phone
        pn.txtName.Text = name
        pn.cboGroup.Text = group
        pn.btnAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' Joins column 2 of the phone book list, which the asserts read as the phone number, in
    ''' displayed order. A sort or filter result can then be compared as one string such as
    ''' "333,222,111".
    ''' </summary>
    Private Shared Function Phones(ByVal pn As frmDataPN) As String
        Return String.Join(",", Column(pn.lvwSMSPN, 2))
    End Function

    <Fact>
    Public Sub PhoneBookAddsChangesFiltersAndDeletesContactsAndGroups()
        FreshStart()
        Dim pn As New frmDataPN()
        pn.Show()
        ' Both groups exist before any contact is added. The stored rows checked later show
        ' Friends as 1 and Work as 2, so the contact's group column holds the group's index, not
        ' its name.
        For Each g In {"Friends", "Work"}
            pn.txtGroup.Text = g
            pn.btnAddGroup.PerformClick()
        Next
        ' Clicks that pop message boxes run inside this Using, so the Timer from AnswerMessages is
        ' there while they run and is disposed at End Using.
        Using t As Timer = AnswerMessages()
            AddContact(pn, "111", "Ann", "Friends")
            AddContact(pn, "222", "Bob", "Work")
            AddContact(pn, "333", "Cid", "Work")
            ' The empty number adds no row and shows no message, which the caption count of six
            ' and the final rows both confirm.
            AddContact(pn, "", "Nobody", "Work")
            ' Items(1) is Bob, the second contact added. The final row "222|Bobby|2|True" shows
            ' the change kept his number and group and stored the new name and flag.
            pn.lvwSMSPN.Items(1).Selected = True
            pn.txtName.Text = "Bobby"
            pn.chkAuthorized.Checked = True
            pn.btnChange.PerformClick()
            ' The expected order is the reverse of insertion. For names, Cid, Bobby, Ann gives
            ' "333,222,111".
            Raise(pn.lvwSMSPN, "OnColumnClick", New ColumnClickEventArgs(3))
            Assert.Equal("333,222,111", Phones(pn))

            ' Lower-case "bob" still finds "Bobby", so the name filter ignores case and matches
            ' part of the name.
            pn.txtFilterName.Text = "bob"
            pn.btnFilter.PerformClick()
            Assert.Equal("222", Phones(pn))

            pn.btnRefresh.PerformClick()
            pn.lvwSMSPN.Items(0).Selected = True
            ' Pressing F3 on the first row deletes Ann (111). That delete is the sixth caption,
            ' and 111 is gone from the final rows.
            Raise(pn, "OnKeyUp", New KeyEventArgs(Keys.F3))

            ' A contact with no group, chosen after one in a group, keeps no group when changed.
            Query("INSERT INTO tblSMSTelNo (TelNo, Name, [Group]) VALUES ('444', 'Dee', 0)")
            ' Dee is inserted directly with group 0, so the list must be refreshed before she can
            ' be selected.
            pn.btnRefresh.PerformClick()
            pn.lvwSMSPN.Items(0).Selected = True
            pn.lvwSMSPN.Items(2).Selected = True
            pn.txtEmail.Text = "dee@example.com"
            pn.btnChange.PerformClick()
        End Using
        Assert.Equal(6, Captions.Count)   ' three adds, two changes and the delete: none for the empty number
        Dim rows = Query("SELECT TelNo, Name, [Group], Authorized FROM tblSMSTelNo ORDER BY TelNo")
        ' Each row reads TelNo|Name|Group|Authorized. Group is the stored index (Work = 2), and
        ' only the changed contact, Bobby, is authorized.
        Assert.Equal({"222|Bobby|2|True", "333|Cid|2|False", "444|Dee|0|False"}, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())

        pn.lstGroups.SelectedIndex = 1
        ' Index 1 is Work. Removing it leaves only Friends and moves every contact that was in it
        ' to group 0, which the zero count proves.
        pn.btnDeleteGroup.PerformClick()
        Assert.Equal({"Friends"}, pn.lstGroups.Items.Cast(Of String).ToArray())
        Assert.Equal(0L, Query("SELECT COUNT(*) FROM tblSMSTelNo WHERE [Group] <> 0").Rows(0)(0))
        pn.lstGroups.SelectedIndex = 0
        ' The new name replaces the remaining group's name in place: tblSMSTelNoGroup then holds
        ' only "Family".
        pn.txtGroup.Text = "Family"
        pn.btnChangeGroup.PerformClick()
        Assert.Equal("Family", Query("SELECT [Group] FROM tblSMSTelNoGroup").Rows(0)(0))
        pn.Close()
    End Sub

    <Fact>
    Public Sub PhoneBookCreditsFilterTakesEachSign()
        FreshStart()
        ' Each contact's phone number equals its credits (0, 5, 10), so Phones shows the credits
        ' that passed the filter.
        For Each c In {0, 5, 10}
            Query("INSERT INTO tblSMSTelNo (TelNo, Name, [Group], Authorized, SMS2Meny, Credits) VALUES (@p0, 'x', 0, 0, 0, @p0)", c)
        Next
        Dim pn As New frmDataPN()
        pn.Show()
        pn.nudFilterCreditsCount.Value = 5
        ' Each entry is "sign index:expected phone". Against a count of 5, the results show index
        ' 1 keeps credits below 5, index 2 above, and index 3 equal.
        For Each sign In {"1:0", "2:10", "3:5"}
            pn.cboFilterCreditsSign.SelectedIndex = CInt(sign.Split(":"c)(0))
            pn.btnFilter.PerformClick()
            Assert.Equal(sign.Split(":"c)(1), Phones(pn))
        Next
        pn.Close()
    End Sub

    <Fact>
    Public Sub CreditsAddsToTheBalanceAtTheOptionsPrice()
        FreshStart()
        ' At 0.25 a credit, adding 5 credits costs 1.25, shown as "1.25 NOK" before Add is
        ' clicked.
        SaveOptions(Sub(o)
                        o.nudCreditCost.Value = 0.25D
                        o.txtCurrency.Text = "NOK"
                    End Sub)
        Query("INSERT INTO tblSMSTelNo (TelNo, Name, [Group], Authorized, SMS2Meny, Credits) VALUES ('111', 'Ann', 0, 0, 0, 2)")
        Dim pn As New frmDataPN()
        pn.Show()
        Dim shown As New List(Of String)
        ' The handler sets 5 credits, reads the total before Add, then the balance and each
        ' transaction as "credits x price = cost", and closes the dialog. Any other form is
        ' ignored.
        Using t As Timer = AnswerDialogs(Sub(f)
                                             Dim c As frmCredits = TryCast(f, frmCredits)
                                             If c Is Nothing Then Return
                                             c.nudCreditsAdd.Value = 5
                                             Dim before As String = c.lblTotalCost.Text & " " & c.lblCurrency1.Text
                                             c.btnAdd.PerformClick()
                                             shown.Add(before & "|" & c.lblCredits.Text & "|" & String.Join(" ", c.lvwTransaction.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & "x" & i.SubItems(2).Text & "=" & i.SubItems(3).Text)))
                                             c.Close()
                                         End Sub)
            ' With no contact chosen, the dialog gives "1.25 NOK||": the cost is shown, but no
            ' balance is shown and no transaction is made.
            pn.btnCredits.PerformClick()        ' no number chosen: adding does nothing
            pn.lvwSMSPN.Items(0).Selected = True
            ' With Ann chosen, her balance goes from 2 to 7 and one transaction "5x0.25=1.25" is
            ' listed.
            pn.btnCredits.PerformClick()
        End Using
        Assert.Equal({"1.25 NOK||", "1.25 NOK|7|5x0.25=1.25"}, shown)
        ' Subitem 9 of her phone book row already shows 7 without a refresh.
        Assert.Equal("7", pn.lvwSMSPN.Items(0).SubItems(9).Text)
        Dim trans = Query("SELECT PhoneNumber, Credits, Price FROM tblCreditsTrans")
        ' There is a single transaction, from the second click only. Its price is the unit price
        ' 0.25, not the 1.25 total.
        Assert.Equal(1, trans.Rows.Count)
        Assert.Equal({"111", "5", "0.25"}, trans.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
        pn.Close()
    End Sub

    <Fact>
    Public Sub ReceiverSenderAddsChangesFiltersAndDeletesPairs()
        FreshStart()
        Dim rs As New frmDataRS()
        rs.Show()
        Using t As Timer = AnswerMessages()
            ' Each pair is "text received|reply sent".
            For Each pair In {"PRICE|Price is 10", "OPEN|Open 8-16"}
                rs.txtRecieve.Text = pair.Split("|"c)(0)
                rs.txtSend.Text = pair.Split("|"c)(1)
                rs.btnAdd.PerformClick()
            Next
            ' A reply containing "|" fails validation and shows the "Error" caption. The text is
            ' replaced before Change, so the bad value is never stored.
            rs.txtSend.Text = "a|b"
            rs.ValidateChildren()
            ' Items(0) is PRICE, whose reply becomes "Price is 12" as the table check confirms.
            rs.lvwSMSRS.Items(0).Selected = True
            rs.txtSend.Text = "Price is 12"
            rs.btnChange.PerformClick()
            ' Lower-case "op" finds OPEN, so the receive filter ignores case.
            rs.txtFilterReceive.Text = "op"
            rs.btnFilter.PerformClick()
            Assert.Equal({"OPEN"}, Column(rs.lvwSMSRS, 2))
            rs.lvwSMSRS.Items(0).Selected = True
            rs.btnDelete.PerformClick()
        End Using
        Assert.Equal({"Msg Add", "Msg Add", "Error", "Msg Change", "Msg Delete"}, Captions)
        ' Rows(0) is the only row left after OPEN was deleted.
        Assert.Equal({"PRICE", "Price is 12"}, Query("SELECT SMSRecieve, SMSSend FROM tblSMSRS").Rows(0).ItemArray)
        Assert.Equal(1, rs.lvwSMSRS.Items.Count)
        rs.Close()
    End Sub

    <Fact>
    Public Sub FormatPadsTheWordAcrossEachSmsBoundaryAndCutsAfterTheThird()
        FreshStart()
        Dim rs As New frmDataRS()
        rs.Show()
        For Each unicode In {True, False}
            rs.chkUnicode.Checked = unicode
            ' One SMS holds 70 characters with Unicode and 160 without.
            Dim size As Integer = If(unicode, 70, 160)
            ' The word "bbbbbbbb" would start 3 characters before the boundary and cross it.
            ' Format pads so it starts exactly at the boundary. For Unicode: 66 a's and a space
            ' put the b's at 67, and after formatting they start at 70. The text then counts as 2
            ' SMS.
            rs.txtSend.Text = New String("a"c, size - 4) & " bbbbbbbb"
            rs.btnFormat.PerformClick()
            Assert.Equal(size, rs.txtSend.Text.IndexOf("b"c))
            Assert.Equal("2", rs.lblSendSMSNo.Text)
            ' A text four SMS long with no spaces is cut to three: 280 becomes 210 with Unicode,
            ' and 640 becomes 480 without.
            rs.txtSend.Text = New String("c"c, 4 * size)
            rs.btnFormat.PerformClick()
            Assert.Equal(3 * size, rs.txtSend.TextLength)
        Next
        ' Formatting as the text changes pads each boundary once.
        rs.chkUnicode.Checked = True
        rs.chkAutoFormat.Checked = True
        ' Traced: the b's start at 67 and cross 70, so they are moved to 70–129. The space is then
        ' at 130, and the c's start at 131 and would cross 140, so they are moved to 140.
        rs.txtSend.Text = New String("a"c, 66) & " " & New String("b"c, 60) & " " & New String("c"c, 20)
        Assert.Equal({70, 140}, {rs.txtSend.Text.IndexOf("b"c), rs.txtSend.Text.IndexOf("c"c)})
        rs.Close()
    End Sub

    <Fact>
    Public Sub MessageLogFiltersByTypeDateAndPhoneAndDeletesWithTheDeleteKey()
        FreshStart()
        Dim today As Date = Date.Now
        ' This date is always in the current year but never in the current month: 10 January, or
        ' 10 February when the test runs in January.
        Dim thisYear As New Date(today.Year, If(today.Month = 1, 2, 1), 10, 9, 0, 0)
        Dim lastYear As Date = today.AddYears(-1)
        For Each entry In {Tuple.Create(today, 2, "111", "alpha"), Tuple.Create(thisYear, 1, "222", "beta"), Tuple.Create(lastYear, 1, "333", "gamma")}
            ' Dates are stored as invariant "dd.MM.yyyy HH:mm:ss" text.
            Query("INSERT INTO tblSMSdata (MessageDateTime, MessageType, MessageFromTo, MessageText) VALUES (@p0, @p1, @p2, @p3)",
                  entry.Item1.ToString("dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture), entry.Item2, entry.Item3, entry.Item4)
        Next
        Dim log As New frmDataSMS()
        log.Show()
        ' The custom From–To range brackets only last year's entry.
        log.dtpFrom.Value = lastYear.AddDays(-1)
        log.dtpTo.Value = lastYear.AddDays(1)
        ' Sets the type and date-span choices, clicks Display and returns the text column joined
        ' with commas.
        Dim shown = Function(type As Integer, dateSpan As Integer) As String
                        log.cboSMStype.SelectedIndex = type
                        log.cboSMSdate.SelectedIndex = dateSpan
                        log.btnDisplay.PerformClick()
                        Return String.Join(",", Column(log.lvwSMSdata, 4))
                    End Function
        ' By the results, span 0 shows all entries, spans 1 and 2 only today's, span 3 this
        ' year's, and span 4 the From–To range. Type 1 keeps only the type-1 entries.
        Assert.Equal("alpha,beta,gamma", shown(0, 0))
        Assert.Equal("alpha", shown(0, 1))
        Assert.Equal("alpha", shown(0, 2))
        Assert.Equal("alpha,beta", shown(0, 3))
        Assert.Equal("gamma", shown(0, 4))
        Assert.Equal("beta,gamma", shown(1, 0))
        ' The phone filter matches part of the number, so "22" keeps 222.
        log.txtSMSphone.Text = "22"
        Assert.Equal("beta", shown(1, 3))
        log.txtSMSphone.Text = ""
        ' The list is shown unfiltered again so that Items(2) is gamma, which the Delete key then
        ' removes.
        shown(0, 0)
        log.lvwSMSdata.Items(2).Selected = True
        Using t As Timer = AnswerMessages()
            Raise(log.lvwSMSdata, "OnKeyUp", New KeyEventArgs(Keys.Delete))
        End Using
        Assert.Equal({"Delete log"}, Captions)
        Assert.Equal("alpha,beta", String.Join(",", Column(log.lvwSMSdata, 4)))
        Assert.Equal(2L, Query("SELECT COUNT(*) FROM tblSMSdata").Rows(0)(0))
        log.Close()
    End Sub

    <Fact>
    Public Sub EachReportOpensWithItsFilterAndTheTitlesFromOptions()
        FreshStart()
        SaveOptions(Sub(o)
                        o.txtTitlePN.Text = "Acme phones"
                        o.txtTitleRS.Text = "Acme replies"
                    End Sub)
        Dim pn As New frmDataPN()
        pn.Show()
        pn.txtFilterName.Text = "Ann"
        pn.cboFilterCreditsSign.SelectedIndex = 2
        pn.nudFilterCreditsCount.Value = 3
        pn.btnReport.PerformClick()
        ' The screen filter becomes a record selection: name text in '*…*' wildcards and credits
        ' sign index 2 as ">". The report title is taken from Options.
        Dim report As String = TakeReports().Single()
        Assert.Contains("Report: PN_Report.rpt", report)
        Assert.Contains("Head2 = Acme phones", report)
        Assert.Contains("Record selection: {tblSMSTelNo.Name} LIKE '*Ann*' AND {tblSMSTelNo.Credits} > 3", report)
        pn.Close()

        Dim rs As New frmDataRS()
        rs.Show()
        rs.txtFilterReceive.Text = "PRICE"
        rs.btnReport.PerformClick()
        report = TakeReports().Single()
        Assert.Contains("Head2 = Acme replies", report)
        Assert.Contains("Record selection: {tblSMSRS.SMSRecieve} LIKE '*PRICE*'", report)
        rs.Close()

        Dim log As New frmDataSMS()
        log.Show()
        log.cboSMStype.SelectedIndex = 2
        log.btnReport.PerformClick()
        ' Charts opens a second report with a fixed title that carries the same message type
        ' selection.
        log.btnCharts.PerformClick()
        Dim reports = TakeReports()
        Assert.Contains(reports, Function(r) r.Contains("SMS_Report.rpt") AndAlso r.Contains("Record selection: {tblSMSdata.MessageType} = 2"))
        Assert.Contains(reports, Function(r) r.StartsWith("Charts") AndAlso r.Contains("Head2 = (SMS log - charts)") AndAlso r.Contains("{tblSMSdata.MessageType} = 2"))
        log.Close()
    End Sub

    <Fact>
    Public Sub PresetMessagesAddTwoDeleteOneAndReturnTheChosenOne()
        FreshStart()
        Dim preset As New frmPresetSMS()
        preset.Show()
        Using t As Timer = AnswerMessages()
            ' The empty message adds nothing: only two "Msg Add" captions follow.
            For Each message In {"", "Hello", "Bye"}
                preset.txtMsg.Text = message
                preset.btnAdd.PerformClick()
            Next
            ' Items(0) is Hello, leaving Bye as the single stored message.
            preset.lvwPresetSMS.Items(0).Selected = True
            preset.btnDelete.PerformClick()
        End Using
        Assert.Equal({"Msg Add", "Msg Add", "Msg Delete"}, Captions)
        Assert.Equal("Bye", Query("SELECT Message FROM tblPresetSMS").Rows.Cast(Of DataRow).Single()(0))
        preset.lvwPresetSMS.Items(0).Selected = True
        ' A double click hides the form and leaves the chosen message in txtMsg for the caller to
        ' read.
        Raise(preset.lvwPresetSMS, "OnDoubleClick", EventArgs.Empty)
        Assert.False(preset.Visible)
        Assert.Equal("Bye", preset.txtMsg.Text)
    End Sub

    Private Shared Sub AddGroupOfThree()
        ' Friends is 1 and Work is 2. Ann alone is marked SMS2Meny, and Ann and Cid are
        ' authorized.
        Query("INSERT INTO tblSMSTelNoGroup ([index], [Group]) VALUES (1, 'Friends'), (2, 'Work')")
        Query("INSERT INTO tblSMSTelNo (TelNo, Name, [Group], Authorized, SMS2Meny, Credits) VALUES ('111', 'Ann', 1, 1, 1, 0), ('222', 'Bob', 2, 0, 0, 0), ('333', 'Cid', 2, 1, 0, 0)")
    End Sub

    <Fact>
    Public Sub SendToManySendsTheTextToTheChosenGroupThroughTheModem()
        FreshStart()
        AddGroupOfThree()
        Dim outbox As String = Path.Combine(Folder, "Modem", "COM1", "Outbox")
        ' The outbox is removed so only files sent by this test are counted.
        If Directory.Exists(outbox) Then Directory.Delete(outbox, True)
        Dim main As New frmSMSReciever()
        main.Show()
        main.cboConnectionMode.SelectedIndex = 1
        main.cboConn1WorkAs.SelectedIndex = 1
        main.cboPort1.Text = "COM1"
        main.btnConnect.PerformClick()
        main.txtTekst.Text = "Sale today"
        ' The handler clears all checks, chooses group index 2, checks that group, adds and
        ' confirms. By the result, index 2 is Work.
        Using t As Timer = AnswerMessages(Sub(f)
                                              Dim choose As frmSend2Many = TryCast(f, frmSend2Many)
                                              If choose Is Nothing Then Return
                                              choose.btnSMSPNSelNone.PerformClick()
                                              choose.cboGroup.SelectedIndex = 2
                                              choose.btnMultiSelect.PerformClick()
                                              choose.btnAdd.PerformClick()
                                              choose.btnOK.PerformClick()
                                          End Sub)
            main.btnSendSMS2Meny.PerformClick()
        End Using
        main.Close()
        ' SMS2Meny now marks only Bob and Cid, so Ann's earlier flag was cleared.
        Assert.Equal({"222", "333"}, Query("SELECT TelNo FROM tblSMSTelNo WHERE SMS2Meny ORDER BY TelNo").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
        Dim sent = Directory.GetFiles(outbox).Select(Function(f) File.ReadAllText(f)).ToList()
        ' The first line of each outbox file is "To: number". The lines are sorted because file
        ' order is not fixed.
        Assert.Equal({"To: 222", "To: 333"}, sent.Select(Function(m) m.Split(ChrW(10))(0).Trim()).OrderBy(Function(x) x).ToArray())
        Assert.All(sent, Sub(m) Assert.Contains("Sale today", m))
    End Sub

    <Fact>
    Public Sub SendToManyAuthorizedFilterChecksTheAuthorizedContacts()
        FreshStart()
        AddGroupOfThree()
        Dim choose As New frmSend2Many()
        choose.Show()
        choose.btnSMSPNSelNone.PerformClick()
        choose.chkAuthorized.Checked = True
        choose.btnMultiSelect.PerformClick()
        ' The authorized filter checks 111 and 333 across groups.
        Assert.Equal({"111", "333"}, choose.lvwSMSPN.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray())
        choose.Close()
    End Sub

End Class
