' Settings and maintenance windows: options, admin and user control, message timer,
' import/export and backup, tray, password, about.
<Collection("Program")>
Public Class SettingsWindowsTests

    ''' <summary>
    ''' Exports and backups go to this folder; the tests read the k9_PSET.xml export and the Backup
    ''' subfolder under it.
    ''' </summary>
    Private ReadOnly DataDir As String = Path.Combine(Folder, "Data")

    ''' <summary>
    ''' Reads one public field, by name, from the window's sMsgInfoText object by reflection and
    ''' returns it as a string. This is how the tests see the texts the window has loaded.
    ''' </summary>
    Private Shared Function InfoText(ByVal main As frmSMSReciever, ByVal name As String) As String
        Dim info As Object = Field(main, "sMsgInfoText")
        Return CStr(info.GetType().GetField(name).GetValue(info))
    End Function

    <Fact>
    Public Sub OptionsSaveTheMainWindowRereadsThemAndTheLogoIsStored()
        FreshStart()
        Dim main As New frmSMSReciever()
        main.Show()
        ' The callback runs for each dialog that opens while the timer lives. Forms other than the
        ' options window are left alone.
        Using t As Timer = AnswerDialogs(Sub(f)
                                             Dim o As frmDataOptions = TryCast(f, frmDataOptions)
                                             If o Is Nothing Then Return
                                             o.txtDataNotFound.Text = "No such code"
                                             o.nudMailPop3Port.Value = 995
                                             o.nudMailSmtpPort.Value = 587
                                             o.txtTitlePN.Text = "Customers"
                                             o.cboKnownModemsSet.SelectedItem = "Nokia 6600"
                                             o.chkMailForwarding.Checked = True
                                             o.txtMailForwardAddress.Text = "boss@example.com"
                                             ' Saving inside the modal dialog is what makes the
                                             ' main window reread the options when the dialog
                                             ' closes.
                                             o.btnSave.PerformClick()
                                         End Sub)
            main.btnDataOptions.PerformClick()
        End Using
        Assert.Equal("No such code", InfoText(main, "DataNotFound"))
        ' An answer text left untouched keeps its default, so saving one field does not blank the
        ' others.
        Assert.Equal("Authorization failure!", InfoText(main, "AuthorizationFailure"))
        ' The forwarding address reaches the window's SMS object, not only the stored options.
        Assert.Equal("boss@example.com", CType(Field(main, "SMS"), clsSMS).MailForwardAddress)

        Dim logo As String = Path.Combine(Folder, "logo9.png")
        File.WriteAllBytes(logo, {1, 2, 3})
        ' A second options window, opened after saving, must show every stored value, including
        ' the two port numbers and the modem set.
        Dim again As New frmDataOptions()
        again.Show()
        Assert.Equal("No such code", again.txtDataNotFound.Text)
        Assert.Equal(995D, again.nudMailPop3Port.Value)
        Assert.Equal(587D, again.nudMailSmtpPort.Value)
        Assert.Equal("Customers", again.txtTitlePN.Text)
        Assert.Equal("Nokia 6600", again.cboKnownModemsSet.Text)
        Assert.Equal("19200", again.cboBaudRate.Text)
        Using t As Timer = AnswerDialogs(Sub(f)
                                             ' The file dialog's name box is the plain ComboBox
                                             ' with the DropDown style. The logo path is typed
                                             ' into it and Open is pressed; "&" is removed because
                                             ' the caption carries an access key.
                                             Dim names As ComboBox = All(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                             If names Is Nothing Then Return
                                             names.Text = logo
                                             All(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                         End Sub)
            again.TabControl1.SelectedTab = again.TabPage8
            again.btnSetLogo.PerformClick()
        End Using
        Assert.Equal("logo9.png", again.lblLogoName.Text)
        ' Setting the logo stores both the file path and the file's bytes, here {1, 2, 3}, in the
        ' tblLogos row of type ReportsLogo.
        Dim row As DataRow = Query("SELECT sFilePath, oPicture FROM tblLogos WHERE Type='ReportsLogo'").Rows(0)
        Assert.Equal(logo, row(0))
        Assert.Equal(New Byte() {1, 2, 3}, row(1))
        again.Close()
        main.Close()
        File.Delete(logo)
    End Sub

    ''' <summary>Picks the word's row in the list as a user does (change and delete need it), then the action.</summary>
    Private Shared Sub Command(ByVal f As Form, ByVal word As String, ByVal action As Integer, ByVal button As String)
        ' FindItemWithText matches the first item whose text begins with the word. When adding a
        ' new word it finds nothing, and no row is selected.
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
        Using t As Timer = AnswerMessages()
            ' Both windows get the same steps: add NEWPN with action 0, add DELPN with action 3,
            ' change NEWPN to action 1, then delete DELPN. This leaves one row, NEWPN with action
            ' 1.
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
            ' Enter adds the typed phone; the second Enter tries a duplicate, which is refused
            ' with a message, so the list file keeps one line.
            KeyUp(admin.cboAdminName, Keys.Enter)
            KeyUp(admin.cboAdminName, Keys.Enter)
            admin.Close()
        End Using
        For Each table As String In {"tblAdminControl", "tblUsersControl"}
            Dim rows As DataTable = Query("SELECT SmsStartText, Action FROM " & table)
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("NEWPN", rows.Rows(0)(0))
            ' Action is read back as Long 1, the value set by the change step.
            Assert.Equal(1L, rows.Rows(0)(1))
        Next
        Assert.Equal({"+38591111"}, File.ReadAllLines(list))
        Assert.Contains("Admin phone number already in list!", Texts)
        ' A changed start text is written to the chosen user rule.
        Dim rename As New frmUserCtrl()
        rename.Show()
        ' The first rule row is selected and only its start text is edited. The change is written
        ' to that row rather than to a new one.
        rename.lvwUserCtrl.Items(0).Selected = True
        rename.txtSmsStartText.Text = "RENAMED"
        Using t As Timer = AnswerMessages()
            rename.btnChange.PerformClick()
        End Using
        rename.Close()
        Assert.Equal("RENAMED", Query("SELECT SmsStartText FROM tblUsersControl").Rows(0)(0))

        Dim main As New frmSMSReciever()
        main.Show()
        Dim shown As New List(Of Boolean)
        ' Records whether Enabled is shown checked each time a control window opens from the main
        ' window. Both must show the state saved earlier.
        Using t As Timer = AnswerDialogs(Sub(f)
                                             shown.Add(Ctl(Of CheckBox)(f, "chkEnabled").Checked)
                                             Ctl(Of Button)(f, "btnSave").PerformClick()
                                         End Sub)
            main.btnAdminControl.PerformClick()
            main.btnUserControl.PerformClick()
        End Using
        Assert.Equal({True, True}, shown)
        Assert.True(CBool(Field(main, "boolAdminEnabled")))
        ' The main window loads the admin phones from the saved list, in the same form as the
        ' file.
        Assert.Equal({"+38591111"}, CType(Field(main, "alAdminPhones"), ArrayList).Cast(Of String)())
        main.Close()
        File.Delete(list)
    End Sub

    <Fact>
    Public Sub MessageTimerAddsAndDeletesScheduledMessagesAndTheMainWindowStartsIt()
        FreshStart()
        Dim timer As New frmTimer()
        timer.Show()
        Using t As Timer = AnswerMessages()
            ' Two scheduled messages are added; the first time has a fraction of a second.
            For Each sms As String() In {New String() {"+3851", "first", "2030-01-02 10:00:00.25"}, New String() {"+3852", "second", "2030-01-03 11:30:00"}}
                timer.txtPhoneNumber.Text = sms(0)
                timer.txtSmsText.Text = sms(1)
                timer.dtpDateTime.Value = Date.Parse(sms(2))
                timer.btnAdd.PerformClick()
            Next
            Assert.Equal(2, timer.lvwSMStimer.Items.Count)
            ' The first row is selected, then its text is edited. Delete must still remove that
            ' row (+3851) and leave +3852.
            timer.lvwSMStimer.Items(0).Selected = True
            ' The chosen row is deleted even after its fields are edited.
            timer.txtSmsText.Text = "edited"
            timer.btnDelete.PerformClick()
        End Using
        Assert.Equal({"+3852"}, Query("SELECT PhoneNumber FROM tblSMSTimer").Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
        timer.chkEnabled.Checked = True
        timer.btnSave.PerformClick()
        timer.Close()

        Dim main As New frmSMSReciever()
        main.Show()
        ' Saving the timer dialog opened from the main window, with the schedule enabled, starts
        ' the window's tSmsTimer.
        Using t As Timer = AnswerDialogs(Sub(f) CType(f, frmTimer).btnSave.PerformClick())
            main.btnTimer.PerformClick()
        End Using
        Assert.True(main.tSmsTimer.Enabled)
        main.Close()
    End Sub

    ''' <summary>
    ''' Ten tables. The first three are the ones the phone number and receive/send import/export
    ''' covers, which is why the test below uses Take(3) on this order.
    ''' </summary>
    Private Shared ReadOnly Tables As String() = {
        "tblSMSTelNo", "tblSMSTelNoGroup", "tblSMSRS", "tblSMSdata", "tblAdminControl", "tblUsersControl",
        "tblSMSTimer", "tblPresetSMS", "tblCreditsTrans", "tblLogos"}

    ''' <summary>A table's rows as text, in a fixed order, without the autonumbers.</summary>
    Private Shared Function Dump(ByVal table As String) As String
        Dim rows As DataTable = Query("SELECT * FROM " & table)
        ' Columns named index and ID are skipped. Each value is converted with the invariant
        ' culture and joined by "|", so a row K1, 2 gives "K1|2".
        Dim lines = rows.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", rows.Columns.Cast(Of DataColumn)().
            Where(Function(c) c.ColumnName <> "index" AndAlso c.ColumnName <> "ID").Select(Function(c) Convert.ToString(r(c), Globalization.CultureInfo.InvariantCulture))))
        ' Lines are sorted ordinally, so the order the database returns rows in cannot change the
        ' result. An empty table gives "".
        Return String.Join(vbLf, lines.OrderBy(Function(l) l, StringComparer.Ordinal))
    End Function

    ''' <summary>
    ''' Seed puts rows into every table in Tables except tblLogos, using fixed values.
    ''' </summary>
    Private Shared Sub Seed()
        Query("INSERT INTO tblSMSTelNo VALUES ('+3851','Ana',2,1,0,'ana@x.hr',5,'01-111'), ('+3852','Bob',0,0,1,'',0,'')")
        Query("INSERT INTO tblSMSTelNoGroup VALUES (2,'VIP')")
        Query("INSERT INTO tblSMSRS (SMSRecieve,SMSSend) VALUES ('PRICE','10 EUR'), ('OPEN','9-17')")
        Query("INSERT INTO tblSMSdata (MessageDateTime,MessageType,MessageFromTo,MessageText) VALUES ('01.02.2026 10:00:00',1,'+3851','PRICE')")
        Query("INSERT INTO tblAdminControl VALUES ('NEWPN',3)")
        Query("INSERT INTO tblUsersControl VALUES ('DELPN',3)")
        Query("INSERT INTO tblSMSTimer VALUES (@p0,'+3852','Hi',0)", New Date(2030, 1, 2, 10, 0, 0))
        Query("INSERT INTO tblPresetSMS (Message) VALUES ('Hello')")
        Query("INSERT INTO tblCreditsTrans (PhoneNumber,DateTime,Credits,Price) VALUES ('+3851','01.02.2026 10:00:00','5','2')")
    End Sub

    <Fact>
    Public Sub ExportDeleteImportAsTextAndXmlThenBackupDeleteRestore()
        FreshStart()
        If Directory.Exists(DataDir) Then Directory.Delete(DataDir, True)
        Seed()
        ' This snapshot of every table is what the imports and the restore are compared against.
        Dim before As String() = Tables.Select(AddressOf Dump).ToArray()
        Dim f As New frmDataImportExport()
        f.Show()
        Using t As Timer = AnswerMessages()
            f.chkIPhoneNumbers.Checked = True
            f.chkIReceiveSend.Checked = True
            f.rbExportText.Checked = True
            f.txtExportFileName.Text = "t9"
            f.btnExport.PerformClick()
            f.rbExportXml.Checked = True
            f.txtExportFileName.Text = "x9"
            f.btnExport.PerformClick()
            ' Each pass deletes the three tables and imports only the files of one kind: the text
            ' export, then the XML export. Each pass must select three files and bring back the
            ' same rows.
            For Each kind As String In {".txt", ".xml"}
                f.chkDPhoneNumbers.Checked = True
                f.chkDReceiveSend.Checked = True
                f.btnDeleteData.PerformClick()
                Assert.Equal("", Dump("tblSMSTelNo") & Dump("tblSMSTelNoGroup") & Dump("tblSMSRS"))
                For i As Integer = 0 To f.ListBoxImport.Items.Count - 1
                    f.ListBoxImport.SetSelected(i, CStr(f.ListBoxImport.Items(i)).EndsWith(kind))
                Next
                Assert.Equal(3, f.ListBoxImport.SelectedItems.Count)
                f.btnImport.PerformClick()
                Assert.Equal(before.Take(3), Tables.Take(3).Select(AddressOf Dump))
            Next

            ' The backup is taken after both imports. Then every table is deleted, and the restore
            ' must return all ten dumps unchanged.
            f.btnBackup.PerformClick()
            f.btnDSelAll.PerformClick()
            f.btnDeleteData.PerformClick()
            Assert.Equal("", String.Concat(Tables.Select(AddressOf Dump)))
            f.btnRestore.PerformClick()
        End Using
        Assert.Equal(before, Tables.Select(AddressOf Dump))
        ' Only the confirmation prompts may have been shown; any other message would mean a step
        ' reported a problem.
        Assert.Empty(Texts.Where(Function(m) Not m.StartsWith("Are You sure")))
        ' A smaller logo replaces the backed-up image whole.
        For Each size As Integer In {250, 30}
            Query("UPDATE tblLogos SET oPicture = @p0", New Byte(size - 1) {})
            f.btnBackup.PerformClick()
        Next
        Assert.Equal(30L, New FileInfo(Path.Combine(DataDir, "Backup", "ReportsLogo.bmp")).Length)
        f.Close()
    End Sub

    <Fact>
    Public Sub PasswordProtectionGuardsTheRestoreFromTheTray()
        FreshStart()
        Dim main As New frmSMSReciever()
        main.Show()
        Dim password As String = ""
        Dim handled As New HashSet(Of Form)
        ' The handled set makes each options window filled only once, however often the callback
        ' sees it. Save is started with BeginInvoke, so it runs after the callback returns.
        Using t As Timer = AnswerMessages(Sub(f)
                                              Dim o As frmDataOptions = TryCast(f, frmDataOptions)
                                              If o Is Nothing OrElse Not handled.Add(o) Then Return
                                              o.chkPassProtection.Checked = True
                                              o.chkMoveToTray.Checked = True
                                              o.txtUserName.Text = "boss"
                                              o.txtPassword.Text = password
                                              o.BeginInvoke(New Action(AddressOf o.btnSave.PerformClick))
                                          End Sub)
            ' The first save has an empty password, so protection stays off and the "Input all
            ' needed informations!" message is shown. The second save, with a password, turns it
            ' on.
            main.btnDataOptions.PerformClick()
            Assert.False(CBool(Field(main, "boolPasswordProtected")))
            password = "s3cret"
            main.btnDataOptions.PerformClick()
        End Using
        Assert.Contains(Texts, Function(m) m.StartsWith("Input all needed informations!"))
        Assert.True(CBool(Field(main, "boolPasswordProtected")))

        ' Minimised (under the window manager), SizeChanged moves it to the tray.
        main.cboPort1.Text = "COM9"
        main.WindowState = FormWindowState.Minimized
        Assert.True(WaitFor(Function() Not main.ShowInTaskbar))
        ' While protected, a right click on the tray icon leaves it with no context menu.
        Raise(main, "NotifyIcon1_MouseDown", main.NotifyIcon1, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Assert.Null(main.NotifyIcon1.ContextMenuStrip)
        For Each typed As String In {"wrong", "s3cret"}
            Using t As Timer = AnswerDialogs(Sub(f)
                                                 Dim p As frmPassword = CType(f, frmPassword)
                                                 p.txtUserName.Text = "boss"
                                                 p.txtPassword.Text = typed
                                                 p.btnOK.PerformClick()
                                             End Sub)
                Raise(main, "NotifyIcon1_DoubleClick", main.NotifyIcon1, EventArgs.Empty)
            End Using
            If typed = "wrong" Then
                ' A wrong password keeps the window out of the taskbar and logs the invalid-login
                ' message. The correct one brings it back.
                Assert.False(main.ShowInTaskbar)
                Assert.Equal("Invalid user name or password!", main.lvwAppMessages.Items(0).SubItems(1).Text)
            End If
        Next
        ' Restored with the move-to-tray option saved, it stays restored and keeps what was typed.
        Settle()
        Assert.True(main.ShowInTaskbar)
        Assert.Equal("COM9", main.cboPort1.Text)
        main.Close()

        ' Started again with the option saved, it goes to the tray once shown.
        main = New frmSMSReciever()
        main.Show()
        Assert.True(WaitFor(Function() Not main.ShowInTaskbar))
        main.Close()
    End Sub

    <Fact>
    Public Sub TrayMenuAndFunctionKeysOpenTheWindows()
        FreshStart()
        Dim main As New frmSMSReciever()
        main.Show()
        ' Hidden from the taskbar by hand, the tray's show item must bring it back.
        main.ShowInTaskbar = False
        main.mnuNShowMain.PerformClick()
        Assert.True(main.ShowInTaskbar)

        Dim opened As New List(Of String)
        ' Records each opened window's name and closes it. The about window also records its
        ' registration label.
        Using t As Timer = AnswerDialogs(Sub(f)
                                             opened.Add(f.Name & If(TypeOf f Is frmAbout, " " & CType(f, frmAbout).lblRegister.Text, ""))
                                             f.Close()
                                         End Sub)
            main.AboutToolStripMenuItem.PerformClick()
            main.ImportExportToolStripMenuItem.PerformClick()
            ' F3 and F6 in the text box open the phone number window and the options window, in
            ' that order.
            KeyUp(main.txtTekst, Keys.F3)
            KeyUp(main.txtTekst, Keys.F6)
        End Using
        Assert.Equal({"frmAbout UNREGISTERED!", "frmDataImportExport", "frmDataPN", "frmDataOptions"}, opened)
        ' Exit from the tray menu closes and disposes the main window.
        main.mnuNExit.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub OptionsDatabaseTabStartsTheToolsFromTheProgramFolderAndSetsTheDefaultDatabase()
        FreshStart()
        Dim tools As String() = {Path.Combine(Folder, "Database Compact And Repair.exe"), Path.Combine(Folder, "Database Import Wizard.exe")}
        ' The tool programs are copied from the bin folder four levels above the test's base
        ' folder, so the options window finds them in the program folder.
        Dim built As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "bin"))
        For Each tool As String In tools
            File.Copy(Path.Combine(built, Path.GetFileName(tool)), tool, True)
        Next
        Environment.SetEnvironmentVariable("MONO_PATH", built)
        ' A tool counts as started when some process's /proc command line contains its path.
        Dim started As Func(Of String, Process) = Function(tool) Process.GetProcesses().FirstOrDefault(
            Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(tool))
        Dim options As New frmDataOptions()
        options.Show()
        options.TabControl1.SelectedTab = options.TabPage2
        Dim processes As Process() = {}
        Try
            Using t As Timer = AnswerMessages()
                ' The link label is clicked through its OnClick method. Each action first asks for
                ' confirmation, answered by AnswerMessages.
                Raise(options.LinklblCompactRepair, "OnClick", EventArgs.Empty)
                options.btnStartImportWiz.PerformClick()
                options.btnDefaultDatabase.PerformClick()
            End Using
            processes = tools.Select(started).ToArray()
            Assert.DoesNotContain(Nothing, processes)
            ' After three seconds both tools must still be running, so a start that fails at once
            ' is caught.
            Threading.Thread.Sleep(3000)
            Assert.All(processes, Sub(p) Assert.False(p.HasExited))
            Assert.Equal({"Start Compact/Repair Database?", "Start Data Import Wizzard?", "Set internal database as active?"}, Texts)
            ' Setting the default database points the connection at Database.mdb in the program
            ' folder.
            Assert.Equal(Folder & "\Database.mdb", New DatabaseConnection().Path)
        Finally
            ' Tools still running are killed and the copies deleted, even when an assert fails.
            For Each p As Process In processes.Where(Function(x) x IsNot Nothing AndAlso Not x.HasExited)
                p.Kill()
            Next
            options.Close()
            Environment.SetEnvironmentVariable("MONO_PATH", Nothing)
            Array.ForEach(tools, AddressOf File.Delete)
        End Try
    End Sub

    <Fact>
    Public Sub KeysSaveAndDeleteAndRestoreWithoutBackupKeepsTheData()
        FreshStart()
        If Directory.Exists(DataDir) Then Directory.Delete(DataDir, True)
        Query("INSERT INTO tblPresetSMS (Message) VALUES ('Hello')")
        Using t As Timer = AnswerMessages()
            Dim options As New frmDataOptions()
            options.Show()
            options.txtDataNotFound.Text = "Saved by F7"
            ' F7 saves the options, and the changed answer text is then found in the registry.
            KeyUp(options.txtDataNotFound, Keys.F7)
            options.Close()
            Assert.Equal("Saved by F7", Registry.LocalMachine.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS").GetValue("Data Not found"))

            Dim admin As New frmAdminCtrl()
            admin.Show()
            admin.txtSmsStartText.Text = "K1"
            admin.cboAction.SelectedIndex = 2
            ' F2 adds the typed rule, giving "K1|2"; F3 deletes the selected row.
            KeyUp(admin.txtSmsStartText, Keys.F2)
            Assert.Equal("K1|2", Dump("tblAdminControl"))
            admin.lvwAdminCtrl.Items(0).Selected = True
            KeyUp(admin.txtSmsStartText, Keys.F3)
            Assert.Equal("", Dump("tblAdminControl"))
            admin.Close()

            Dim data As New frmDataImportExport()
            data.Show()
            data.chkIPresetMsg.Checked = True
            data.txtExportFileName.Text = "k9"
            ' Enter in the file name box exports the checked preset messages as k9_PSET.xml in the
            ' data folder.
            KeyUp(data.txtExportFileName, Keys.Enter)
            Dim file As String = Path.Combine(DataDir, "k9_PSET.xml")
            Assert.True(IO.File.Exists(file))
            data.ListBoxImport.SelectedItem = "k9_PSET.xml"
            ' Delete removes the selected export file. F6 then tries a restore with no backup
            ' folder, which only reports "No backup files!" and leaves the preset row in place.
            KeyUp(data.ListBoxImport, Keys.Delete)
            Assert.False(IO.File.Exists(file))
            KeyUp(data.ListBoxImport, Keys.F6)
            data.Close()
        End Using
        Assert.Equal("No backup files!", Texts.Last())
        Assert.Equal("Hello", Dump("tblPresetSMS"))
    End Sub

End Class
