' Settings and maintenance windows (issue 9): options, admin and user control, message timer,
' import/export and backup, tray, password, about.
<Collection("Program")>
Public Class Issue9Tests

    Private ReadOnly DataDir As String = Path.Combine(Folder, "Data")

    Private Shared Function InfoText(ByVal main As frmSMSReciever, ByVal name As String) As String
        Dim info As Object = Field(main, "sMsgInfoText")
        Return CStr(info.GetType().GetField(name).GetValue(info))
    End Function

    <Fact>
    Public Sub OptionsSaveTheMainWindowRereadsThemAndTheLogoIsStored()
        FreshStart()
        Dim main As New frmSMSReciever()
        main.Show()
        Using t As Timer = AnswerDialogs(Sub(f)
                                             Dim o As frmDataOptions = TryCast(f, frmDataOptions)
                                             If o Is Nothing Then Return
                                             o.txtDataNotFound.Text = "No such code"
                                             o.nudMailPop3Port.Value = 995
                                             o.nudMailSmtpPort.Value = 587
                                             o.txtTitlePN.Text = "Customers"
                                             o.btnSave.PerformClick()
                                         End Sub)
            main.btnDataOptions.PerformClick()
        End Using
        Assert.Equal("No such code", InfoText(main, "DataNotFound"))
        Assert.Equal("Authorization failure!", InfoText(main, "AuthorizationFailure"))

        Dim logo As String = Path.Combine(Folder, "logo9.png")
        File.WriteAllBytes(logo, {1, 2, 3})
        Dim again As New frmDataOptions()
        again.Show()
        Assert.Equal("No such code", again.txtDataNotFound.Text)
        Assert.Equal(995D, again.nudMailPop3Port.Value)
        Assert.Equal(587D, again.nudMailSmtpPort.Value)
        Assert.Equal("Customers", again.txtTitlePN.Text)
        Using t As Timer = AnswerDialogs(Sub(f)
                                             Dim names As ComboBox = All(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                             If names Is Nothing Then Return
                                             names.Text = logo
                                             All(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                         End Sub)
            again.TabControl1.SelectedTab = again.TabPage8
            again.btnSetLogo.PerformClick()
        End Using
        Assert.Equal("logo9.png", again.lblLogoName.Text)
        Dim row As DataRow = Query("SELECT sFilePath, oPicture FROM tblLogos WHERE Type='ReportsLogo'").Rows(0)
        Assert.Equal(logo, row(0))
        Assert.Equal(New Byte() {1, 2, 3}, row(1))
        again.Close()
        main.Close()
    End Sub

    ''' <summary>Picks the word's row in the list as a user does (change and delete need it), then the action.</summary>
    Private Shared Sub Command(ByVal f As Form, ByVal word As String, ByVal action As Integer, ByVal button As String)
        Dim row As ListViewItem = All(f).OfType(Of ListView)().First().FindItemWithText(word)
        If row IsNot Nothing Then row.Selected = True
        Ctl(Of TextBox)(f, "txtSmsStartText").Text = word
        Ctl(Of ComboBox)(f, "cboAction").SelectedIndex = action
        Ctl(Of Button)(f, button).PerformClick()
    End Sub

    <Fact>
    Public Sub AdminAndUserControlKeepCommandWordsAdminPhonesAndEnable()
        FreshStart()
        Dim list As String = Path.Combine(Folder, "Admins_list.txt")
        File.Delete(list)
        Dim messages As New List(Of String)
        Using t As Timer = Answer(messages)
            For Each f As Form In {CType(New frmAdminCtrl(), Form), New frmUserCtrl()}
                f.Show()
                Command(f, "NEWPN", 0, "btnAdd")
                Command(f, "DELPN", 3, "btnAdd")
                Command(f, "NEWPN", 1, "btnChange")
                Command(f, "DELPN", 3, "btnDelete")
                Assert.Equal(1, All(f).OfType(Of ListView)().First().Items.Count)
                Ctl(Of CheckBox)(f, "chkEnabled").Checked = True
                Ctl(Of Button)(f, "btnSave").PerformClick()
                f.Close()
            Next
            Dim admin As New frmAdminCtrl()
            admin.Show()
            admin.cboAdminName.Text = "+38591111"
            KeyUp(admin.cboAdminName, Keys.Enter)
            KeyUp(admin.cboAdminName, Keys.Enter)
            admin.Close()
        End Using
        For Each table As String In {"tblAdminControl", "tblUsersControl"}
            Dim rows As DataTable = Query("SELECT SmsStartText, Action FROM " & table)
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("NEWPN", rows.Rows(0)(0))
            Assert.Equal(1L, rows.Rows(0)(1))
        Next
        Assert.Equal({"+38591111"}, File.ReadAllLines(list))
        Assert.Contains("Admin phone number already in list!", messages)

        Dim main As New frmSMSReciever()
        main.Show()
        Dim shown As New List(Of Boolean)
        Using t As Timer = AnswerDialogs(Sub(f)
                                             shown.Add(Ctl(Of CheckBox)(f, "chkEnabled").Checked)
                                             Ctl(Of Button)(f, "btnSave").PerformClick()
                                         End Sub)
            main.btnAdminControl.PerformClick()
            main.btnUserControl.PerformClick()
        End Using
        Assert.Equal({True, True}, shown)
        Assert.True(CBool(Field(main, "boolAdminEnabled")))
        Assert.Equal({"+38591111"}, CType(Field(main, "alAdminPhones"), ArrayList).Cast(Of String)())
        main.Close()
    End Sub

    <Fact>
    Public Sub MessageTimerAddsAndDeletesScheduledMessagesAndTheMainWindowStartsIt()
        FreshStart()
        Dim messages As New List(Of String)
        Dim timer As New frmTimer()
        timer.Show()
        Using t As Timer = Answer(messages)
            For Each sms As String() In {New String() {"+3851", "first", "2030-01-02 10:00:00"}, New String() {"+3852", "second", "2030-01-03 11:30:00"}}
                timer.txtPhoneNumber.Text = sms(0)
                timer.txtSmsText.Text = sms(1)
                timer.dtpDateTime.Value = Date.Parse(sms(2))
                timer.btnAdd.PerformClick()
            Next
            Assert.Equal(2, timer.lvwSMStimer.Items.Count)
            timer.lvwSMStimer.Items(0).Selected = True
            timer.btnDelete.PerformClick()
        End Using
        Assert.Equal({"+3852"}, Query("SELECT PhoneNumber FROM tblSMSTimer").Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
        timer.chkEnabled.Checked = True
        timer.btnSave.PerformClick()
        timer.Close()

        Dim main As New frmSMSReciever()
        main.Show()
        Using t As Timer = AnswerDialogs(Sub(f) CType(f, frmTimer).btnSave.PerformClick())
            main.btnTimer.PerformClick()
        End Using
        Assert.True(main.tSmsTimer.Enabled)
        main.Close()
    End Sub

End Class
