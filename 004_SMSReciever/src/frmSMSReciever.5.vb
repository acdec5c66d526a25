Option Strict Off
Option Explicit On

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMSReciever))
        Me.btnConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.btnConnect, False)
        Me.btnConnect.Size = New System.Drawing.Size(96, 24)
        Me.btnConnect.TabIndex = 2
        Me.btnConnect.Text = "Connect "
        Me.btnConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnConnect, "Connect")
        Me.btnConnect.UseVisualStyleBackColor = False
        Me.cboConnectionMode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboConnectionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConnectionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboConnectionMode.ItemHeight = 13
        Me.cboConnectionMode.Items.AddRange(New Object() {"Internet", "Modem (GSM,AT)"})
        Me.cboConnectionMode.Location = New System.Drawing.Point(88, 36)
        Me.cboConnectionMode.Name = "cboConnectionMode"
        Me.HelpProvider1.SetShowHelp(Me.cboConnectionMode, False)
        Me.cboConnectionMode.Size = New System.Drawing.Size(108, 21)
        Me.cboConnectionMode.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboConnectionMode, "Select connection type")
        Me.cboConn1WorkAs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboConn1WorkAs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConn1WorkAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboConn1WorkAs.ItemHeight = 13
        Me.cboConn1WorkAs.Items.AddRange(New Object() {"Receiver", "Receiver/Sender"})
        Me.cboConn1WorkAs.Location = New System.Drawing.Point(88, 57)
        Me.cboConn1WorkAs.Name = "cboConn1WorkAs"
        Me.HelpProvider1.SetShowHelp(Me.cboConn1WorkAs, False)
        Me.cboConn1WorkAs.Size = New System.Drawing.Size(136, 21)
        Me.cboConn1WorkAs.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.cboConn1WorkAs, "Select connection type working mode")
        Me.cboConn2WorkAs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboConn2WorkAs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConn2WorkAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboConn2WorkAs.ItemHeight = 13
        Me.cboConn2WorkAs.Items.AddRange(New Object() {"None", "Sender (SMSC)-Clickatell", "Sender (e-mail)", "Sender (WAP)-Clickatell", "Sender (GSM)-AT comm", "Sender (SMSC)-Routo", "Sender (SMSC)-NET2SMS", "Sender (HTTP POST)"})
        Me.cboConn2WorkAs.Location = New System.Drawing.Point(88, 57)
        Me.cboConn2WorkAs.Name = "cboConn2WorkAs"
        Me.HelpProvider1.SetShowHelp(Me.cboConn2WorkAs, False)
        Me.cboConn2WorkAs.Size = New System.Drawing.Size(136, 21)
        Me.cboConn2WorkAs.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.cboConn2WorkAs, "Select connection type working mode")
        Me.btnDisconnect2.BackColor = System.Drawing.SystemColors.Window
        Me.btnDisconnect2.BackgroundImage = My.Resources.Resources.buttons_96x24
        Me.btnDisconnect2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisconnect2.FlatAppearance.BorderSize = 0
        Me.btnDisconnect2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisconnect2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDisconnect2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDisconnect2.Image = My.Resources.Resources._Disconnect
        Me.btnDisconnect2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDisconnect2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDisconnect2.Location = New System.Drawing.Point(128, 80)
        Me.btnDisconnect2.Name = "btnDisconnect2"
        Me.btnDisconnect2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.btnDisconnect2, False)
        Me.btnDisconnect2.Size = New System.Drawing.Size(96, 24)
        Me.btnDisconnect2.TabIndex = 3
        Me.btnDisconnect2.Text = "Disconnect"
        Me.btnDisconnect2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDisconnect2, "Disconnect")
        Me.btnDisconnect2.UseVisualStyleBackColor = False
        Me.btnConnect2.BackColor = System.Drawing.SystemColors.Window
        Me.btnConnect2.BackgroundImage = My.Resources.Resources.buttons_96x24
        Me.btnConnect2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConnect2.FlatAppearance.BorderSize = 0
        Me.btnConnect2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnConnect2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnConnect2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConnect2.Image = My.Resources.Resources._Connect
        Me.btnConnect2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConnect2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnConnect2.Location = New System.Drawing.Point(16, 80)
        Me.btnConnect2.Name = "btnConnect2"
        Me.btnConnect2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.btnConnect2, False)
        Me.btnConnect2.Size = New System.Drawing.Size(96, 24)
        Me.btnConnect2.TabIndex = 2
        Me.btnConnect2.Text = "Connect "
        Me.btnConnect2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnConnect2, "Connect")
        Me.btnConnect2.UseVisualStyleBackColor = False
        Me.cboConnectionMode2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboConnectionMode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConnectionMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboConnectionMode2.ItemHeight = 13
        Me.cboConnectionMode2.Items.AddRange(New Object() {"SMSC", "Internet", "Modem"})
        Me.cboConnectionMode2.Location = New System.Drawing.Point(88, 36)
        Me.cboConnectionMode2.Name = "cboConnectionMode2"
        Me.HelpProvider1.SetShowHelp(Me.cboConnectionMode2, False)
        Me.cboConnectionMode2.Size = New System.Drawing.Size(108, 21)
        Me.cboConnectionMode2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboConnectionMode2, "Select connection type")
        Me.txtAccount.AcceptsReturn = True
        Me.txtAccount.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtAccount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAccount.Location = New System.Drawing.Point(78, 22)
        Me.txtAccount.MaxLength = 0
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtAccount, False)
        Me.txtAccount.Size = New System.Drawing.Size(136, 20)
        Me.txtAccount.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.txtAccount, "Type account user name")
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtPassword.Location = New System.Drawing.Point(78, 42)
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtPassword, False)
        Me.txtPassword.Size = New System.Drawing.Size(136, 20)
        Me.txtPassword.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.txtPassword, "Type account password")
        Me.txtFrom.AcceptsReturn = True
        Me.txtFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFrom.Location = New System.Drawing.Point(78, 62)
        Me.txtFrom.MaxLength = 20
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtFrom, False)
        Me.txtFrom.Size = New System.Drawing.Size(136, 20)
        Me.txtFrom.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.txtFrom, "Type number (or text) that will be displayed at sender phone. Most of the phones " & _
        "does not display more than 11 chars long names!")
        Me.txtApiId.AcceptsReturn = True
        Me.txtApiId.BackColor = System.Drawing.SystemColors.Window
        Me.txtApiId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtApiId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtApiId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtApiId.Location = New System.Drawing.Point(78, 2)
        Me.txtApiId.MaxLength = 0
        Me.txtApiId.Name = "txtApiId"
        Me.txtApiId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtApiId, False)
        Me.txtApiId.Size = New System.Drawing.Size(136, 20)
        Me.txtApiId.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.txtApiId, "Type API ID number")
        Me.txtPop3ServerUserName.AcceptsReturn = True
        Me.txtPop3ServerUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtPop3ServerUserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPop3ServerUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtPop3ServerUserName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPop3ServerUserName.Location = New System.Drawing.Point(78, 43)
        Me.txtPop3ServerUserName.MaxLength = 0
        Me.txtPop3ServerUserName.Name = "txtPop3ServerUserName"
        Me.txtPop3ServerUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtPop3ServerUserName, False)
        Me.txtPop3ServerUserName.Size = New System.Drawing.Size(136, 20)
        Me.txtPop3ServerUserName.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.txtPop3ServerUserName, "Type your POP3 user name.")
        Me.txtPop3ServerPassword.AcceptsReturn = True
        Me.txtPop3ServerPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPop3ServerPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPop3ServerPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtPop3ServerPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPop3ServerPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtPop3ServerPassword.Location = New System.Drawing.Point(78, 63)
        Me.txtPop3ServerPassword.MaxLength = 0
        Me.txtPop3ServerPassword.Name = "txtPop3ServerPassword"
        Me.txtPop3ServerPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPop3ServerPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtPop3ServerPassword, False)
        Me.txtPop3ServerPassword.Size = New System.Drawing.Size(136, 20)
        Me.txtPop3ServerPassword.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.txtPop3ServerPassword, "Type your POP3 password.")
        Me.LinklblClearLists.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinklblClearLists.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinklblClearLists.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinklblClearLists.LinkArea = New System.Windows.Forms.LinkArea(0, 17)
        Me.LinklblClearLists.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinklblClearLists.LinkColor = System.Drawing.SystemColors.ControlText
        Me.LinklblClearLists.Location = New System.Drawing.Point(352, 456)
        Me.LinklblClearLists.Name = "LinklblClearLists"
        Me.HelpProvider1.SetShowHelp(Me.LinklblClearLists, False)
        Me.LinklblClearLists.Size = New System.Drawing.Size(72, 16)
        Me.LinklblClearLists.TabIndex = 93
        CType(Me.LinklblClearLists, System.Windows.Forms.Label).TabStop = True
        Me.LinklblClearLists.Text = "Clear lists"
        Me.LinklblClearLists.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LinklblClearLists, "Clear all lists")
        Me.LinklblClearLists.UseCompatibleTextRendering = True
        Me.LinklblClearLists.UseMnemonic = False
        Me.LinklblClearLists.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        Me.cboPort1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboPort1.FormattingEnabled = True
        Me.cboPort1.Location = New System.Drawing.Point(88, 15)
        Me.cboPort1.MaxLength = 5
        Me.cboPort1.Name = "cboPort1"
        Me.cboPort1.Size = New System.Drawing.Size(66, 21)
        Me.cboPort1.TabIndex = 119
        Me.ToolTip1.SetToolTip(Me.cboPort1, "Type COM port number")
        Me.cboPort2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboPort2.FormattingEnabled = True
        Me.cboPort2.Location = New System.Drawing.Point(88, 15)
        Me.cboPort2.MaxLength = 5
        Me.cboPort2.Name = "cboPort2"
        Me.HelpProvider1.SetShowHelp(Me.cboPort2, True)
        Me.cboPort2.Size = New System.Drawing.Size(66, 21)
        Me.cboPort2.TabIndex = 120
        Me.ToolTip1.SetToolTip(Me.cboPort2, "Type COM port number")
        Me.cboServerName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboServerName2.FormattingEnabled = True
        Me.cboServerName2.Location = New System.Drawing.Point(78, 2)
        Me.cboServerName2.Name = "cboServerName2"
        Me.HelpProvider1.SetShowHelp(Me.cboServerName2, True)
        Me.cboServerName2.Size = New System.Drawing.Size(136, 21)
        Me.cboServerName2.TabIndex = 121
        Me.ToolTip1.SetToolTip(Me.cboServerName2, resources.GetString("cboServerName2.ToolTip"))
        Me.txtRouteUser.AcceptsReturn = True
        Me.txtRouteUser.BackColor = System.Drawing.SystemColors.Window
        Me.txtRouteUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRouteUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRouteUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRouteUser.Location = New System.Drawing.Point(78, 20)
        Me.txtRouteUser.MaxLength = 0
        Me.txtRouteUser.Name = "txtRouteUser"
        Me.txtRouteUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtRouteUser, False)
        Me.txtRouteUser.Size = New System.Drawing.Size(136, 20)
        Me.txtRouteUser.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.txtRouteUser, "Type account user name")
        Me.txtRoutePass.AcceptsReturn = True
        Me.txtRoutePass.BackColor = System.Drawing.SystemColors.Window
        Me.txtRoutePass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRoutePass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRoutePass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRoutePass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtRoutePass.Location = New System.Drawing.Point(78, 40)
        Me.txtRoutePass.MaxLength = 0
        Me.txtRoutePass.Name = "txtRoutePass"
        Me.txtRoutePass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRoutePass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtRoutePass, False)
        Me.txtRoutePass.Size = New System.Drawing.Size(136, 20)
        Me.txtRoutePass.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.txtRoutePass, "Type account password")
        Me.txtRouteFrom.AcceptsReturn = True
        Me.txtRouteFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtRouteFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRouteFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRouteFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRouteFrom.Location = New System.Drawing.Point(78, 60)
        Me.txtRouteFrom.MaxLength = 20
        Me.txtRouteFrom.Name = "txtRouteFrom"
        Me.txtRouteFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtRouteFrom, False)
        Me.txtRouteFrom.Size = New System.Drawing.Size(136, 20)
        Me.txtRouteFrom.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.txtRouteFrom, "Type number (or text) that will be displayed at sender phone. Most of the phones " & _
        "does not display more than 11 chars long names!")
        Me.txtNet2SmsUser.AcceptsReturn = True
        Me.txtNet2SmsUser.BackColor = System.Drawing.SystemColors.Window
        Me.txtNet2SmsUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNet2SmsUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtNet2SmsUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNet2SmsUser.Location = New System.Drawing.Point(78, 3)
        Me.txtNet2SmsUser.MaxLength = 0
        Me.txtNet2SmsUser.Name = "txtNet2SmsUser"
        Me.txtNet2SmsUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtNet2SmsUser, False)
        Me.txtNet2SmsUser.Size = New System.Drawing.Size(136, 20)
        Me.txtNet2SmsUser.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.txtNet2SmsUser, "Type account user name")
        Me.txtNet2SmsPass.AcceptsReturn = True
        Me.txtNet2SmsPass.BackColor = System.Drawing.SystemColors.Window
        Me.txtNet2SmsPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNet2SmsPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtNet2SmsPass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNet2SmsPass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtNet2SmsPass.Location = New System.Drawing.Point(78, 23)
        Me.txtNet2SmsPass.MaxLength = 0
        Me.txtNet2SmsPass.Name = "txtNet2SmsPass"
        Me.txtNet2SmsPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNet2SmsPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtNet2SmsPass, False)
        Me.txtNet2SmsPass.Size = New System.Drawing.Size(136, 20)
        Me.txtNet2SmsPass.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.txtNet2SmsPass, "Type account password")
        Me.txtNet2SmsFrom.AcceptsReturn = True
        Me.txtNet2SmsFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtNet2SmsFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNet2SmsFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtNet2SmsFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNet2SmsFrom.Location = New System.Drawing.Point(78, 43)
        Me.txtNet2SmsFrom.MaxLength = 20
        Me.txtNet2SmsFrom.Name = "txtNet2SmsFrom"
        Me.txtNet2SmsFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtNet2SmsFrom, False)
        Me.txtNet2SmsFrom.Size = New System.Drawing.Size(136, 20)
        Me.txtNet2SmsFrom.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.txtNet2SmsFrom, "Type number (or text) that will be displayed at sender phone. Most of the phones " & _
        "does not display more than 11 chars long names!")
        Me.txtHttpPostAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtHttpPostAddress.Location = New System.Drawing.Point(6, 24)
        Me.txtHttpPostAddress.MaxLength = 0
        Me.txtHttpPostAddress.Multiline = True
        Me.txtHttpPostAddress.Name = "txtHttpPostAddress"
        Me.HelpProvider1.SetShowHelp(Me.txtHttpPostAddress, True)
        Me.txtHttpPostAddress.Size = New System.Drawing.Size(215, 55)
        Me.txtHttpPostAddress.TabIndex = 97
        Me.txtHttpPostAddress.Text = "http://www.someweb.web/web?from={from}&subject={subject}&content={content}"
        Me.ToolTip1.SetToolTip(Me.txtHttpPostAddress, "Full formatted HTTP POST address." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can edit directly all exce" & _
                "pt data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "inside {}.")
        Me.txtSmtpUserName.AcceptsReturn = True
        Me.txtSmtpUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmtpUserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSmtpUserName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmtpUserName.Location = New System.Drawing.Point(78, 43)
        Me.txtSmtpUserName.MaxLength = 0
        Me.txtSmtpUserName.Name = "txtSmtpUserName"
        Me.txtSmtpUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtSmtpUserName, False)
        Me.txtSmtpUserName.Size = New System.Drawing.Size(136, 20)
        Me.txtSmtpUserName.TabIndex = 123
        Me.ToolTip1.SetToolTip(Me.txtSmtpUserName, "Type your SMTP user name.")
        Me.txtSmtpPassword.AcceptsReturn = True
        Me.txtSmtpPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmtpPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSmtpPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmtpPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtSmtpPassword.Location = New System.Drawing.Point(78, 63)
        Me.txtSmtpPassword.MaxLength = 0
        Me.txtSmtpPassword.Name = "txtSmtpPassword"
        Me.txtSmtpPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSmtpPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.txtSmtpPassword, False)
        Me.txtSmtpPassword.Size = New System.Drawing.Size(136, 20)
        Me.txtSmtpPassword.TabIndex = 125
        Me.ToolTip1.SetToolTip(Me.txtSmtpPassword, "Type your SMTP password.")
        Me.GroupBoxConn1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxConn1.Controls.Add(Me.panMail1)
        Me.GroupBoxConn1.Controls.Add(Me.cboPort1)
        Me.GroupBoxConn1.Controls.Add(Me.pboConnType)
        Me.GroupBoxConn1.Controls.Add(Me.cboConn1WorkAs)
        Me.GroupBoxConn1.Controls.Add(Me.Label3)
        Me.GroupBoxConn1.Controls.Add(Me.pboConn)
        Me.GroupBoxConn1.Controls.Add(Me.btnDisconnect)
        Me.GroupBoxConn1.Controls.Add(Me.btnConnect)
        Me.GroupBoxConn1.Controls.Add(Me.cboConnectionMode)
        Me.GroupBoxConn1.Controls.Add(Me.Label1)
        Me.GroupBoxConn1.Controls.Add(Me.Label2)
        Me.GroupBoxConn1.Controls.Add(Me.panATcomm)
        Me.GroupBoxConn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBoxConn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxConn1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBoxConn1.Name = "GroupBoxConn1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBoxConn1, False)
        Me.GroupBoxConn1.Size = New System.Drawing.Size(240, 192)
        Me.GroupBoxConn1.TabIndex = 38
        Me.GroupBoxConn1.TabStop = False
        Me.GroupBoxConn1.Text = "Connection 1"
        Me.panMail1.Controls.Add(Me.cboPop3ServerName)
        Me.panMail1.Controls.Add(Me.cboServerName)
        Me.panMail1.Controls.Add(Me.txtPop3ServerUserName)
        Me.panMail1.Controls.Add(Me.txtPop3ServerPassword)
        Me.panMail1.Controls.Add(Me.lblMailServerName2)
        Me.panMail1.Controls.Add(Me.lblPop3ServerName)
        Me.panMail1.Controls.Add(Me.lblPop3ServerUserName)
        Me.panMail1.Controls.Add(Me.lblPop3ServerPassword)
        Me.panMail1.Location = New System.Drawing.Point(10, 105)
        Me.panMail1.Name = "panMail1"
        Me.HelpProvider1.SetShowHelp(Me.panMail1, False)
        Me.panMail1.Size = New System.Drawing.Size(224, 83)
        Me.panMail1.TabIndex = 115
        Me.cboPop3ServerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboPop3ServerName.FormattingEnabled = True
        Me.cboPop3ServerName.Location = New System.Drawing.Point(78, 23)
        Me.cboPop3ServerName.Name = "cboPop3ServerName"
        Me.HelpProvider1.SetShowHelp(Me.cboPop3ServerName, True)
        Me.cboPop3ServerName.Size = New System.Drawing.Size(136, 21)
        Me.cboPop3ServerName.TabIndex = 121
        Me.cboServerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboServerName.FormattingEnabled = True
        Me.cboServerName.Location = New System.Drawing.Point(78, 3)
        Me.cboServerName.Name = "cboServerName"
        Me.cboServerName.Size = New System.Drawing.Size(136, 21)
        Me.cboServerName.TabIndex = 120
        Me.lblMailServerName2.BackColor = System.Drawing.Color.Transparent
        Me.lblMailServerName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailServerName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMailServerName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailServerName2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMailServerName2.Location = New System.Drawing.Point(6, 3)
        Me.lblMailServerName2.Name = "lblMailServerName2"
        Me.lblMailServerName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblMailServerName2, False)
        Me.lblMailServerName2.Size = New System.Drawing.Size(80, 21)
        Me.lblMailServerName2.TabIndex = 114
        Me.lblMailServerName2.Text = "Server name:"
        Me.lblMailServerName2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPop3ServerName.BackColor = System.Drawing.Color.Transparent
        Me.lblPop3ServerName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPop3ServerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPop3ServerName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPop3ServerName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPop3ServerName.Location = New System.Drawing.Point(6, 23)
        Me.lblPop3ServerName.Name = "lblPop3ServerName"
        Me.lblPop3ServerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblPop3ServerName, False)
        Me.lblPop3ServerName.Size = New System.Drawing.Size(80, 21)
        Me.lblPop3ServerName.TabIndex = 112
        Me.lblPop3ServerName.Text = "POP3 server:"
        Me.lblPop3ServerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPop3ServerUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblPop3ServerUserName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPop3ServerUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPop3ServerUserName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPop3ServerUserName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPop3ServerUserName.Location = New System.Drawing.Point(6, 43)
        Me.lblPop3ServerUserName.Name = "lblPop3ServerUserName"
        Me.lblPop3ServerUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblPop3ServerUserName, False)
        Me.lblPop3ServerUserName.Size = New System.Drawing.Size(80, 21)
        Me.lblPop3ServerUserName.TabIndex = 108
        Me.lblPop3ServerUserName.Text = "User name:"
        Me.lblPop3ServerUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPop3ServerPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPop3ServerPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPop3ServerPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPop3ServerPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPop3ServerPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPop3ServerPassword.Location = New System.Drawing.Point(6, 63)
        Me.lblPop3ServerPassword.Name = "lblPop3ServerPassword"
        Me.lblPop3ServerPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblPop3ServerPassword, False)
        Me.lblPop3ServerPassword.Size = New System.Drawing.Size(80, 21)
        Me.lblPop3ServerPassword.TabIndex = 110
        Me.lblPop3ServerPassword.Text = "Password:"
        Me.lblPop3ServerPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pboConnType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pboConnType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboConnType.Location = New System.Drawing.Point(198, 16)
        Me.pboConnType.Name = "pboConnType"
        Me.HelpProvider1.SetShowHelp(Me.pboConnType, True)
        Me.pboConnType.Size = New System.Drawing.Size(36, 36)
        Me.pboConnType.TabIndex = 118
        Me.pboConnType.TabStop = False
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(16, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label3, False)
        Me.Label3.Size = New System.Drawing.Size(72, 21)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Work as:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pboConn.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pboConn.BackgroundImage = CType(resources.GetObject("pboConn.BackgroundImage"), System.Drawing.Image)
        Me.pboConn.ErrorImage = My.Resources.Resources._Disonnected
        Me.pboConn.Image = My.Resources.Resources._Disonnected
        Me.pboConn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboConn.Location = New System.Drawing.Point(179, 16)
        Me.pboConn.Name = "pboConn"
        Me.HelpProvider1.SetShowHelp(Me.pboConn, False)
        Me.pboConn.Size = New System.Drawing.Size(16, 16)
        Me.pboConn.TabIndex = 31
        Me.pboConn.TabStop = False
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(16, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label1, False)
        Me.Label1.Size = New System.Drawing.Size(72, 21)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Connect via:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label2, False)
        Me.Label2.Size = New System.Drawing.Size(56, 21)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "COM port:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.panATcomm.Controls.Add(Me.pboAtPhonePic)
        Me.panATcomm.Controls.Add(Me.lblAtName)
        Me.panATcomm.Controls.Add(Me.lblAtBattery)
        Me.panATcomm.Controls.Add(Me.pboAtBatteryLevel)
        Me.panATcomm.Controls.Add(Me.Label23)
        Me.panATcomm.Controls.Add(Me.lblAtModel)
        Me.panATcomm.Controls.Add(Me.lblAtSignal)
        Me.panATcomm.Controls.Add(Me.LinklblAtReadInfo)
        Me.panATcomm.Controls.Add(Me.pboATSignal)
        Me.panATcomm.Controls.Add(Me.Label27)
        Me.panATcomm.Location = New System.Drawing.Point(10, 105)
        Me.panATcomm.Name = "panATcomm"
        Me.HelpProvider1.SetShowHelp(Me.panATcomm, False)
        Me.panATcomm.Size = New System.Drawing.Size(224, 83)
        Me.panATcomm.TabIndex = 117
        Me.pboAtPhonePic.BackColor = System.Drawing.Color.Transparent
        Me.pboAtPhonePic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pboAtPhonePic.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboAtPhonePic.Location = New System.Drawing.Point(76, 5)
        Me.pboAtPhonePic.Name = "pboAtPhonePic"
        Me.HelpProvider1.SetShowHelp(Me.pboAtPhonePic, True)
        Me.pboAtPhonePic.Size = New System.Drawing.Size(68, 68)
        Me.pboAtPhonePic.TabIndex = 115
        Me.pboAtPhonePic.TabStop = False
        Me.lblAtName.BackColor = System.Drawing.Color.Transparent
        Me.lblAtName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.lblAtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAtName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtName.Location = New System.Drawing.Point(3, 3)
        Me.lblAtName.Name = "lblAtName"
        Me.lblAtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblAtName, True)
        Me.lblAtName.Size = New System.Drawing.Size(70, 26)
        Me.lblAtName.TabIndex = 114
        Me.lblAtName.Text = "NOKIA"
        Me.lblAtName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAtBattery.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAtBattery.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtBattery.Location = New System.Drawing.Point(14, 63)
        Me.lblAtBattery.Name = "lblAtBattery"
        Me.HelpProvider1.SetShowHelp(Me.lblAtBattery, True)
        Me.lblAtBattery.Size = New System.Drawing.Size(48, 16)
        Me.lblAtBattery.TabIndex = 112
        Me.lblAtBattery.Text = "100%"
        Me.lblAtBattery.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pboAtBatteryLevel.Image = CType(resources.GetObject("pboAtBatteryLevel.Image"), System.Drawing.Image)
        Me.pboAtBatteryLevel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboAtBatteryLevel.Location = New System.Drawing.Point(14, 47)
        Me.pboAtBatteryLevel.Name = "pboAtBatteryLevel"
        Me.HelpProvider1.SetShowHelp(Me.pboAtBatteryLevel, True)
        Me.pboAtBatteryLevel.Size = New System.Drawing.Size(46, 14)
        Me.pboAtBatteryLevel.TabIndex = 110
        Me.pboAtBatteryLevel.TabStop = False
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(6, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(70, 16)
        Me.Label23.TabIndex = 107
        Me.Label23.Text = "Battery level"
        Me.lblAtModel.BackColor = System.Drawing.Color.Transparent
        Me.lblAtModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAtModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblAtModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAtModel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtModel.Location = New System.Drawing.Point(150, 3)
        Me.lblAtModel.Name = "lblAtModel"
        Me.lblAtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblAtModel, True)
        Me.lblAtModel.Size = New System.Drawing.Size(71, 26)
        Me.lblAtModel.TabIndex = 113
        Me.lblAtModel.Text = "lblModel"
        Me.lblAtModel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAtSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAtSignal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtSignal.Location = New System.Drawing.Point(166, 63)
        Me.lblAtSignal.Name = "lblAtSignal"
        Me.HelpProvider1.SetShowHelp(Me.lblAtSignal, True)
        Me.lblAtSignal.Size = New System.Drawing.Size(48, 16)
        Me.lblAtSignal.TabIndex = 111
        Me.lblAtSignal.Text = "100%"
        Me.lblAtSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinklblAtReadInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinklblAtReadInfo.Enabled = False
        Me.LinklblAtReadInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.LinklblAtReadInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinklblAtReadInfo.LinkArea = New System.Windows.Forms.LinkArea(0, 17)
        Me.LinklblAtReadInfo.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinklblAtReadInfo.LinkColor = System.Drawing.SystemColors.ControlText
        Me.LinklblAtReadInfo.Location = New System.Drawing.Point(86, 71)
        Me.LinklblAtReadInfo.Name = "LinklblAtReadInfo"
        Me.HelpProvider1.SetShowHelp(Me.LinklblAtReadInfo, True)
        Me.LinklblAtReadInfo.Size = New System.Drawing.Size(48, 16)
        Me.LinklblAtReadInfo.TabIndex = 116
        CType(Me.LinklblAtReadInfo, System.Windows.Forms.Label).TabStop = True
        Me.LinklblAtReadInfo.Text = "Read info"
        Me.LinklblAtReadInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LinklblAtReadInfo.UseCompatibleTextRendering = True
        Me.LinklblAtReadInfo.UseMnemonic = False
        Me.LinklblAtReadInfo.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        Me.pboATSignal.Image = CType(resources.GetObject("pboATSignal.Image"), System.Drawing.Image)
        Me.pboATSignal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboATSignal.Location = New System.Drawing.Point(166, 47)
        Me.pboATSignal.Name = "pboATSignal"
        Me.HelpProvider1.SetShowHelp(Me.pboATSignal, True)
        Me.pboATSignal.Size = New System.Drawing.Size(46, 14)
        Me.pboATSignal.TabIndex = 109
        Me.pboATSignal.TabStop = False
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(150, 31)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(72, 16)
        Me.Label27.TabIndex = 108
        Me.Label27.Text = "Signal level"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 664)
        Me.ProgressBar1.Maximum = 1000
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.HelpProvider1.SetShowHelp(Me.ProgressBar1, False)
        Me.ProgressBar1.Size = New System.Drawing.Size(752, 8)
        Me.ProgressBar1.TabIndex = 46
        Me.ProgressBar1.Value = 500
        Me.ProgressBar1.Visible = False
        Me.GroupBoxConn2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxConn2.Controls.Add(Me.panMail2)
        Me.GroupBoxConn2.Controls.Add(Me.panHttpPost)
        Me.GroupBoxConn2.Controls.Add(Me.panSMSCnet2sms)
        Me.GroupBoxConn2.Controls.Add(Me.panSMSCroute)
        Me.GroupBoxConn2.Controls.Add(Me.cboPort2)
        Me.GroupBoxConn2.Controls.Add(Me.pboConnType2)
        Me.GroupBoxConn2.Controls.Add(Me.cboConn2WorkAs)
        Me.GroupBoxConn2.Controls.Add(Me.Label5)
        Me.GroupBoxConn2.Controls.Add(Me.pboConn2)
        Me.GroupBoxConn2.Controls.Add(Me.btnDisconnect2)
        Me.GroupBoxConn2.Controls.Add(Me.btnConnect2)
        Me.GroupBoxConn2.Controls.Add(Me.cboConnectionMode2)
        Me.GroupBoxConn2.Controls.Add(Me.Label6)
        Me.GroupBoxConn2.Controls.Add(Me.panATcomm2)
        Me.GroupBoxConn2.Controls.Add(Me.Label10)
        Me.GroupBoxConn2.Controls.Add(Me.panSMSC)
        Me.GroupBoxConn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBoxConn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxConn2.Location = New System.Drawing.Point(704, 8)
        Me.GroupBoxConn2.Name = "GroupBoxConn2"
        Me.HelpProvider1.SetShowHelp(Me.GroupBoxConn2, False)
        Me.GroupBoxConn2.Size = New System.Drawing.Size(240, 192)
        Me.GroupBoxConn2.TabIndex = 47
        Me.GroupBoxConn2.TabStop = False
        Me.GroupBoxConn2.Text = "Connection 2"
        Me.panMail2.Controls.Add(Me.txtSmtpUserName)
        Me.panMail2.Controls.Add(Me.txtSmtpPassword)
        Me.panMail2.Controls.Add(Me.Label20)
        Me.panMail2.Controls.Add(Me.Label28)
        Me.panMail2.Controls.Add(Me.cboMailSmtpServer)
        Me.panMail2.Controls.Add(Me.cboServerName2)
        Me.panMail2.Controls.Add(Me.lblMailServerName)
        Me.panMail2.Controls.Add(Me.lblMailSmtpServer)
        Me.panMail2.Location = New System.Drawing.Point(10, 106)
        Me.panMail2.Name = "panMail2"
        Me.HelpProvider1.SetShowHelp(Me.panMail2, False)
        Me.panMail2.Size = New System.Drawing.Size(224, 83)
        Me.panMail2.TabIndex = 106
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(6, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label20, False)
        Me.Label20.Size = New System.Drawing.Size(80, 21)
        Me.Label20.TabIndex = 124
        Me.Label20.Text = "User name:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(6, 63)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label28, False)
        Me.Label28.Size = New System.Drawing.Size(80, 21)
        Me.Label28.TabIndex = 126
        Me.Label28.Text = "Password:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cboMailSmtpServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboMailSmtpServer.FormattingEnabled = True
        Me.cboMailSmtpServer.Location = New System.Drawing.Point(78, 22)
        Me.cboMailSmtpServer.Name = "cboMailSmtpServer"
        Me.HelpProvider1.SetShowHelp(Me.cboMailSmtpServer, True)
        Me.cboMailSmtpServer.Size = New System.Drawing.Size(136, 21)
        Me.cboMailSmtpServer.TabIndex = 122
        Me.lblMailServerName.BackColor = System.Drawing.Color.Transparent
        Me.lblMailServerName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailServerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMailServerName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailServerName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMailServerName.Location = New System.Drawing.Point(6, 2)
        Me.lblMailServerName.Name = "lblMailServerName"
        Me.lblMailServerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblMailServerName, False)
        Me.lblMailServerName.Size = New System.Drawing.Size(80, 21)
        Me.lblMailServerName.TabIndex = 104
        Me.lblMailServerName.Text = "Server name:"
        Me.lblMailServerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMailSmtpServer.BackColor = System.Drawing.Color.Transparent
        Me.lblMailSmtpServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailSmtpServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMailSmtpServer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailSmtpServer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMailSmtpServer.Location = New System.Drawing.Point(6, 22)
        Me.lblMailSmtpServer.Name = "lblMailSmtpServer"
        Me.lblMailSmtpServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblMailSmtpServer, False)
        Me.lblMailSmtpServer.Size = New System.Drawing.Size(80, 21)
        Me.lblMailSmtpServer.TabIndex = 98
        Me.lblMailSmtpServer.Text = "SMTP server:"
        Me.lblMailSmtpServer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.panHttpPost.Controls.Add(Me.txtHttpPostAddress)
        Me.panHttpPost.Controls.Add(Me.Label30)
        Me.panHttpPost.Location = New System.Drawing.Point(10, 106)
        Me.panHttpPost.Name = "panHttpPost"
        Me.HelpProvider1.SetShowHelp(Me.panHttpPost, False)
        Me.panHttpPost.Size = New System.Drawing.Size(224, 83)
        Me.panHttpPost.TabIndex = 123
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(6, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label30, False)
        Me.Label30.Size = New System.Drawing.Size(136, 21)
        Me.Label30.TabIndex = 82
        Me.Label30.Text = "HTTP formatted address:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.panSMSCnet2sms.Controls.Add(Me.LinklblNet2SmscCheckMsg)
    End Sub

End Class
