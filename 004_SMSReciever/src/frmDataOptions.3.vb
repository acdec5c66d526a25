Partial Public Class frmDataOptions
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataOptions))
        Me.txtDataNotFound = New System.Windows.Forms.TextBox
        Me.txtAuthorizationFailure = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.chkReadPhoneSms = New System.Windows.Forms.CheckBox
        Me.chkMoveToTray = New System.Windows.Forms.CheckBox
        Me.chkConnectConn2 = New System.Windows.Forms.CheckBox
        Me.chkConnectConn1 = New System.Windows.Forms.CheckBox
        Me.chkAutoStart = New System.Windows.Forms.CheckBox
        Me.chkPassProtection = New System.Windows.Forms.CheckBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinklblCompactRepair = New System.Windows.Forms.LinkLabel
        Me.btnStartWizard = New System.Windows.Forms.Button
        Me.btnDefaultDatabase = New System.Windows.Forms.Button
        Me.txtMailForwardAddress = New System.Windows.Forms.TextBox
        Me.chkMailForwarding = New System.Windows.Forms.CheckBox
        Me.txtIntPhoneCode = New System.Windows.Forms.TextBox
        Me.nudMailTimerCheck = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtNoCreditsLeft = New System.Windows.Forms.TextBox
        Me.txtUserNotRegistered = New System.Windows.Forms.TextBox
        Me.lblLogoName = New System.Windows.Forms.Label
        Me.btnSetLogo = New System.Windows.Forms.Button
        Me.cboKnownModemsSet = New System.Windows.Forms.ComboBox
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.cboFlowControl = New System.Windows.Forms.ComboBox
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.cboDataBits = New System.Windows.Forms.ComboBox
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.cboKnownModemsSet2 = New System.Windows.Forms.ComboBox
        Me.txtPIN2 = New System.Windows.Forms.TextBox
        Me.cboFlowControl2 = New System.Windows.Forms.ComboBox
        Me.cboStopBits2 = New System.Windows.Forms.ComboBox
        Me.cboParity2 = New System.Windows.Forms.ComboBox
        Me.cboDataBits2 = New System.Windows.Forms.ComboBox
        Me.cboBaudRate2 = New System.Windows.Forms.ComboBox
        Me.nudSendDelay = New System.Windows.Forms.NumericUpDown
        Me.nudTimeout = New System.Windows.Forms.NumericUpDown
        Me.nudModemConnTimer = New System.Windows.Forms.NumericUpDown
        Me.nudModemConnTimer2 = New System.Windows.Forms.NumericUpDown
        Me.nudTimeout2 = New System.Windows.Forms.NumericUpDown
        Me.nudSendDelay2 = New System.Windows.Forms.NumericUpDown
        Me.nudModemReadTimeout2 = New System.Windows.Forms.NumericUpDown
        Me.nudModemReadTimeout = New System.Windows.Forms.NumericUpDown
        Me.txtModemInitString = New System.Windows.Forms.TextBox
        Me.txtModemInitString2 = New System.Windows.Forms.TextBox
        Me.cboMsgMemory = New System.Windows.Forms.ComboBox
        Me.chkModemAutoDelNewMsg = New System.Windows.Forms.CheckBox
        Me.btnStartImportWiz = New System.Windows.Forms.Button
        Me.nudMailPop3Port = New System.Windows.Forms.NumericUpDown
        Me.nudMailSmtpPort = New System.Windows.Forms.NumericUpDown
        Me.txtMailFrom = New System.Windows.Forms.TextBox
        Me.txtMailSubject = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label60 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.lblMailSubject = New System.Windows.Forms.Label
        Me.lblMailFrom = New System.Windows.Forms.Label
        Me.chkMailSSL2 = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkMailSSL = New System.Windows.Forms.CheckBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.linklblInetDefault = New System.Windows.Forms.LinkLabel
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.nudCreditCost = New System.Windows.Forms.NumericUpDown
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtTitleCharts = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTitleLog = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtTitlePN = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtTitleRS = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTitleMain = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.linklblConn1ModemDefault = New System.Windows.Forms.LinkLabel
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.linklblConn1ModemDefault2 = New System.Windows.Forms.LinkLabel
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        CType(Me.nudMailTimerCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSendDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudModemConnTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudModemConnTimer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTimeout2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSendDelay2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudModemReadTimeout2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudModemReadTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMailPop3Port, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMailSmtpPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCreditCost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDataNotFound
        '
        Me.txtDataNotFound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtDataNotFound.Location = New System.Drawing.Point(37, 24)
        Me.txtDataNotFound.Name = "txtDataNotFound"
        Me.txtDataNotFound.Size = New System.Drawing.Size(288, 20)
        Me.txtDataNotFound.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDataNotFound, "Message to send when no data is found.")
        '
        'txtAuthorizationFailure
        '
        Me.txtAuthorizationFailure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtAuthorizationFailure.Location = New System.Drawing.Point(37, 64)
        Me.txtAuthorizationFailure.Name = "txtAuthorizationFailure"
        Me.txtAuthorizationFailure.Size = New System.Drawing.Size(288, 20)
        Me.txtAuthorizationFailure.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAuthorizationFailure, "Message to send when authorization is needed.")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(37, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Authorization failure:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(37, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data not found:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Window
        Me.btnClose.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(251, 243)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Window
        Me.btnSave.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSave.Image = My.Resources.Resources.save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(65, 243)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save "
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'chkReadPhoneSms
        '
        Me.chkReadPhoneSms.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReadPhoneSms.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkReadPhoneSms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkReadPhoneSms.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkReadPhoneSms.Location = New System.Drawing.Point(18, 100)
        Me.chkReadPhoneSms.Name = "chkReadPhoneSms"
        Me.chkReadPhoneSms.Size = New System.Drawing.Size(328, 16)
        Me.chkReadPhoneSms.TabIndex = 8
        Me.chkReadPhoneSms.Text = "Read and process SMS from phone memory after conn."
        Me.ToolTip1.SetToolTip(Me.chkReadPhoneSms, "Read all messages from phone memory and process them just as they were received af" & _
                "ter connection")
        '
        'chkMoveToTray
        '
        Me.chkMoveToTray.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMoveToTray.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMoveToTray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkMoveToTray.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkMoveToTray.Location = New System.Drawing.Point(18, 126)
        Me.chkMoveToTray.Name = "chkMoveToTray"
        Me.chkMoveToTray.Size = New System.Drawing.Size(328, 16)
        Me.chkMoveToTray.TabIndex = 3
        Me.chkMoveToTray.Text = "Hide to taskbar after application is loaded"
        Me.ToolTip1.SetToolTip(Me.chkMoveToTray, "Auto hide to taskbar")
        '
        'chkConnectConn2
        '
        Me.chkConnectConn2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConnectConn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkConnectConn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkConnectConn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkConnectConn2.Location = New System.Drawing.Point(18, 74)
        Me.chkConnectConn2.Name = "chkConnectConn2"
        Me.chkConnectConn2.Size = New System.Drawing.Size(328, 16)
        Me.chkConnectConn2.TabIndex = 2
        Me.chkConnectConn2.Text = "Try to connect Connection2 after application is loaded"
        Me.ToolTip1.SetToolTip(Me.chkConnectConn2, "Connect to Connection2 after application load. Be sure that all parameters are wel" & _
                "l set!")
        '
        'chkConnectConn1
        '
        Me.chkConnectConn1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConnectConn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkConnectConn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkConnectConn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkConnectConn1.Location = New System.Drawing.Point(18, 48)
        Me.chkConnectConn1.Name = "chkConnectConn1"
        Me.chkConnectConn1.Size = New System.Drawing.Size(328, 16)
        Me.chkConnectConn1.TabIndex = 1
        Me.chkConnectConn1.Text = "Try to connect Connection1 after application is loaded"
        Me.ToolTip1.SetToolTip(Me.chkConnectConn1, "Connect to Connection1 after application load. Be sure that all parameters are wel" & _
                "l set!")
        '
        'chkAutoStart
        '
        Me.chkAutoStart.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAutoStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkAutoStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAutoStart.Location = New System.Drawing.Point(18, 22)
        Me.chkAutoStart.Name = "chkAutoStart"
        Me.chkAutoStart.Size = New System.Drawing.Size(328, 16)
        Me.chkAutoStart.TabIndex = 0
        Me.chkAutoStart.Text = "Automatic application start with Windows"
        Me.ToolTip1.SetToolTip(Me.chkAutoStart, "Check this option to auto-start with Windows. Make sure to uncheck it before unins" & _
                "talling application!")
        '
        'chkPassProtection
        '
        Me.chkPassProtection.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPassProtection.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkPassProtection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkPassProtection.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkPassProtection.ImageIndex = 1
        Me.chkPassProtection.ImageList = Me.ImageList1
        Me.chkPassProtection.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkPassProtection.Location = New System.Drawing.Point(129, 102)
        Me.chkPassProtection.Name = "chkPassProtection"
        Me.chkPassProtection.Size = New System.Drawing.Size(112, 48)
        Me.chkPassProtection.TabIndex = 2
        Me.chkPassProtection.Text = "Enable protection"
        Me.chkPassProtection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkPassProtection, "Check to enable password protection")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtPassword.Location = New System.Drawing.Point(137, 62)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(176, 20)
        Me.txtPassword.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPassword, "Type password. Recommended not less than 4 chars")
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtUserName.Location = New System.Drawing.Point(137, 22)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(176, 20)
        Me.txtUserName.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtUserName, "Type user name. Recommended not less than 4 chars")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(49, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Password:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(49, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "User name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinklblCompactRepair
        '
        Me.LinklblCompactRepair.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinklblCompactRepair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinklblCompactRepair.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinklblCompactRepair.LinkArea = New System.Windows.Forms.LinkArea(0, 23)
        Me.LinklblCompactRepair.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinklblCompactRepair.LinkColor = System.Drawing.SystemColors.ControlText
        Me.LinklblCompactRepair.Location = New System.Drawing.Point(139, 133)
        Me.LinklblCompactRepair.Name = "LinklblCompactRepair"
        Me.LinklblCompactRepair.Size = New System.Drawing.Size(96, 40)
        Me.LinklblCompactRepair.TabIndex = 2
        Me.LinklblCompactRepair.TabStop = True
        Me.LinklblCompactRepair.Text = "Compact/Repair database"
        Me.LinklblCompactRepair.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.LinklblCompactRepair, resources.GetString("LinklblCompactRepair.ToolTip"))
        '
        'btnStartWizard
        '
        Me.btnStartWizard.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnStartWizard.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnStartWizard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartWizard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnStartWizard.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartWizard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnStartWizard.Location = New System.Drawing.Point(228, 60)
        Me.btnStartWizard.Name = "btnStartWizard"
        Me.btnStartWizard.Size = New System.Drawing.Size(75, 23)
        Me.btnStartWizard.TabIndex = 1
        Me.btnStartWizard.Text = "Connect"
        Me.ToolTip1.SetToolTip(Me.btnStartWizard, "Start database connection wizard")
        Me.btnStartWizard.UseVisualStyleBackColor = False
        '
        'btnDefaultDatabase
        '
        Me.btnDefaultDatabase.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnDefaultDatabase.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnDefaultDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDefaultDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDefaultDatabase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDefaultDatabase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDefaultDatabase.Location = New System.Drawing.Point(228, 22)
        Me.btnDefaultDatabase.Name = "btnDefaultDatabase"
        Me.btnDefaultDatabase.Size = New System.Drawing.Size(75, 23)
        Me.btnDefaultDatabase.TabIndex = 0
        Me.btnDefaultDatabase.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.btnDefaultDatabase, "Set internal database as default. Application should be restarted if selected!")
        Me.btnDefaultDatabase.UseVisualStyleBackColor = False
        '
        'txtMailForwardAddress
        '
        Me.txtMailForwardAddress.Location = New System.Drawing.Point(101, 126)
        Me.txtMailForwardAddress.Name = "txtMailForwardAddress"
        Me.txtMailForwardAddress.Size = New System.Drawing.Size(104, 20)
        Me.txtMailForwardAddress.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.txtMailForwardAddress, "Type your mail or phone number where to forward mail")
        '
        'chkMailForwarding
        '
        Me.chkMailForwarding.AutoSize = True
        Me.chkMailForwarding.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMailForwarding.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMailForwarding.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkMailForwarding.Location = New System.Drawing.Point(31, 103)
        Me.chkMailForwarding.Name = "chkMailForwarding"
        Me.chkMailForwarding.Size = New System.Drawing.Size(97, 17)
        Me.chkMailForwarding.TabIndex = 31
        Me.chkMailForwarding.Text = "Mail forwarding"
        Me.ToolTip1.SetToolTip(Me.chkMailForwarding, "Valid only if you choose mail as receiver in connection1")
        '
        'txtIntPhoneCode
        '
        Me.txtIntPhoneCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtIntPhoneCode.Location = New System.Drawing.Point(235, 151)
        Me.txtIntPhoneCode.MaxLength = 4
        Me.txtIntPhoneCode.Name = "txtIntPhoneCode"
        Me.txtIntPhoneCode.Size = New System.Drawing.Size(40, 20)
        Me.txtIntPhoneCode.TabIndex = 27
        Me.txtIntPhoneCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIntPhoneCode, "Type international phone code for your country. It is highly recommended to provid" & _
                "e this code if you are using international service for sending SMS (for example " & _
                "'Clickatell').")
        '
        'nudMailTimerCheck
        '
        Me.nudMailTimerCheck.BackColor = System.Drawing.SystemColors.Window
        Me.nudMailTimerCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudMailTimerCheck.Location = New System.Drawing.Point(110, 77)
        Me.nudMailTimerCheck.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudMailTimerCheck.Name = "nudMailTimerCheck"
        Me.nudMailTimerCheck.Size = New System.Drawing.Size(40, 20)
        Me.nudMailTimerCheck.TabIndex = 23
        Me.nudMailTimerCheck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudMailTimerCheck, "Mail check for new messages (in seconds).")
        Me.nudMailTimerCheck.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(17, 79)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 13)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Mail check timer:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label23, "Mail check for new messages (in seconds).")
        '
        'txtNoCreditsLeft
        '
        Me.txtNoCreditsLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtNoCreditsLeft.Location = New System.Drawing.Point(37, 104)
        Me.txtNoCreditsLeft.Name = "txtNoCreditsLeft"
        Me.txtNoCreditsLeft.Size = New System.Drawing.Size(288, 20)
        Me.txtNoCreditsLeft.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtNoCreditsLeft, "Message to send when user has no more credits left.")
        '
        'txtUserNotRegistered
        '
        Me.txtUserNotRegistered.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtUserNotRegistered.Location = New System.Drawing.Point(37, 144)
        Me.txtUserNotRegistered.Name = "txtUserNotRegistered"
        Me.txtUserNotRegistered.Size = New System.Drawing.Size(288, 20)
        Me.txtUserNotRegistered.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtUserNotRegistered, "Message to send when user is unregistered.")
        '
        'lblLogoName
        '
        Me.lblLogoName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLogoName.Location = New System.Drawing.Point(229, 126)
        Me.lblLogoName.Name = "lblLogoName"
        Me.lblLogoName.Size = New System.Drawing.Size(104, 40)
        Me.lblLogoName.TabIndex = 14
        Me.lblLogoName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblLogoName, "Logo name")
        '
        'btnSetLogo
        '
        Me.btnSetLogo.BackColor = System.Drawing.SystemColors.Window
        Me.btnSetLogo.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnSetLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSetLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetLogo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSetLogo.Location = New System.Drawing.Point(149, 134)
        Me.btnSetLogo.Name = "btnSetLogo"
        Me.btnSetLogo.Size = New System.Drawing.Size(75, 23)
        Me.btnSetLogo.TabIndex = 11
        Me.btnSetLogo.Text = "Set logo"
        Me.ToolTip1.SetToolTip(Me.btnSetLogo, "Set new logo (not bigger than 100KB)")
        Me.btnSetLogo.UseVisualStyleBackColor = False
        '
        'cboKnownModemsSet
        '
        Me.cboKnownModemsSet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboKnownModemsSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKnownModemsSet.FormattingEnabled = True
        Me.cboKnownModemsSet.Items.AddRange(New Object() {"/undefined/", "Audiotel Celline", "Audiotel Industrial", "Audiotel Modex", "Falcom A2D", "LightSpeed 1805", "Motorola C350", "Motorola V50", "Nokia 22PBX", "Nokia 5110", "Nokia 6210", "Nokia 6230i", "Nokia 6310i", "Nokia 6600", "Nokia 6610i", "Nokia 7110", "Nokia 7650", "Nokia NGage", "Sagem MO190", "Samsung D500", "Siemens C35i", "Siemens M35", "Siemens MC35i", "Siemens MC39i", "Siemens MC75", "Siemens S25", "Siemens S45", "Siemens TC35i", "Wavecom WMOD2A", "Wavecom WMOD2B"})
        Me.cboKnownModemsSet.Location = New System.Drawing.Point(15, 6)
        Me.cboKnownModemsSet.Name = "cboKnownModemsSet"
        Me.cboKnownModemsSet.Size = New System.Drawing.Size(171, 21)
        Me.cboKnownModemsSet.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.cboKnownModemsSet, "Select one of predefined " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "modem parameters")
        '
        'txtPIN
        '
        Me.txtPIN.Location = New System.Drawing.Point(297, 11)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(59, 20)
        Me.txtPIN.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtPIN, "Value for activating the services in the GSM Modem or Phone, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the SIM (Subscriber Id" & _
                "entity Module) is PIN protected")
        '
        'cboFlowControl
        '
        Me.cboFlowControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowControl.FormattingEnabled = True
        Me.cboFlowControl.Items.AddRange(New Object() {"None", "Hardware", "Xon/Xoff"})
        Me.cboFlowControl.Location = New System.Drawing.Point(99, 121)
        Me.cboFlowControl.Name = "cboFlowControl"
        Me.cboFlowControl.Size = New System.Drawing.Size(87, 21)
        Me.cboFlowControl.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cboFlowControl, "Handshaking protocol for serial communication between " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the GSM Modem or Phone and the computer")
        '
        'cboStopBits
        '
        Me.cboStopBits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2", "1.5"})
        Me.cboStopBits.Location = New System.Drawing.Point(99, 99)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(87, 21)
        Me.cboStopBits.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.cboStopBits, "Number of stop bits per byte for serial communication " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between the GSM Modem or Phone and" & _
                " the computer")
        '
        'cboParity
        '
        Me.cboParity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.cboParity.Location = New System.Drawing.Point(99, 77)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(87, 21)
        Me.cboParity.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cboParity, "Parity checking protocol for serial communication between " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the GSM Modem or Phone and the comp" & _
                "uter")
        '
        'cboDataBits
        '
        Me.cboDataBits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataBits.FormattingEnabled = True
        Me.cboDataBits.Items.AddRange(New Object() {"4", "5", "6", "7", "8"})
        Me.cboDataBits.Location = New System.Drawing.Point(99, 55)
        Me.cboDataBits.Name = "cboDataBits"
        Me.cboDataBits.Size = New System.Drawing.Size(87, 21)
        Me.cboDataBits.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cboDataBits, "Standard length of data bits per byte for serial communication " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between the GSM Modem or Phone" & _
                " and the computer")
        '
        'cboBaudRate
        '
        Me.cboBaudRate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"110", "300", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "230400", "460800"})
        Me.cboBaudRate.Location = New System.Drawing.Point(99, 33)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(87, 21)
        Me.cboBaudRate.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cboBaudRate, "Serial communication baud rate between the GSM Modem or Phone and the computer")
        '
        'cboKnownModemsSet2
        '
        Me.cboKnownModemsSet2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboKnownModemsSet2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKnownModemsSet2.FormattingEnabled = True
        Me.cboKnownModemsSet2.Items.AddRange(New Object() {"/undefined/", "Audiotel Celline", "Audiotel Industrial", "Audiotel Modex", "Falcom A2D", "LightSpeed 1805", "Motorola C350", "Motorola V50", "Nokia 22PBX", "Nokia 5110", "Nokia 6210", "Nokia 6230i", "Nokia 6310i", "Nokia 6600", "Nokia 6610i", "Nokia 7110", "Nokia 7650", "Nokia NGage", "Sagem MO190", "Samsung D500", "Siemens C35i", "Siemens M35", "Siemens MC35i", "Siemens MC39i", "Siemens MC75", "Siemens S25", "Siemens S45", "Siemens TC35i", "Wavecom WMOD2A", "Wavecom WMOD2B"})
        Me.cboKnownModemsSet2.Location = New System.Drawing.Point(15, 6)
        Me.cboKnownModemsSet2.Name = "cboKnownModemsSet2"
        Me.cboKnownModemsSet2.Size = New System.Drawing.Size(171, 21)
        Me.cboKnownModemsSet2.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.cboKnownModemsSet2, "Select one of predefined " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "modem parameters")
        '
        'txtPIN2
        '
        Me.txtPIN2.Location = New System.Drawing.Point(297, 11)
        Me.txtPIN2.Name = "txtPIN2"
        Me.txtPIN2.Size = New System.Drawing.Size(59, 20)
        Me.txtPIN2.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.txtPIN2, "Value for activating the services in the GSM Modem or Phone, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the SIM (Subscriber Id" & _
                "entity Module) is PIN protected")
        '
        'cboFlowControl2
        '
        Me.cboFlowControl2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFlowControl2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowControl2.FormattingEnabled = True
        Me.cboFlowControl2.Items.AddRange(New Object() {"None", "Hardware", "Xon/Xoff"})
        Me.cboFlowControl2.Location = New System.Drawing.Point(99, 121)
        Me.cboFlowControl2.Name = "cboFlowControl2"
        Me.cboFlowControl2.Size = New System.Drawing.Size(87, 21)
        Me.cboFlowControl2.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.cboFlowControl2, "Handshaking protocol for serial communication between " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the GSM Modem or Phone and the computer")
        '
        'cboStopBits2
        '
        Me.cboStopBits2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboStopBits2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopBits2.FormattingEnabled = True
        Me.cboStopBits2.Items.AddRange(New Object() {"1", "2", "1.5"})
        Me.cboStopBits2.Location = New System.Drawing.Point(99, 99)
        Me.cboStopBits2.Name = "cboStopBits2"
        Me.cboStopBits2.Size = New System.Drawing.Size(87, 21)
        Me.cboStopBits2.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.cboStopBits2, "Number of stop bits per byte for serial communication " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between the GSM Modem or Phone and" & _
                " the computer")
        '
        'cboParity2
        '
        Me.cboParity2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboParity2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParity2.FormattingEnabled = True
        Me.cboParity2.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.cboParity2.Location = New System.Drawing.Point(99, 77)
        Me.cboParity2.Name = "cboParity2"
        Me.cboParity2.Size = New System.Drawing.Size(87, 21)
        Me.cboParity2.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.cboParity2, "Parity checking protocol for serial communication between " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the GSM Modem or Phone and the comp" & _
                "uter")
        '
        'cboDataBits2
        '
        Me.cboDataBits2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDataBits2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataBits2.FormattingEnabled = True
        Me.cboDataBits2.Items.AddRange(New Object() {"4", "5", "6", "7", "8"})
        Me.cboDataBits2.Location = New System.Drawing.Point(99, 55)
        Me.cboDataBits2.Name = "cboDataBits2"
        Me.cboDataBits2.Size = New System.Drawing.Size(87, 21)
        Me.cboDataBits2.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.cboDataBits2, "Standard length of data bits per byte for serial communication " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between the GSM Modem or Phone" & _
                " and the computer")
        '
        'cboBaudRate2
        '
        Me.cboBaudRate2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboBaudRate2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudRate2.FormattingEnabled = True
        Me.cboBaudRate2.Items.AddRange(New Object() {"110", "300", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "230400", "460800"})
        Me.cboBaudRate2.Location = New System.Drawing.Point(99, 33)
        Me.cboBaudRate2.Name = "cboBaudRate2"
        Me.cboBaudRate2.Size = New System.Drawing.Size(87, 21)
        Me.cboBaudRate2.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.cboBaudRate2, "Serial communication baud rate between the GSM Modem or Phone and the computer")
        '
        'nudSendDelay
        '
        Me.nudSendDelay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudSendDelay.Location = New System.Drawing.Point(297, 33)
        Me.nudSendDelay.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudSendDelay.Name = "nudSendDelay"
        Me.nudSendDelay.Size = New System.Drawing.Size(59, 20)
        Me.nudSendDelay.TabIndex = 32
        Me.nudSendDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudSendDelay, "Define the minimum time delay interval " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between two consecutive messages")
        '
        'nudTimeout
        '
        Me.nudTimeout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudTimeout.DecimalPlaces = 1
        Me.nudTimeout.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTimeout.Location = New System.Drawing.Point(297, 55)
        Me.nudTimeout.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudTimeout.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTimeout.Name = "nudTimeout"
        Me.nudTimeout.Size = New System.Drawing.Size(59, 20)
        Me.nudTimeout.TabIndex = 33
        Me.nudTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudTimeout, "Maximum time for which the computer will wait for a response " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the GSM Modem/Phone after s" & _
                "ending a command")
        Me.nudTimeout.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'nudModemConnTimer
        '
        Me.nudModemConnTimer.BackColor = System.Drawing.SystemColors.Window
        Me.nudModemConnTimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudModemConnTimer.Location = New System.Drawing.Point(297, 77)
        Me.nudModemConnTimer.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudModemConnTimer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudModemConnTimer.Name = "nudModemConnTimer"
        Me.nudModemConnTimer.ReadOnly = True
        Me.nudModemConnTimer.Size = New System.Drawing.Size(59, 20)
        Me.nudModemConnTimer.TabIndex = 35
        Me.nudModemConnTimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudModemConnTimer, "Preventive check for phone connection (in seconds).")
        Me.nudModemConnTimer.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'nudModemConnTimer2
        '
        Me.nudModemConnTimer2.BackColor = System.Drawing.SystemColors.Window
        Me.nudModemConnTimer2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudModemConnTimer2.Location = New System.Drawing.Point(297, 77)
        Me.nudModemConnTimer2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudModemConnTimer2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudModemConnTimer2.Name = "nudModemConnTimer2"
        Me.nudModemConnTimer2.ReadOnly = True
        Me.nudModemConnTimer2.Size = New System.Drawing.Size(59, 20)
        Me.nudModemConnTimer2.TabIndex = 55
        Me.nudModemConnTimer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudModemConnTimer2, "Preventive check for phone connection (in seconds).")
        Me.nudModemConnTimer2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'nudTimeout2
        '
        Me.nudTimeout2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudTimeout2.DecimalPlaces = 1
        Me.nudTimeout2.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTimeout2.Location = New System.Drawing.Point(297, 55)
        Me.nudTimeout2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudTimeout2.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTimeout2.Name = "nudTimeout2"
        Me.nudTimeout2.Size = New System.Drawing.Size(59, 20)
        Me.nudTimeout2.TabIndex = 53
        Me.nudTimeout2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudTimeout2, "Maximum time for which the computer will wait for a response " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the GSM Modem/Phone after s" & _
                "ending a command")
        Me.nudTimeout2.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'nudSendDelay2
        '
        Me.nudSendDelay2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudSendDelay2.Location = New System.Drawing.Point(297, 33)
        Me.nudSendDelay2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudSendDelay2.Name = "nudSendDelay2"
        Me.nudSendDelay2.Size = New System.Drawing.Size(59, 20)
        Me.nudSendDelay2.TabIndex = 52
        Me.nudSendDelay2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudSendDelay2, "Define the minimum time delay interval " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between two consecutive messages")
        '
        'nudModemReadTimeout2
        '
        Me.nudModemReadTimeout2.BackColor = System.Drawing.SystemColors.Window
        Me.nudModemReadTimeout2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudModemReadTimeout2.DecimalPlaces = 2
        Me.nudModemReadTimeout2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudModemReadTimeout2.Location = New System.Drawing.Point(297, 99)
        Me.nudModemReadTimeout2.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudModemReadTimeout2.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudModemReadTimeout2.Name = "nudModemReadTimeout2"
        Me.nudModemReadTimeout2.ReadOnly = True
        Me.nudModemReadTimeout2.Size = New System.Drawing.Size(59, 20)
        Me.nudModemReadTimeout2.TabIndex = 57
        Me.nudModemReadTimeout2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudModemReadTimeout2, resources.GetString("nudModemReadTimeout2.ToolTip"))
        Me.nudModemReadTimeout2.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'nudModemReadTimeout
        '
        Me.nudModemReadTimeout.BackColor = System.Drawing.SystemColors.Window
        Me.nudModemReadTimeout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudModemReadTimeout.DecimalPlaces = 2
        Me.nudModemReadTimeout.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudModemReadTimeout.Location = New System.Drawing.Point(297, 99)
        Me.nudModemReadTimeout.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudModemReadTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudModemReadTimeout.Name = "nudModemReadTimeout"
        Me.nudModemReadTimeout.ReadOnly = True
        Me.nudModemReadTimeout.Size = New System.Drawing.Size(59, 20)
        Me.nudModemReadTimeout.TabIndex = 59
        Me.nudModemReadTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudModemReadTimeout, resources.GetString("nudModemReadTimeout.ToolTip"))
        Me.nudModemReadTimeout.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'txtModemInitString
        '
        Me.txtModemInitString.Location = New System.Drawing.Point(297, 121)
        Me.txtModemInitString.Name = "txtModemInitString"
        Me.txtModemInitString.Size = New System.Drawing.Size(59, 20)
        Me.txtModemInitString.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.txtModemInitString, "Modem initialization AT Command string")
        '
        'txtModemInitString2
        '
        Me.txtModemInitString2.Location = New System.Drawing.Point(297, 121)
        Me.txtModemInitString2.Name = "txtModemInitString2"
        Me.txtModemInitString2.Size = New System.Drawing.Size(59, 20)
        Me.txtModemInitString2.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.txtModemInitString2, "Modem initialization AT Command string")
        '
        'cboMsgMemory
        '
        Me.cboMsgMemory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboMsgMemory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMsgMemory.FormattingEnabled = True
        Me.cboMsgMemory.Items.AddRange(New Object() {"SIM", "Phone", "SIM+Phone"})
        Me.cboMsgMemory.Location = New System.Drawing.Point(266, 143)
        Me.cboMsgMemory.Name = "cboMsgMemory"
        Me.cboMsgMemory.Size = New System.Drawing.Size(90, 21)
        Me.cboMsgMemory.TabIndex = 96
        Me.ToolTip1.SetToolTip(Me.cboMsgMemory, "Set modem message memory")
        '
        'chkModemAutoDelNewMsg
        '
        Me.chkModemAutoDelNewMsg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkModemAutoDelNewMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkModemAutoDelNewMsg.Location = New System.Drawing.Point(15, 143)
        Me.chkModemAutoDelNewMsg.Name = "chkModemAutoDelNewMsg"
        Me.chkModemAutoDelNewMsg.Size = New System.Drawing.Size(171, 21)
        Me.chkModemAutoDelNewMsg.TabIndex = 98
        Me.chkModemAutoDelNewMsg.Text = "Auto delete new messages"
        Me.chkModemAutoDelNewMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkModemAutoDelNewMsg, "If you want to delete all incoming messages from the phone automatically after rec" & _
                "eption.")
        Me.chkModemAutoDelNewMsg.UseVisualStyleBackColor = True
        '
        'btnStartImportWiz
        '
        Me.btnStartImportWiz.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnStartImportWiz.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnStartImportWiz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartImportWiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnStartImportWiz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartImportWiz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnStartImportWiz.Location = New System.Drawing.Point(228, 98)
        Me.btnStartImportWiz.Name = "btnStartImportWiz"
        Me.btnStartImportWiz.Size = New System.Drawing.Size(75, 23)
        Me.btnStartImportWiz.TabIndex = 5
        Me.btnStartImportWiz.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.btnStartImportWiz, "Start import database wizard")
        Me.btnStartImportWiz.UseVisualStyleBackColor = False
        '
        'nudMailPop3Port
        '
        Me.nudMailPop3Port.BackColor = System.Drawing.SystemColors.Window
        Me.nudMailPop3Port.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudMailPop3Port.Location = New System.Drawing.Point(88, 28)
        Me.nudMailPop3Port.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudMailPop3Port.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMailPop3Port.Name = "nudMailPop3Port"
        Me.nudMailPop3Port.Size = New System.Drawing.Size(48, 20)
        Me.nudMailPop3Port.TabIndex = 38
        Me.nudMailPop3Port.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudMailPop3Port, "Mail PO3 port.")
        Me.nudMailPop3Port.Value = New Decimal(New Integer() {110, 0, 0, 0})
        '
        'nudMailSmtpPort
        '
        Me.nudMailSmtpPort.BackColor = System.Drawing.SystemColors.Window
        Me.nudMailSmtpPort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudMailSmtpPort.Location = New System.Drawing.Point(274, 28)
        Me.nudMailSmtpPort.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudMailSmtpPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMailSmtpPort.Name = "nudMailSmtpPort"
        Me.nudMailSmtpPort.Size = New System.Drawing.Size(49, 20)
        Me.nudMailSmtpPort.TabIndex = 40
        Me.nudMailSmtpPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudMailSmtpPort, "Mail SMTP port.")
        Me.nudMailSmtpPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'txtMailFrom
        '
        Me.txtMailFrom.AcceptsReturn = True
        Me.txtMailFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtMailFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMailFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtMailFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMailFrom.Location = New System.Drawing.Point(251, 100)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMailFrom.Size = New System.Drawing.Size(104, 20)
        Me.txtMailFrom.TabIndex = 105
        Me.ToolTip1.SetToolTip(Me.txtMailFrom, "Type your e-mail address.")
        '
        'txtMailSubject
        '
        Me.txtMailSubject.AcceptsReturn = True
        Me.txtMailSubject.BackColor = System.Drawing.SystemColors.Window
        Me.txtMailSubject.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMailSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtMailSubject.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMailSubject.Location = New System.Drawing.Point(251, 77)
        Me.txtMailSubject.Name = "txtMailSubject"
        Me.txtMailSubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMailSubject.Size = New System.Drawing.Size(104, 20)
        Me.txtMailSubject.TabIndex = 103
        Me.ToolTip1.SetToolTip(Me.txtMailSubject, "Type your default mail subject. It will appear in every mail subject to be sent.")
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(60, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Default (internal) database:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(60, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 23)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Start connection wizard:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl1.ItemSize = New System.Drawing.Size(64, 18)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(370, 229)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkConnectConn1)
        Me.TabPage1.Controls.Add(Me.chkConnectConn2)
        Me.TabPage1.Controls.Add(Me.chkAutoStart)
        Me.TabPage1.Controls.Add(Me.chkReadPhoneSms)
        Me.TabPage1.Controls.Add(Me.chkMoveToTray)
        Me.TabPage1.Location = New System.Drawing.Point(4, 40)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(362, 185)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Application"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnStartImportWiz)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.LinklblCompactRepair)
        Me.TabPage2.Controls.Add(Me.btnStartWizard)
        Me.TabPage2.Controls.Add(Me.btnDefaultDatabase)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(362, 203)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Database"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(60, 98)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(152, 23)
        Me.Label60.TabIndex = 4
        Me.Label60.Text = "Start import wizard:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.mdbData
        Me.PictureBox1.Location = New System.Drawing.Point(30, 133)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtMailFrom)
        Me.TabPage5.Controls.Add(Me.txtMailSubject)
        Me.TabPage5.Controls.Add(Me.lblMailSubject)
        Me.TabPage5.Controls.Add(Me.lblMailFrom)
        Me.TabPage5.Controls.Add(Me.chkMailSSL2)
        Me.TabPage5.Controls.Add(Me.nudMailSmtpPort)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.nudMailPop3Port)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.chkMailSSL)
        Me.TabPage5.Controls.Add(Me.PictureBox5)
        Me.TabPage5.Controls.Add(Me.txtMailForwardAddress)
        Me.TabPage5.Controls.Add(Me.chkMailForwarding)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.txtIntPhoneCode)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.linklblInetDefault)
        Me.TabPage5.Controls.Add(Me.nudMailTimerCheck)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Location = New System.Drawing.Point(4, 40)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(362, 185)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "SMSC/Internet"
        '
        'lblMailSubject
        '
        Me.lblMailSubject.AutoSize = True
        Me.lblMailSubject.BackColor = System.Drawing.Color.Transparent
        Me.lblMailSubject.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMailSubject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailSubject.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMailSubject.Location = New System.Drawing.Point(179, 80)
        Me.lblMailSubject.Name = "lblMailSubject"
        Me.lblMailSubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMailSubject.Size = New System.Drawing.Size(66, 13)
        Me.lblMailSubject.TabIndex = 104
        Me.lblMailSubject.Text = "Mail subject:"
        Me.lblMailSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMailFrom
        '
        Me.lblMailFrom.AutoSize = True
        Me.lblMailFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblMailFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMailFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailFrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMailFrom.Location = New System.Drawing.Point(193, 105)
        Me.lblMailFrom.Name = "lblMailFrom"
        Me.lblMailFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMailFrom.Size = New System.Drawing.Size(52, 13)
        Me.lblMailFrom.TabIndex = 106
        Me.lblMailFrom.Text = "Mail from:"
        Me.lblMailFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMailSSL2
        '
        Me.chkMailSSL2.AutoSize = True
        Me.chkMailSSL2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMailSSL2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMailSSL2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkMailSSL2.Location = New System.Drawing.Point(214, 54)
        Me.chkMailSSL2.Name = "chkMailSSL2"
        Me.chkMailSSL2.Size = New System.Drawing.Size(124, 17)
        Me.chkMailSSL2.TabIndex = 41
        Me.chkMailSSL2.Text = "Mail SSL connection"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(239, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "Port:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(53, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Port:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(225, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Email-sender (smtp)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(40, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Email-receiver (pop3)"
        '
        'chkMailSSL
        '
        Me.chkMailSSL.AutoSize = True
        Me.chkMailSSL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMailSSL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMailSSL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkMailSSL.Location = New System.Drawing.Point(26, 54)
        Me.chkMailSSL.Name = "chkMailSSL"
        Me.chkMailSSL.Size = New System.Drawing.Size(124, 17)
        Me.chkMailSSL.TabIndex = 34
        Me.chkMailSSL.Text = "Mail SSL connection"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources._SMSC
        Me.PictureBox5.Location = New System.Drawing.Point(7, 149)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.TabIndex = 33
        Me.PictureBox5.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(7, 129)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 13)
        Me.Label34.TabIndex = 30
        Me.Label34.Text = "Forward address:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(69, 166)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "For example:+44,+381,+966,..."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(45, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(200, 20)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Your country international phone code:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'linklblInetDefault
        '
        Me.linklblInetDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linklblInetDefault.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.linklblInetDefault.LinkArea = New System.Windows.Forms.LinkArea(0, 11)
        Me.linklblInetDefault.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.linklblInetDefault.Location = New System.Drawing.Point(295, 166)
        Me.linklblInetDefault.Name = "linklblInetDefault"
        Me.linklblInetDefault.Size = New System.Drawing.Size(64, 16)
        Me.linklblInetDefault.TabIndex = 24
        Me.linklblInetDefault.TabStop = True
        Me.linklblInetDefault.Text = "Set default"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label12)
        Me.TabPage9.Controls.Add(Me.txtNoCreditsLeft)
        Me.TabPage9.Controls.Add(Me.txtUserNotRegistered)
        Me.TabPage9.Controls.Add(Me.Label13)
        Me.TabPage9.Controls.Add(Me.Label1)
        Me.TabPage9.Controls.Add(Me.txtDataNotFound)
        Me.TabPage9.Controls.Add(Me.txtAuthorizationFailure)
        Me.TabPage9.Controls.Add(Me.Label2)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(362, 203)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Messages"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(37, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 16)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "No credits left:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(37, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "User not registered:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.PictureBox4)
        Me.TabPage7.Controls.Add(Me.PictureBox3)
        Me.TabPage7.Controls.Add(Me.txtCurrency)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.Label15)
        Me.TabPage7.Controls.Add(Me.nudCreditCost)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(362, 203)
        Me.TabPage7.TabIndex = 9
        Me.TabPage7.Text = "Credits"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Money
        Me.PictureBox4.Location = New System.Drawing.Point(302, 43)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 17
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources._Credits2
        Me.PictureBox3.Location = New System.Drawing.Point(47, 95)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        '
        'txtCurrency
        '
        Me.txtCurrency.Location = New System.Drawing.Point(205, 55)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(64, 20)
        Me.txtCurrency.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(85, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 23)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Currency symbol:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(85, 95)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 23)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Credit cost:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudCreditCost
        '
        Me.nudCreditCost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudCreditCost.DecimalPlaces = 2
        Me.nudCreditCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.nudCreditCost.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudCreditCost.Location = New System.Drawing.Point(205, 95)
        Me.nudCreditCost.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudCreditCost.Name = "nudCreditCost"
        Me.nudCreditCost.Size = New System.Drawing.Size(72, 20)
        Me.nudCreditCost.TabIndex = 13
        Me.nudCreditCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.chkPassProtection)
        Me.TabPage3.Controls.Add(Me.txtPassword)
        Me.TabPage3.Controls.Add(Me.txtUserName)
        Me.TabPage3.Location = New System.Drawing.Point(4, 40)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(362, 185)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Protection"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.lblLogoName)
        Me.TabPage8.Controls.Add(Me.Label30)
        Me.TabPage8.Controls.Add(Me.btnSetLogo)
        Me.TabPage8.Controls.Add(Me.txtTitleCharts)
        Me.TabPage8.Controls.Add(Me.Label28)
        Me.TabPage8.Controls.Add(Me.txtTitleLog)
        Me.TabPage8.Controls.Add(Me.Label29)
        Me.TabPage8.Controls.Add(Me.txtTitlePN)
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Controls.Add(Me.txtTitleRS)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.txtTitleMain)
        Me.TabPage8.Controls.Add(Me.Label17)
        Me.TabPage8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(362, 185)
        Me.TabPage8.TabIndex = 10
        Me.TabPage8.Text = "Reports"
        '
        'Label30
        '
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(29, 134)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(112, 24)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Header logo (80*80):"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitleCharts
        '
        Me.txtTitleCharts.Location = New System.Drawing.Point(149, 102)
        Me.txtTitleCharts.Name = "txtTitleCharts"
        Me.txtTitleCharts.Size = New System.Drawing.Size(184, 20)
        Me.txtTitleCharts.TabIndex = 10
        '
        'Label28
        '
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(29, 102)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(112, 24)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "Msg log (charts) title:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitleLog
        '
        Me.txtTitleLog.Location = New System.Drawing.Point(149, 78)
        Me.txtTitleLog.Name = "txtTitleLog"
        Me.txtTitleLog.Size = New System.Drawing.Size(184, 20)
        Me.txtTitleLog.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(29, 78)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(112, 24)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Message log title:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitlePN
        '
        Me.txtTitlePN.Location = New System.Drawing.Point(149, 54)
        Me.txtTitlePN.Name = "txtTitlePN"
        Me.txtTitlePN.Size = New System.Drawing.Size(184, 20)
        Me.txtTitlePN.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(29, 54)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(112, 24)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Phone book title:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitleRS
        '
        Me.txtTitleRS.Location = New System.Drawing.Point(149, 30)
        Me.txtTitleRS.Name = "txtTitleRS"
        Me.txtTitleRS.Size = New System.Drawing.Size(184, 20)
        Me.txtTitleRS.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(29, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 24)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Receive/Send title:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitleMain
        '
        Me.txtTitleMain.Location = New System.Drawing.Point(149, 6)
        Me.txtTitleMain.Name = "txtTitleMain"
        Me.txtTitleMain.Size = New System.Drawing.Size(184, 20)
        Me.txtTitleMain.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(29, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 24)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Main title:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage11.Controls.Add(Me.chkModemAutoDelNewMsg)
        Me.TabPage11.Controls.Add(Me.Label59)
        Me.TabPage11.Controls.Add(Me.cboMsgMemory)
        Me.TabPage11.Controls.Add(Me.txtModemInitString)
        Me.TabPage11.Controls.Add(Me.Label44)
        Me.TabPage11.Controls.Add(Me.nudModemReadTimeout)
        Me.TabPage11.Controls.Add(Me.Label58)
        Me.TabPage11.Controls.Add(Me.nudModemConnTimer)
        Me.TabPage11.Controls.Add(Me.Label55)
        Me.TabPage11.Controls.Add(Me.nudTimeout)
        Me.TabPage11.Controls.Add(Me.nudSendDelay)
        Me.TabPage11.Controls.Add(Me.cboKnownModemsSet)
        Me.TabPage11.Controls.Add(Me.Label43)
        Me.TabPage11.Controls.Add(Me.Label42)
        Me.TabPage11.Controls.Add(Me.txtPIN)
        Me.TabPage11.Controls.Add(Me.Label41)
        Me.TabPage11.Controls.Add(Me.Label40)
        Me.TabPage11.Controls.Add(Me.linklblConn1ModemDefault)
        Me.TabPage11.Controls.Add(Me.cboFlowControl)
        Me.TabPage11.Controls.Add(Me.cboStopBits)
        Me.TabPage11.Controls.Add(Me.cboParity)
        Me.TabPage11.Controls.Add(Me.cboDataBits)
        Me.TabPage11.Controls.Add(Me.cboBaudRate)
        Me.TabPage11.Controls.Add(Me.Label35)
        Me.TabPage11.Controls.Add(Me.Label36)
        Me.TabPage11.Controls.Add(Me.Label37)
        Me.TabPage11.Controls.Add(Me.Label38)
        Me.TabPage11.Controls.Add(Me.Label39)
        Me.TabPage11.Location = New System.Drawing.Point(4, 40)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(362, 185)
        Me.TabPage11.TabIndex = 12
        Me.TabPage11.Text = "Modem 1"
        '
        'Label59
        '
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(200, 146)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(60, 13)
        Me.Label59.TabIndex = 97
        Me.Label59.Text = "Msg mem:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label44
        '
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(210, 124)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(81, 13)
        Me.Label44.TabIndex = 60
        Me.Label44.Text = "Init string:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label58
        '
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(197, 100)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(94, 20)
        Me.Label58.TabIndex = 58
        Me.Label58.Text = "Read timeout (s):"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(197, 77)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(94, 20)
        Me.Label55.TabIndex = 34
        Me.Label55.Text = "Connect timer (s):"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(210, 58)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(81, 13)
        Me.Label43.TabIndex = 28
        Me.Label43.Text = "Timeout (s):"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(210, 36)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(81, 13)
        Me.Label42.TabIndex = 26
        Me.Label42.Text = "Send delay (s):"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(210, 14)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(81, 13)
        Me.Label41.TabIndex = 24
        Me.Label41.Text = "PIN:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(60, 168)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(144, 16)
        Me.Label40.TabIndex = 23
        Me.Label40.Text = "To apply changes re-connect!"
        '
        'linklblConn1ModemDefault
        '
        Me.linklblConn1ModemDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linklblConn1ModemDefault.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.linklblConn1ModemDefault.LinkArea = New System.Windows.Forms.LinkArea(0, 11)
        Me.linklblConn1ModemDefault.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.linklblConn1ModemDefault.Location = New System.Drawing.Point(220, 168)
        Me.linklblConn1ModemDefault.Name = "linklblConn1ModemDefault"
        Me.linklblConn1ModemDefault.Size = New System.Drawing.Size(64, 16)
        Me.linklblConn1ModemDefault.TabIndex = 22
        Me.linklblConn1ModemDefault.TabStop = True
        Me.linklblConn1ModemDefault.Text = "Set default"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(12, 124)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(81, 13)
        Me.Label35.TabIndex = 16
        Me.Label35.Text = "Flow Control:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(12, 102)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(81, 13)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "Stop Bits:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(12, 80)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(81, 13)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "Parity:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(12, 58)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(81, 13)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Data Bits:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(12, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(81, 13)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "Baud Rate:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage12.Controls.Add(Me.txtModemInitString2)
        Me.TabPage12.Controls.Add(Me.Label45)
        Me.TabPage12.Controls.Add(Me.nudModemReadTimeout2)
        Me.TabPage12.Controls.Add(Me.Label57)
        Me.TabPage12.Controls.Add(Me.nudModemConnTimer2)
        Me.TabPage12.Controls.Add(Me.Label56)
        Me.TabPage12.Controls.Add(Me.nudTimeout2)
        Me.TabPage12.Controls.Add(Me.nudSendDelay2)
        Me.TabPage12.Controls.Add(Me.cboKnownModemsSet2)
        Me.TabPage12.Controls.Add(Me.Label46)
        Me.TabPage12.Controls.Add(Me.Label47)
        Me.TabPage12.Controls.Add(Me.txtPIN2)
        Me.TabPage12.Controls.Add(Me.Label48)
        Me.TabPage12.Controls.Add(Me.Label49)
        Me.TabPage12.Controls.Add(Me.linklblConn1ModemDefault2)
        Me.TabPage12.Controls.Add(Me.cboFlowControl2)
        Me.TabPage12.Controls.Add(Me.cboStopBits2)
        Me.TabPage12.Controls.Add(Me.cboParity2)
        Me.TabPage12.Controls.Add(Me.cboDataBits2)
        Me.TabPage12.Controls.Add(Me.cboBaudRate2)
        Me.TabPage12.Controls.Add(Me.Label50)
        Me.TabPage12.Controls.Add(Me.Label51)
        Me.TabPage12.Controls.Add(Me.Label52)
        Me.TabPage12.Controls.Add(Me.Label53)
        Me.TabPage12.Controls.Add(Me.Label54)
        Me.TabPage12.Location = New System.Drawing.Point(4, 40)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(362, 185)
        Me.TabPage12.TabIndex = 13
        Me.TabPage12.Text = "Modem 2"
        '
        'Label45
        '
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(210, 124)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(81, 13)
        Me.Label45.TabIndex = 62
        Me.Label45.Text = "Init string:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label57
        '
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(197, 100)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(94, 20)
        Me.Label57.TabIndex = 56
        Me.Label57.Text = "Read timeout (s):"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(197, 77)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(94, 20)
        Me.Label56.TabIndex = 54
        Me.Label56.Text = "Connect timer (s):"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(210, 58)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(81, 13)
        Me.Label46.TabIndex = 48
        Me.Label46.Text = "Timeout (s):"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label47
        '
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(210, 36)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(81, 13)
        Me.Label47.TabIndex = 46
        Me.Label47.Text = "Send delay (s):"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label48
        '
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(210, 14)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(81, 13)
        Me.Label48.TabIndex = 44
        Me.Label48.Text = "PIN:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(60, 150)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(144, 16)
        Me.Label49.TabIndex = 43
        Me.Label49.Text = "To apply changes re-connect!"
        '
        'linklblConn1ModemDefault2
        '
        Me.linklblConn1ModemDefault2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linklblConn1ModemDefault2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.linklblConn1ModemDefault2.LinkArea = New System.Windows.Forms.LinkArea(0, 11)
        Me.linklblConn1ModemDefault2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.linklblConn1ModemDefault2.Location = New System.Drawing.Point(220, 150)
        Me.linklblConn1ModemDefault2.Name = "linklblConn1ModemDefault2"
        Me.linklblConn1ModemDefault2.Size = New System.Drawing.Size(64, 16)
        Me.linklblConn1ModemDefault2.TabIndex = 42
        Me.linklblConn1ModemDefault2.TabStop = True
        Me.linklblConn1ModemDefault2.Text = "Set default"
        '
        'Label50
        '
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(12, 124)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(81, 13)
        Me.Label50.TabIndex = 36
        Me.Label50.Text = "Flow Control:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(12, 102)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(81, 13)
        Me.Label51.TabIndex = 35
        Me.Label51.Text = "Stop Bits:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label52
        '
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(12, 80)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(81, 13)
        Me.Label52.TabIndex = 34
        Me.Label52.Text = "Parity:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label53
        '
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(12, 58)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(81, 13)
        Me.Label53.TabIndex = 33
        Me.Label53.Text = "Data Bits:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(12, 36)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(81, 13)
        Me.Label54.TabIndex = 32
        Me.Label54.Text = "Baud Rate:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmDataOptions
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(390, 271)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        CType(Me.nudMailTimerCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSendDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudModemConnTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudModemConnTimer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTimeout2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSendDelay2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudModemReadTimeout2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudModemReadTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMailPop3Port, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMailSmtpPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCreditCost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
