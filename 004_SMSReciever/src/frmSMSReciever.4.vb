Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMSReciever))
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.LinklblPresetMsg = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LinklblReReadPhoneSms = New System.Windows.Forms.LinkLabel()
        Me.chkCreditsRequired = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboSendType = New System.Windows.Forms.ComboBox()
        Me.chkSmsParking = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numValidity = New System.Windows.Forms.NumericUpDown()
        Me.chkWorkAsServer = New System.Windows.Forms.CheckBox()
        Me.btnSendSMS2Meny = New System.Windows.Forms.Button()
        Me.cboAction = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSendSMS = New System.Windows.Forms.Button()
        Me.txtTekst = New System.Windows.Forms.TextBox()
        Me.txtOtherEndAddress = New System.Windows.Forms.TextBox()
        Me.txtSCAddress = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkAuthorizationRequired = New System.Windows.Forms.CheckBox()
        Me.btnDataRS = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnPhoneNumbers = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnTimer = New System.Windows.Forms.Button()
        Me.btnAdminControl = New System.Windows.Forms.Button()
        Me.btnUserControl = New System.Windows.Forms.Button()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.btnDataOptions = New System.Windows.Forms.Button()
        Me.btnImportExport = New System.Windows.Forms.Button()
        Me.btnSMSlog = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.cboConnectionMode = New System.Windows.Forms.ComboBox()
        Me.cboConn1WorkAs = New System.Windows.Forms.ComboBox()
        Me.cboConn2WorkAs = New System.Windows.Forms.ComboBox()
        Me.btnDisconnect2 = New System.Windows.Forms.Button()
        Me.btnConnect2 = New System.Windows.Forms.Button()
        Me.cboConnectionMode2 = New System.Windows.Forms.ComboBox()
        Me.txtAccount = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtApiId = New System.Windows.Forms.TextBox()
        Me.txtPop3ServerUserName = New System.Windows.Forms.TextBox()
        Me.txtPop3ServerPassword = New System.Windows.Forms.TextBox()
        Me.LinklblClearLists = New System.Windows.Forms.LinkLabel()
        Me.cboPort1 = New System.Windows.Forms.ComboBox()
        Me.cboPort2 = New System.Windows.Forms.ComboBox()
        Me.cboServerName2 = New System.Windows.Forms.ComboBox()
        Me.txtRouteUser = New System.Windows.Forms.TextBox()
        Me.txtRoutePass = New System.Windows.Forms.TextBox()
        Me.txtRouteFrom = New System.Windows.Forms.TextBox()
        Me.txtNet2SmsUser = New System.Windows.Forms.TextBox()
        Me.txtNet2SmsPass = New System.Windows.Forms.TextBox()
        Me.txtNet2SmsFrom = New System.Windows.Forms.TextBox()
        Me.txtHttpPostAddress = New System.Windows.Forms.TextBox()
        Me.txtSmtpUserName = New System.Windows.Forms.TextBox()
        Me.txtSmtpPassword = New System.Windows.Forms.TextBox()
        Me.GroupBoxConn1 = New System.Windows.Forms.GroupBox()
        Me.panMail1 = New System.Windows.Forms.Panel()
        Me.cboPop3ServerName = New System.Windows.Forms.ComboBox()
        Me.cboServerName = New System.Windows.Forms.ComboBox()
        Me.lblMailServerName2 = New System.Windows.Forms.Label()
        Me.lblPop3ServerName = New System.Windows.Forms.Label()
        Me.lblPop3ServerUserName = New System.Windows.Forms.Label()
        Me.lblPop3ServerPassword = New System.Windows.Forms.Label()
        Me.pboConnType = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pboConn = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panATcomm = New System.Windows.Forms.Panel()
        Me.pboAtPhonePic = New System.Windows.Forms.PictureBox()
        Me.lblAtName = New System.Windows.Forms.Label()
        Me.lblAtBattery = New System.Windows.Forms.Label()
        Me.pboAtBatteryLevel = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblAtModel = New System.Windows.Forms.Label()
        Me.lblAtSignal = New System.Windows.Forms.Label()
        Me.LinklblAtReadInfo = New System.Windows.Forms.LinkLabel()
        Me.pboATSignal = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBoxConn2 = New System.Windows.Forms.GroupBox()
        Me.panMail2 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboMailSmtpServer = New System.Windows.Forms.ComboBox()
        Me.lblMailServerName = New System.Windows.Forms.Label()
        Me.lblMailSmtpServer = New System.Windows.Forms.Label()
        Me.panHttpPost = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.panSMSCnet2sms = New System.Windows.Forms.Panel()
        Me.LinklblNet2SmscCheckMsg = New System.Windows.Forms.LinkLabel()
        Me.lblMsgID = New System.Windows.Forms.Label()
        Me.txtNet2SmscMsgID = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.panSMSCroute = New System.Windows.Forms.Panel()
        Me.nudSMSCRoutoType = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pboConnType2 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pboConn2 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.panATcomm2 = New System.Windows.Forms.Panel()
        Me.pboAtPhonePic2 = New System.Windows.Forms.PictureBox()
        Me.lblAtName2 = New System.Windows.Forms.Label()
        Me.lblAtBattery2 = New System.Windows.Forms.Label()
        Me.pboAtBatteryLevel2 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblAtModel2 = New System.Windows.Forms.Label()
        Me.lblAtSignal2 = New System.Windows.Forms.Label()
        Me.LinklblAtReadInfo2 = New System.Windows.Forms.LinkLabel()
        Me.pboATSignal2 = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.panSMSC = New System.Windows.Forms.Panel()
        Me.lblApiId = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.GroupBoxSmsStatus = New System.Windows.Forms.GroupBox()
        Me.ContextMenuStatusBar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ParkedSMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuParkedSMSDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetCounterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetCounterReceived = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetCounterSent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetCounterInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetCounterFailed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetCounterAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetCounterUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuResetCounterAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvwAppMessages = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuAppMsg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAppRemoveSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAppRemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvwInfoMonitor = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuInfoMon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfoRemoveSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfoRemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvwServerMonitor = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuServMon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuServerRemoveSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuServerRemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tNotSentSms = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ImageListSignal = New System.Windows.Forms.ImageList(Me.components)
        Me.tSmsTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ImageListPhonePic = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuNotify = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNShowMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowOtherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiverSenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhoneNumbersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpSMSstatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpReceived = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpSent = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpFailed = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpAdmin = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbpParked = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImageListConnType = New System.Windows.Forms.ImageList(Me.components)
        Me.tClicatellPing = New System.Windows.Forms.Timer(Me.components)
        Me.Frame4.SuspendLayout()
        CType(Me.numValidity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxConn1.SuspendLayout()
        Me.panMail1.SuspendLayout()
        CType(Me.pboConnType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pboConn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panATcomm.SuspendLayout()
        CType(Me.pboAtPhonePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pboAtBatteryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pboATSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConn2.SuspendLayout()
        Me.panMail2.SuspendLayout()
        Me.panHttpPost.SuspendLayout()
        Me.panSMSCnet2sms.SuspendLayout()
        Me.panSMSCroute.SuspendLayout()
        CType(Me.nudSMSCRoutoType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pboConnType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pboConn2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panATcomm2.SuspendLayout()
        CType(Me.pboAtPhonePic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pboAtBatteryLevel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pboATSignal2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSMSC.SuspendLayout()
        Me.GroupBoxSmsStatus.SuspendLayout()
        Me.ContextMenuStatusBar.SuspendLayout()
        Me.ContextMenuAppMsg.SuspendLayout()
        Me.ContextMenuInfoMon.SuspendLayout()
        Me.ContextMenuServMon.SuspendLayout()
        Me.ContextMenuNotify.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.LinklblPresetMsg)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.Controls.Add(Me.LinklblReReadPhoneSms)
        Me.Frame4.Controls.Add(Me.chkCreditsRequired)
        Me.Frame4.Controls.Add(Me.Label14)
        Me.Frame4.Controls.Add(Me.cboSendType)
        Me.Frame4.Controls.Add(Me.chkSmsParking)
        Me.Frame4.Controls.Add(Me.Label7)
        Me.Frame4.Controls.Add(Me.numValidity)
        Me.Frame4.Controls.Add(Me.chkWorkAsServer)
        Me.Frame4.Controls.Add(Me.btnSendSMS2Meny)
        Me.Frame4.Controls.Add(Me.cboAction)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.btnSendSMS)
        Me.Frame4.Controls.Add(Me.txtTekst)
        Me.Frame4.Controls.Add(Me.txtOtherEndAddress)
        Me.Frame4.Controls.Add(Me.txtSCAddress)
        Me.Frame4.Controls.Add(Me.Label16)
        Me.Frame4.Controls.Add(Me.Label15)
        Me.Frame4.Controls.Add(Me.chkAuthorizationRequired)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(260, 8)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Frame4, False)
        Me.Frame4.Size = New System.Drawing.Size(432, 192)
        Me.Frame4.TabIndex = 37
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Options"
        '
        'LinklblPresetMsg
        '
        Me.LinklblPresetMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinklblPresetMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinklblPresetMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinklblPresetMsg.LinkArea = New System.Windows.Forms.LinkArea(1, 15)
        Me.LinklblPresetMsg.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinklblPresetMsg.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.LinklblPresetMsg.Location = New System.Drawing.Point(16, 113)
        Me.LinklblPresetMsg.Name = "LinklblPresetMsg"
        Me.HelpProvider1.SetShowHelp(Me.LinklblPresetMsg, False)
        Me.LinklblPresetMsg.Size = New System.Drawing.Size(112, 16)
        Me.LinklblPresetMsg.TabIndex = 93
        Me.LinklblPresetMsg.TabStop = True
        Me.LinklblPresetMsg.Text = "(preset messages)"
        Me.ToolTip1.SetToolTip(Me.LinklblPresetMsg, "Choose one of preset messages.")
        Me.LinklblPresetMsg.UseCompatibleTextRendering = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(16, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label17, False)
        Me.Label17.Size = New System.Drawing.Size(112, 20)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Text:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinklblReReadPhoneSms
        '
        Me.LinklblReReadPhoneSms.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinklblReReadPhoneSms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinklblReReadPhoneSms.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinklblReReadPhoneSms.LinkArea = New System.Windows.Forms.LinkArea(0, 15)
        Me.LinklblReReadPhoneSms.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinklblReReadPhoneSms.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.LinklblReReadPhoneSms.Location = New System.Drawing.Point(200, 152)
        Me.LinklblReReadPhoneSms.Name = "LinklblReReadPhoneSms"
        Me.HelpProvider1.SetShowHelp(Me.LinklblReReadPhoneSms, False)
        Me.LinklblReReadPhoneSms.Size = New System.Drawing.Size(136, 16)
        Me.LinklblReReadPhoneSms.TabIndex = 91
        Me.LinklblReReadPhoneSms.TabStop = True
        Me.LinklblReReadPhoneSms.Text = "Read from phone"
        Me.LinklblReReadPhoneSms.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LinklblReReadPhoneSms, "Read phone message memory. Usefull in case of connection loss.")
        Me.LinklblReReadPhoneSms.UseMnemonic = False
        Me.LinklblReReadPhoneSms.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        '
        'chkCreditsRequired
        '
        Me.chkCreditsRequired.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCreditsRequired.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCreditsRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkCreditsRequired.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreditsRequired.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkCreditsRequired.Location = New System.Drawing.Point(200, 164)
        Me.chkCreditsRequired.Name = "chkCreditsRequired"
        Me.chkCreditsRequired.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.chkCreditsRequired, False)
        Me.chkCreditsRequired.Size = New System.Drawing.Size(136, 24)
        Me.chkCreditsRequired.TabIndex = 92
        Me.chkCreditsRequired.Text = "Credits required:"
        Me.ToolTip1.SetToolTip(Me.chkCreditsRequired, "Requiring enough credits when sending message")
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(16, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label14, False)
        Me.Label14.Size = New System.Drawing.Size(112, 20)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "Send type:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSendType
        '
        Me.cboSendType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSendType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSendType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboSendType.ItemHeight = 13
        Me.cboSendType.Items.AddRange(New Object() {"Allways", "Never", "When data found"})
        Me.cboSendType.Location = New System.Drawing.Point(144, 37)
        Me.cboSendType.Name = "cboSendType"
        Me.HelpProvider1.SetShowHelp(Me.cboSendType, False)
        Me.cboSendType.Size = New System.Drawing.Size(192, 21)
        Me.cboSendType.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.cboSendType, "Select send type")
        '
        'chkSmsParking
        '
        Me.chkSmsParking.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSmsParking.BackColor = System.Drawing.SystemColors.Window
        Me.chkSmsParking.BackgroundImage = My.Resources.buttons_72x40
        Me.chkSmsParking.Checked = True
        Me.chkSmsParking.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSmsParking.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSmsParking.FlatAppearance.BorderSize = 0
        Me.chkSmsParking.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkSmsParking.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSmsParking.Image = CType(resources.GetObject("chkSmsParking.Image"), System.Drawing.Image)
        Me.chkSmsParking.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkSmsParking.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSmsParking.Location = New System.Drawing.Point(352, 56)
        Me.chkSmsParking.Name = "chkSmsParking"
        Me.HelpProvider1.SetShowHelp(Me.chkSmsParking, False)
        Me.chkSmsParking.Size = New System.Drawing.Size(72, 40)
        Me.chkSmsParking.TabIndex = 88
        Me.chkSmsParking.Text = "Msg Parking"
        Me.chkSmsParking.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkSmsParking, "When large amounth of messages is expecting to be processed!")
        Me.chkSmsParking.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(19, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label7, False)
        Me.Label7.Size = New System.Drawing.Size(109, 21)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "Validity:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numValidity
        '
        Me.numValidity.BackColor = System.Drawing.Color.White
        Me.numValidity.Cursor = System.Windows.Forms.Cursors.Default
        Me.numValidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.numValidity.Location = New System.Drawing.Point(144, 149)
        Me.numValidity.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numValidity.Name = "numValidity"
        Me.numValidity.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.numValidity, False)
        Me.numValidity.Size = New System.Drawing.Size(50, 20)
        Me.numValidity.TabIndex = 87
        Me.numValidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numValidity, "SMS Validity period. Recommended: maximum number!")
        Me.numValidity.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'chkWorkAsServer
        '
        Me.chkWorkAsServer.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkWorkAsServer.BackColor = System.Drawing.SystemColors.Window
        Me.chkWorkAsServer.BackgroundImage = My.Resources.buttons_72x40
        Me.chkWorkAsServer.Checked = True
        Me.chkWorkAsServer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWorkAsServer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkWorkAsServer.FlatAppearance.BorderSize = 0
        Me.chkWorkAsServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkWorkAsServer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWorkAsServer.Image = My.Resources._RunAsServer
        Me.chkWorkAsServer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkWorkAsServer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWorkAsServer.Location = New System.Drawing.Point(352, 16)
        Me.chkWorkAsServer.Name = "chkWorkAsServer"
        Me.HelpProvider1.SetShowHelp(Me.chkWorkAsServer, False)
        Me.chkWorkAsServer.Size = New System.Drawing.Size(72, 40)
        Me.chkWorkAsServer.TabIndex = 4
        Me.chkWorkAsServer.Text = "Run as server"
        Me.chkWorkAsServer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkWorkAsServer, "Run as server (enable proccesing received messages)")
        Me.chkWorkAsServer.UseVisualStyleBackColor = False
        '
        'btnSendSMS2Meny
        '
        Me.btnSendSMS2Meny.BackColor = System.Drawing.SystemColors.Window
        Me.btnSendSMS2Meny.BackgroundImage = My.Resources.buttons_72x40
        Me.btnSendSMS2Meny.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendSMS2Meny.FlatAppearance.BorderSize = 0
        Me.btnSendSMS2Meny.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendSMS2Meny.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSendSMS2Meny.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSendSMS2Meny.Image = My.Resources._Send2Many
        Me.btnSendSMS2Meny.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendSMS2Meny.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSendSMS2Meny.Location = New System.Drawing.Point(352, 144)
        Me.btnSendSMS2Meny.Name = "btnSendSMS2Meny"
        Me.btnSendSMS2Meny.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.btnSendSMS2Meny, False)
        Me.btnSendSMS2Meny.Size = New System.Drawing.Size(72, 40)
        Me.btnSendSMS2Meny.TabIndex = 6
        Me.btnSendSMS2Meny.Text = "Send 2 Many"
        Me.btnSendSMS2Meny.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSendSMS2Meny, "Send same message to all selected numbers")
        Me.btnSendSMS2Meny.UseVisualStyleBackColor = False
        '
        'cboAction
        '
        Me.cboAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboAction.ItemHeight = 13
        Me.cboAction.Items.AddRange(New Object() {"Send text message", "Send News Flash message"})
        Me.cboAction.Location = New System.Drawing.Point(144, 16)
        Me.cboAction.Name = "cboAction"
        Me.HelpProvider1.SetShowHelp(Me.cboAction, False)
        Me.cboAction.Size = New System.Drawing.Size(192, 21)
        Me.cboAction.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboAction, "Select action")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label4, False)
        Me.Label4.Size = New System.Drawing.Size(112, 20)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Action:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSendSMS
        '
        Me.btnSendSMS.BackColor = System.Drawing.SystemColors.Window
        Me.btnSendSMS.BackgroundImage = My.Resources.buttons_72x40
        Me.btnSendSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendSMS.FlatAppearance.BorderSize = 0
        Me.btnSendSMS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSendSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSendSMS.Image = My.Resources._SendSMS
        Me.btnSendSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSendSMS.Location = New System.Drawing.Point(352, 104)
        Me.btnSendSMS.Name = "btnSendSMS"
        Me.btnSendSMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.btnSendSMS, False)
        Me.btnSendSMS.Size = New System.Drawing.Size(72, 40)
        Me.btnSendSMS.TabIndex = 5
        Me.btnSendSMS.Text = "Send" & vbCrLf & "msg"
        Me.btnSendSMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSendSMS, "Send single message")
        Me.btnSendSMS.UseVisualStyleBackColor = False
        '
        'txtTekst
        '
        Me.txtTekst.AcceptsReturn = True
        Me.txtTekst.BackColor = System.Drawing.SystemColors.Window
        Me.txtTekst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTekst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtTekst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTekst.Location = New System.Drawing.Point(144, 98)
        Me.txtTekst.MaxLength = 210
        Me.txtTekst.Multiline = True
        Me.txtTekst.Name = "txtTekst"
        Me.txtTekst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTekst.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider1.SetShowHelp(Me.txtTekst, False)
        Me.txtTekst.Size = New System.Drawing.Size(192, 51)
        Me.txtTekst.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtTekst, "Message text")
        '
        'txtOtherEndAddress
        '
        Me.txtOtherEndAddress.AcceptsReturn = True
        Me.txtOtherEndAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtOtherEndAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOtherEndAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtOtherEndAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOtherEndAddress.Location = New System.Drawing.Point(144, 78)
        Me.txtOtherEndAddress.MaxLength = 0
        Me.txtOtherEndAddress.Name = "txtOtherEndAddress"
        Me.txtOtherEndAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtOtherEndAddress, False)
        Me.txtOtherEndAddress.Size = New System.Drawing.Size(192, 20)
        Me.txtOtherEndAddress.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtOtherEndAddress, "Type other-end address")
        '
        'txtSCAddress
        '
        Me.txtSCAddress.AcceptsReturn = True
        Me.txtSCAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtSCAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSCAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSCAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSCAddress.Location = New System.Drawing.Point(144, 58)
        Me.txtSCAddress.MaxLength = 0
        Me.txtSCAddress.Name = "txtSCAddress"
        Me.txtSCAddress.ReadOnly = True
        Me.txtSCAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtSCAddress, False)
        Me.txtSCAddress.Size = New System.Drawing.Size(192, 20)
        Me.txtSCAddress.TabIndex = 38
        Me.txtSCAddress.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtSCAddress, "SMS service center address")
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(16, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label16, False)
        Me.Label16.Size = New System.Drawing.Size(112, 20)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "Other-end address:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(16, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label15, False)
        Me.Label15.Size = New System.Drawing.Size(112, 20)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "SC address:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAuthorizationRequired
        '
        Me.chkAuthorizationRequired.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuthorizationRequired.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAuthorizationRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkAuthorizationRequired.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAuthorizationRequired.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAuthorizationRequired.Location = New System.Drawing.Point(16, 164)
        Me.chkAuthorizationRequired.Name = "chkAuthorizationRequired"
        Me.chkAuthorizationRequired.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.chkAuthorizationRequired, False)
        Me.chkAuthorizationRequired.Size = New System.Drawing.Size(168, 24)
        Me.chkAuthorizationRequired.TabIndex = 86
        Me.chkAuthorizationRequired.Text = "Authorization required:"
        Me.ToolTip1.SetToolTip(Me.chkAuthorizationRequired, "Requiring authorization when sending message")
        '
        'btnDataRS
        '
        Me.btnDataRS.BackColor = System.Drawing.SystemColors.Window
        Me.btnDataRS.BackgroundImage = My.Resources.buttons_160x40
        Me.btnDataRS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDataRS.FlatAppearance.BorderSize = 0
        Me.btnDataRS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDataRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnDataRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDataRS.Image = My.Resources._ReceiverSender2
        Me.btnDataRS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDataRS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDataRS.Location = New System.Drawing.Point(8, 16)
        Me.btnDataRS.Name = "btnDataRS"
        Me.HelpProvider1.SetShowHelp(Me.btnDataRS, False)
        Me.btnDataRS.Size = New System.Drawing.Size(160, 40)
        Me.btnDataRS.TabIndex = 0
        Me.btnDataRS.Text = "Receiver/Sender"
        Me.btnDataRS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDataRS, "Manage data that will be recieved and sent by your connection")
        Me.btnDataRS.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.Window
        Me.btnExit.BackgroundImage = My.Resources.buttons_160x40
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExit.Image = My.Resources._Exit2
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(8, 376)
        Me.btnExit.Name = "btnExit"
        Me.HelpProvider1.SetShowHelp(Me.btnExit, False)
        Me.btnExit.Size = New System.Drawing.Size(160, 40)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "Exit"
        Me.ToolTip1.SetToolTip(Me.btnExit, "Exit application")
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnPhoneNumbers
        '
        Me.btnPhoneNumbers.BackColor = System.Drawing.SystemColors.Window
        Me.btnPhoneNumbers.BackgroundImage = My.Resources.buttons_160x40
        Me.btnPhoneNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPhoneNumbers.FlatAppearance.BorderSize = 0
        Me.btnPhoneNumbers.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPhoneNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnPhoneNumbers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPhoneNumbers.Image = My.Resources._PhoneNumbers2
        Me.btnPhoneNumbers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPhoneNumbers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPhoneNumbers.Location = New System.Drawing.Point(8, 56)
        Me.btnPhoneNumbers.Name = "btnPhoneNumbers"
        Me.HelpProvider1.SetShowHelp(Me.btnPhoneNumbers, False)
        Me.btnPhoneNumbers.Size = New System.Drawing.Size(160, 40)
        Me.btnPhoneNumbers.TabIndex = 1
        Me.btnPhoneNumbers.Text = "    Phone book"
        Me.ToolTip1.SetToolTip(Me.btnPhoneNumbers, "Manage phone numbers that will be authorized to use this service")
        Me.btnPhoneNumbers.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnTimer)
        Me.GroupBox1.Controls.Add(Me.btnAdminControl)
        Me.GroupBox1.Controls.Add(Me.btnUserControl)
        Me.GroupBox1.Controls.Add(Me.btnAbout)
        Me.GroupBox1.Controls.Add(Me.btnDataOptions)
        Me.GroupBox1.Controls.Add(Me.btnImportExport)
        Me.GroupBox1.Controls.Add(Me.btnSMSlog)
        Me.GroupBox1.Controls.Add(Me.btnPhoneNumbers)
        Me.GroupBox1.Controls.Add(Me.btnDataRS)
        Me.GroupBox1.Controls.Add(Me.btnExit)
        Me.GroupBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(768, 248)
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, False)
        Me.GroupBox1.Size = New System.Drawing.Size(176, 424)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Command Editor"
        '
        'btnTimer
        '
        Me.btnTimer.BackColor = System.Drawing.SystemColors.Window
        Me.btnTimer.BackgroundImage = My.Resources.buttons_160x40
        Me.btnTimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTimer.FlatAppearance.BorderSize = 0
        Me.btnTimer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnTimer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTimer.Image = My.Resources._Timer2
        Me.btnTimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTimer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTimer.Location = New System.Drawing.Point(8, 216)
        Me.btnTimer.Name = "btnTimer"
        Me.HelpProvider1.SetShowHelp(Me.btnTimer, False)
        Me.btnTimer.Size = New System.Drawing.Size(160, 40)
        Me.btnTimer.TabIndex = 8
        Me.btnTimer.Text = "      Message timer"
        Me.ToolTip1.SetToolTip(Me.btnTimer, "Send message at desired time")
        Me.btnTimer.UseVisualStyleBackColor = False
        '
        'btnAdminControl
        '
        Me.btnAdminControl.BackColor = System.Drawing.SystemColors.Window
        Me.btnAdminControl.BackgroundImage = My.Resources.buttons_160x40
        Me.btnAdminControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdminControl.FlatAppearance.BorderSize = 0
        Me.btnAdminControl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdminControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAdminControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdminControl.Image = My.Resources._Admin2
        Me.btnAdminControl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdminControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdminControl.Location = New System.Drawing.Point(8, 136)
        Me.btnAdminControl.Name = "btnAdminControl"
        Me.HelpProvider1.SetShowHelp(Me.btnAdminControl, False)
        Me.btnAdminControl.Size = New System.Drawing.Size(160, 40)
        Me.btnAdminControl.TabIndex = 7
        Me.btnAdminControl.Text = "    Admin control"
        Me.ToolTip1.SetToolTip(Me.btnAdminControl, "Administrator application control")
        Me.btnAdminControl.UseVisualStyleBackColor = False
        '
        'btnUserControl
        '
        Me.btnUserControl.BackColor = System.Drawing.SystemColors.Window
        Me.btnUserControl.BackgroundImage = My.Resources.buttons_160x40
        Me.btnUserControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUserControl.FlatAppearance.BorderSize = 0
        Me.btnUserControl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUserControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnUserControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUserControl.Image = My.Resources._User2
        Me.btnUserControl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUserControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUserControl.Location = New System.Drawing.Point(8, 176)
        Me.btnUserControl.Name = "btnUserControl"
        Me.HelpProvider1.SetShowHelp(Me.btnUserControl, False)
        Me.btnUserControl.Size = New System.Drawing.Size(160, 40)
        Me.btnUserControl.TabIndex = 6
        Me.btnUserControl.Text = "    User control"
        Me.ToolTip1.SetToolTip(Me.btnUserControl, "User application control")
        Me.btnUserControl.UseVisualStyleBackColor = False
        '
        'btnAbout
        '
        Me.btnAbout.BackColor = System.Drawing.SystemColors.Window
        Me.btnAbout.BackgroundImage = My.Resources.buttons_160x40
        Me.btnAbout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbout.FlatAppearance.BorderSize = 0
        Me.btnAbout.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAbout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbout.Image = My.Resources._About2
        Me.btnAbout.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbout.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAbout.Location = New System.Drawing.Point(8, 336)
        Me.btnAbout.Name = "btnAbout"
        Me.HelpProvider1.SetShowHelp(Me.btnAbout, False)
        Me.btnAbout.Size = New System.Drawing.Size(160, 40)
        Me.btnAbout.TabIndex = 5
        Me.btnAbout.Text = " About"
        Me.ToolTip1.SetToolTip(Me.btnAbout, "About this product")
        Me.btnAbout.UseVisualStyleBackColor = False
        '
        'btnDataOptions
        '
        Me.btnDataOptions.BackColor = System.Drawing.SystemColors.Window
        Me.btnDataOptions.BackgroundImage = My.Resources.buttons_160x40
        Me.btnDataOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDataOptions.FlatAppearance.BorderSize = 0
        Me.btnDataOptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDataOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnDataOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDataOptions.Image = My.Resources._Options2
        Me.btnDataOptions.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDataOptions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDataOptions.Location = New System.Drawing.Point(8, 296)
        Me.btnDataOptions.Name = "btnDataOptions"
        Me.HelpProvider1.SetShowHelp(Me.btnDataOptions, False)
        Me.btnDataOptions.Size = New System.Drawing.Size(160, 40)
        Me.btnDataOptions.TabIndex = 4
        Me.btnDataOptions.Text = "  Options"
        Me.ToolTip1.SetToolTip(Me.btnDataOptions, "Data options window")
        Me.btnDataOptions.UseVisualStyleBackColor = False
        '
        'btnImportExport
        '
        Me.btnImportExport.BackColor = System.Drawing.SystemColors.Window
        Me.btnImportExport.BackgroundImage = My.Resources.buttons_160x40
        Me.btnImportExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportExport.FlatAppearance.BorderSize = 0
        Me.btnImportExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImportExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnImportExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnImportExport.Image = My.Resources._ImportExport2
        Me.btnImportExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportExport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImportExport.Location = New System.Drawing.Point(8, 256)
        Me.btnImportExport.Name = "btnImportExport"
        Me.HelpProvider1.SetShowHelp(Me.btnImportExport, False)
        Me.btnImportExport.Size = New System.Drawing.Size(160, 40)
        Me.btnImportExport.TabIndex = 3
        Me.btnImportExport.Text = "      Import / Export"
        Me.ToolTip1.SetToolTip(Me.btnImportExport, "Import/Export/Delete data")
        Me.btnImportExport.UseVisualStyleBackColor = False
        '
        'btnSMSlog
        '
        Me.btnSMSlog.BackColor = System.Drawing.SystemColors.Window
        Me.btnSMSlog.BackgroundImage = My.Resources.buttons_160x40
        Me.btnSMSlog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSMSlog.FlatAppearance.BorderSize = 0
        Me.btnSMSlog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSMSlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSMSlog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSMSlog.Image = My.Resources._Log2
        Me.btnSMSlog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMSlog.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSMSlog.Location = New System.Drawing.Point(8, 96)
        Me.btnSMSlog.Name = "btnSMSlog"
        Me.HelpProvider1.SetShowHelp(Me.btnSMSlog, False)
        Me.btnSMSlog.Size = New System.Drawing.Size(160, 40)
        Me.btnSMSlog.TabIndex = 2
        Me.btnSMSlog.Text = "   Message log"
        Me.ToolTip1.SetToolTip(Me.btnSMSlog, "Review all message activities")
        Me.btnSMSlog.UseVisualStyleBackColor = False
        '
        'btnDisconnect
        '
        Me.btnDisconnect.BackColor = System.Drawing.SystemColors.Window
        Me.btnDisconnect.BackgroundImage = My.Resources.buttons_96x24
        Me.btnDisconnect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisconnect.FlatAppearance.BorderSize = 0
        Me.btnDisconnect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisconnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDisconnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDisconnect.Image = My.Resources._Disconnect
        Me.btnDisconnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDisconnect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDisconnect.Location = New System.Drawing.Point(128, 80)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.btnDisconnect, False)
        Me.btnDisconnect.Size = New System.Drawing.Size(96, 24)
        Me.btnDisconnect.TabIndex = 3
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDisconnect, "Disconnect")
        Me.btnDisconnect.UseVisualStyleBackColor = False
        '
        'btnConnect
        '
        Me.btnConnect.BackColor = System.Drawing.SystemColors.Window
        Me.btnConnect.BackgroundImage = My.Resources.buttons_96x24
        Me.btnConnect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConnect.FlatAppearance.BorderSize = 0
        Me.btnConnect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConnect.Image = My.Resources._Connect
        Me.btnConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConnect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnConnect.Location = New System.Drawing.Point(16, 80)
        Me.btnConnect.Name = "btnConnect"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
#End Region

End Class
