Option Explicit On
Imports Registration
Imports System
Imports System.Windows
Imports System.Threading
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Security.Cryptography
Imports SMSReciever.GlobalSubs
Imports VB = Microsoft.VisualBasic
Imports SMPP
Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMSReciever))
        Me.panSMSCnet2sms.Controls.Add(Me.lblMsgID)
        Me.panSMSCnet2sms.Controls.Add(Me.txtNet2SmscMsgID)
        Me.panSMSCnet2sms.Controls.Add(Me.txtNet2SmsUser)
        Me.panSMSCnet2sms.Controls.Add(Me.txtNet2SmsPass)
        Me.panSMSCnet2sms.Controls.Add(Me.txtNet2SmsFrom)
        Me.panSMSCnet2sms.Controls.Add(Me.Label21)
        Me.panSMSCnet2sms.Controls.Add(Me.Label24)
        Me.panSMSCnet2sms.Controls.Add(Me.Label26)
        Me.panSMSCnet2sms.Location = New System.Drawing.Point(10, 106)
        Me.panSMSCnet2sms.Name = "panSMSCnet2sms"
        Me.HelpProvider1.SetShowHelp(Me.panSMSCnet2sms, False)
        Me.panSMSCnet2sms.Size = New System.Drawing.Size(224, 83)
        Me.panSMSCnet2sms.TabIndex = 122
        '
        'LinklblNet2SmscCheckMsg
        '
        Me.LinklblNet2SmscCheckMsg.AutoSize = True
        Me.LinklblNet2SmscCheckMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinklblNet2SmscCheckMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinklblNet2SmscCheckMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinklblNet2SmscCheckMsg.Location = New System.Drawing.Point(148, 66)
        Me.LinklblNet2SmscCheckMsg.Name = "LinklblNet2SmscCheckMsg"
        Me.HelpProvider1.SetShowHelp(Me.LinklblNet2SmscCheckMsg, True)
        Me.LinklblNet2SmscCheckMsg.Size = New System.Drawing.Size(59, 13)
        Me.LinklblNet2SmscCheckMsg.TabIndex = 99
        Me.LinklblNet2SmscCheckMsg.TabStop = True
        Me.LinklblNet2SmscCheckMsg.Text = "check msg"
        Me.LinklblNet2SmscCheckMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMsgID
        '
        Me.lblMsgID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMsgID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMsgID.Location = New System.Drawing.Point(6, 63)
        Me.lblMsgID.Name = "lblMsgID"
        Me.HelpProvider1.SetShowHelp(Me.lblMsgID, True)
        Me.lblMsgID.Size = New System.Drawing.Size(56, 21)
        Me.lblMsgID.TabIndex = 98
        Me.lblMsgID.Text = "Msg ID:"
        Me.lblMsgID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNet2SmscMsgID
        '
        Me.txtNet2SmscMsgID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtNet2SmscMsgID.Location = New System.Drawing.Point(78, 63)
        Me.txtNet2SmscMsgID.MaxLength = 8
        Me.txtNet2SmscMsgID.Name = "txtNet2SmscMsgID"
        Me.HelpProvider1.SetShowHelp(Me.txtNet2SmscMsgID, True)
        Me.txtNet2SmscMsgID.Size = New System.Drawing.Size(64, 20)
        Me.txtNet2SmscMsgID.TabIndex = 97
        Me.txtNet2SmscMsgID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(6, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label21, False)
        Me.Label21.Size = New System.Drawing.Size(56, 21)
        Me.Label21.TabIndex = 86
        Me.Label21.Text = "From:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(6, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label24, False)
        Me.Label24.Size = New System.Drawing.Size(64, 21)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "Password:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(6, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label26, False)
        Me.Label26.Size = New System.Drawing.Size(56, 21)
        Me.Label26.TabIndex = 82
        Me.Label26.Text = "User:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panSMSCroute
        '
        Me.panSMSCroute.Controls.Add(Me.nudSMSCRoutoType)
        Me.panSMSCroute.Controls.Add(Me.Label8)
        Me.panSMSCroute.Controls.Add(Me.txtRouteUser)
        Me.panSMSCroute.Controls.Add(Me.txtRoutePass)
        Me.panSMSCroute.Controls.Add(Me.txtRouteFrom)
        Me.panSMSCroute.Controls.Add(Me.Label9)
        Me.panSMSCroute.Controls.Add(Me.Label18)
        Me.panSMSCroute.Controls.Add(Me.Label19)
        Me.panSMSCroute.Location = New System.Drawing.Point(10, 106)
        Me.panSMSCroute.Name = "panSMSCroute"
        Me.HelpProvider1.SetShowHelp(Me.panSMSCroute, False)
        Me.panSMSCroute.Size = New System.Drawing.Size(224, 83)
        Me.panSMSCroute.TabIndex = 121
        '
        'nudSMSCRoutoType
        '
        Me.nudSMSCRoutoType.Location = New System.Drawing.Point(78, 0)
        Me.nudSMSCRoutoType.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudSMSCRoutoType.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudSMSCRoutoType.Name = "nudSMSCRoutoType"
        Me.nudSMSCRoutoType.Size = New System.Drawing.Size(32, 20)
        Me.nudSMSCRoutoType.TabIndex = 88
        Me.nudSMSCRoutoType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSMSCRoutoType.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label8, False)
        Me.Label8.Size = New System.Drawing.Size(56, 21)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Type:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(6, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label9, False)
        Me.Label9.Size = New System.Drawing.Size(56, 21)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "From:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(6, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label18, False)
        Me.Label18.Size = New System.Drawing.Size(64, 21)
        Me.Label18.TabIndex = 84
        Me.Label18.Text = "Password:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(6, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label19, False)
        Me.Label19.Size = New System.Drawing.Size(56, 21)
        Me.Label19.TabIndex = 82
        Me.Label19.Text = "User:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pboConnType2
        '
        Me.pboConnType2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pboConnType2.Location = New System.Drawing.Point(198, 16)
        Me.pboConnType2.Name = "pboConnType2"
        Me.pboConnType2.Size = New System.Drawing.Size(36, 36)
        Me.pboConnType2.TabIndex = 110
        Me.pboConnType2.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(16, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label5, False)
        Me.Label5.Size = New System.Drawing.Size(72, 21)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Work as:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pboConn2
        '
        Me.pboConn2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pboConn2.Image = My.Resources.Resources._Disonnected
        Me.pboConn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboConn2.Location = New System.Drawing.Point(179, 16)
        Me.pboConn2.Name = "pboConn2"
        Me.HelpProvider1.SetShowHelp(Me.pboConn2, False)
        Me.pboConn2.Size = New System.Drawing.Size(16, 16)
        Me.pboConn2.TabIndex = 31
        Me.pboConn2.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(16, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label6, False)
        Me.Label6.Size = New System.Drawing.Size(72, 21)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Connect via:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panATcomm2
        '
        Me.panATcomm2.Controls.Add(Me.pboAtPhonePic2)
        Me.panATcomm2.Controls.Add(Me.lblAtName2)
        Me.panATcomm2.Controls.Add(Me.lblAtBattery2)
        Me.panATcomm2.Controls.Add(Me.pboAtBatteryLevel2)
        Me.panATcomm2.Controls.Add(Me.Label22)
        Me.panATcomm2.Controls.Add(Me.lblAtModel2)
        Me.panATcomm2.Controls.Add(Me.lblAtSignal2)
        Me.panATcomm2.Controls.Add(Me.LinklblAtReadInfo2)
        Me.panATcomm2.Controls.Add(Me.pboATSignal2)
        Me.panATcomm2.Controls.Add(Me.Label25)
        Me.panATcomm2.Location = New System.Drawing.Point(10, 106)
        Me.panATcomm2.Name = "panATcomm2"
        Me.HelpProvider1.SetShowHelp(Me.panATcomm2, False)
        Me.panATcomm2.Size = New System.Drawing.Size(224, 83)
        Me.panATcomm2.TabIndex = 109
        '
        'pboAtPhonePic2
        '
        Me.pboAtPhonePic2.BackColor = System.Drawing.Color.Transparent
        Me.pboAtPhonePic2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pboAtPhonePic2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboAtPhonePic2.Location = New System.Drawing.Point(76, 4)
        Me.pboAtPhonePic2.Name = "pboAtPhonePic2"
        Me.pboAtPhonePic2.Size = New System.Drawing.Size(68, 68)
        Me.pboAtPhonePic2.TabIndex = 115
        Me.pboAtPhonePic2.TabStop = False
        '
        'lblAtName2
        '
        Me.lblAtName2.BackColor = System.Drawing.Color.Transparent
        Me.lblAtName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAtName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.lblAtName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAtName2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtName2.Location = New System.Drawing.Point(3, 2)
        Me.lblAtName2.Name = "lblAtName2"
        Me.lblAtName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAtName2.Size = New System.Drawing.Size(70, 26)
        Me.lblAtName2.TabIndex = 114
        Me.lblAtName2.Text = "NOKIA"
        Me.lblAtName2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAtBattery2
        '
        Me.lblAtBattery2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAtBattery2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtBattery2.Location = New System.Drawing.Point(14, 62)
        Me.lblAtBattery2.Name = "lblAtBattery2"
        Me.lblAtBattery2.Size = New System.Drawing.Size(48, 16)
        Me.lblAtBattery2.TabIndex = 112
        Me.lblAtBattery2.Text = "100%"
        Me.lblAtBattery2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pboAtBatteryLevel2
        '
        Me.pboAtBatteryLevel2.Image = CType(resources.GetObject("pboAtBatteryLevel2.Image"), System.Drawing.Image)
        Me.pboAtBatteryLevel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboAtBatteryLevel2.Location = New System.Drawing.Point(14, 46)
        Me.pboAtBatteryLevel2.Name = "pboAtBatteryLevel2"
        Me.pboAtBatteryLevel2.Size = New System.Drawing.Size(46, 14)
        Me.pboAtBatteryLevel2.TabIndex = 110
        Me.pboAtBatteryLevel2.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(6, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(70, 16)
        Me.Label22.TabIndex = 107
        Me.Label22.Text = "Battery level"
        '
        'lblAtModel2
        '
        Me.lblAtModel2.BackColor = System.Drawing.Color.Transparent
        Me.lblAtModel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAtModel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblAtModel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAtModel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtModel2.Location = New System.Drawing.Point(150, 2)
        Me.lblAtModel2.Name = "lblAtModel2"
        Me.lblAtModel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAtModel2.Size = New System.Drawing.Size(71, 26)
        Me.lblAtModel2.TabIndex = 113
        Me.lblAtModel2.Text = "lblModel"
        Me.lblAtModel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAtSignal2
        '
        Me.lblAtSignal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAtSignal2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAtSignal2.Location = New System.Drawing.Point(166, 62)
        Me.lblAtSignal2.Name = "lblAtSignal2"
        Me.lblAtSignal2.Size = New System.Drawing.Size(48, 16)
        Me.lblAtSignal2.TabIndex = 111
        Me.lblAtSignal2.Text = "100%"
        Me.lblAtSignal2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinklblAtReadInfo2
        '
        Me.LinklblAtReadInfo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinklblAtReadInfo2.Enabled = False
        Me.LinklblAtReadInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.LinklblAtReadInfo2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinklblAtReadInfo2.LinkArea = New System.Windows.Forms.LinkArea(0, 17)
        Me.LinklblAtReadInfo2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinklblAtReadInfo2.LinkColor = System.Drawing.SystemColors.ControlText
        Me.LinklblAtReadInfo2.Location = New System.Drawing.Point(86, 70)
        Me.LinklblAtReadInfo2.Name = "LinklblAtReadInfo2"
        Me.LinklblAtReadInfo2.Size = New System.Drawing.Size(48, 16)
        Me.LinklblAtReadInfo2.TabIndex = 116
        Me.LinklblAtReadInfo2.TabStop = True
        Me.LinklblAtReadInfo2.Text = "Read info"
        Me.LinklblAtReadInfo2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LinklblAtReadInfo2.UseCompatibleTextRendering = True
        Me.LinklblAtReadInfo2.UseMnemonic = False
        Me.LinklblAtReadInfo2.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        '
        'pboATSignal2
        '
        Me.pboATSignal2.Image = CType(resources.GetObject("pboATSignal2.Image"), System.Drawing.Image)
        Me.pboATSignal2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pboATSignal2.Location = New System.Drawing.Point(166, 46)
        Me.pboATSignal2.Name = "pboATSignal2"
        Me.pboATSignal2.Size = New System.Drawing.Size(46, 14)
        Me.pboATSignal2.TabIndex = 109
        Me.pboATSignal2.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(150, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(72, 16)
        Me.Label25.TabIndex = 108
        Me.Label25.Text = "Signal level"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(16, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Label10, False)
        Me.Label10.Size = New System.Drawing.Size(56, 21)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "COM port:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panSMSC
        '
        Me.panSMSC.Controls.Add(Me.txtApiId)
        Me.panSMSC.Controls.Add(Me.txtAccount)
        Me.panSMSC.Controls.Add(Me.txtPassword)
        Me.panSMSC.Controls.Add(Me.txtFrom)
        Me.panSMSC.Controls.Add(Me.lblApiId)
        Me.panSMSC.Controls.Add(Me.lblFrom)
        Me.panSMSC.Controls.Add(Me.lblPassword)
        Me.panSMSC.Controls.Add(Me.lblAccount)
        Me.panSMSC.Location = New System.Drawing.Point(10, 106)
        Me.panSMSC.Name = "panSMSC"
        Me.HelpProvider1.SetShowHelp(Me.panSMSC, False)
        Me.panSMSC.Size = New System.Drawing.Size(224, 83)
        Me.panSMSC.TabIndex = 107
        '
        'lblApiId
        '
        Me.lblApiId.BackColor = System.Drawing.Color.Transparent
        Me.lblApiId.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblApiId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblApiId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApiId.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblApiId.Location = New System.Drawing.Point(6, 2)
        Me.lblApiId.Name = "lblApiId"
        Me.lblApiId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblApiId, False)
        Me.lblApiId.Size = New System.Drawing.Size(56, 21)
        Me.lblApiId.TabIndex = 88
        Me.lblApiId.Text = "API ID:"
        Me.lblApiId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFrom
        '
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFrom.Location = New System.Drawing.Point(6, 62)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblFrom, False)
        Me.lblFrom.Size = New System.Drawing.Size(56, 21)
        Me.lblFrom.TabIndex = 86
        Me.lblFrom.Text = "From:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPassword.Location = New System.Drawing.Point(6, 42)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblPassword, False)
        Me.lblPassword.Size = New System.Drawing.Size(64, 21)
        Me.lblPassword.TabIndex = 84
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccount
        '
        Me.lblAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblAccount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccount.Location = New System.Drawing.Point(6, 22)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblAccount, False)
        Me.lblAccount.Size = New System.Drawing.Size(56, 21)
        Me.lblAccount.TabIndex = 82
        Me.lblAccount.Text = "Account:"
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(8, 200)
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, False)
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Server monitor:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(8, 464)
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, False)
        Me.Label12.Size = New System.Drawing.Size(100, 16)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Info monitor:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(640, 464)
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, False)
        Me.Label13.Size = New System.Drawing.Size(120, 16)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Application messages:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStatus.Location = New System.Drawing.Point(16, 14)
        Me.lblStatus.Name = "lblStatus"
        Me.HelpProvider1.SetShowHelp(Me.lblStatus, False)
        Me.lblStatus.Size = New System.Drawing.Size(144, 18)
        Me.lblStatus.TabIndex = 55
        Me.lblStatus.Text = "receiving..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxSmsStatus
        '
        Me.GroupBoxSmsStatus.Controls.Add(Me.lblStatus)
        Me.GroupBoxSmsStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBoxSmsStatus.Location = New System.Drawing.Point(768, 208)
        Me.GroupBoxSmsStatus.Name = "GroupBoxSmsStatus"
        Me.HelpProvider1.SetShowHelp(Me.GroupBoxSmsStatus, False)
        Me.GroupBoxSmsStatus.Size = New System.Drawing.Size(176, 36)
        Me.GroupBoxSmsStatus.TabIndex = 56
        Me.GroupBoxSmsStatus.TabStop = False
        Me.GroupBoxSmsStatus.Text = "Message Status"
        '
        'ContextMenuStatusBar
        '
        Me.ContextMenuStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParkedSMSToolStripMenuItem, Me.ResetCounterToolStripMenuItem})
        Me.ContextMenuStatusBar.Name = "ContextMenuStatusBar"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuStatusBar, True)
        Me.ContextMenuStatusBar.Size = New System.Drawing.Size(147, 48)
        '
        'ParkedSMSToolStripMenuItem
        '
        Me.ParkedSMSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuParkedSMSDel})
        Me.ParkedSMSToolStripMenuItem.Image = CType(resources.GetObject("ParkedSMSToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ParkedSMSToolStripMenuItem.Name = "ParkedSMSToolStripMenuItem"
        Me.ParkedSMSToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ParkedSMSToolStripMenuItem.Text = "Parked msg"
        '
        'mnuParkedSMSDel
        '
        Me.mnuParkedSMSDel.Image = My.Resources.Resources.delete
        Me.mnuParkedSMSDel.Name = "mnuParkedSMSDel"
        Me.mnuParkedSMSDel.Size = New System.Drawing.Size(107, 22)
        Me.mnuParkedSMSDel.Text = "Delete"
        '
        'ResetCounterToolStripMenuItem
        '
        Me.ResetCounterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuResetCounterReceived, Me.mnuResetCounterSent, Me.mnuResetCounterInfo, Me.mnuResetCounterFailed, Me.mnuResetCounterAdmin, Me.mnuResetCounterUser, Me.ToolStripSeparator1, Me.mnuResetCounterAll})
        Me.ResetCounterToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.ResetCounterToolStripMenuItem.Name = "ResetCounterToolStripMenuItem"
        Me.ResetCounterToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ResetCounterToolStripMenuItem.Text = "Reset counter"
        '
        'mnuResetCounterReceived
        '
        Me.mnuResetCounterReceived.Image = My.Resources.Resources._Import
        Me.mnuResetCounterReceived.Name = "mnuResetCounterReceived"
        Me.mnuResetCounterReceived.Size = New System.Drawing.Size(147, 22)
        Me.mnuResetCounterReceived.Text = "Received msg"
        '
        'mnuResetCounterSent
        '
        Me.mnuResetCounterSent.Image = My.Resources.Resources._Export
        Me.mnuResetCounterSent.Name = "mnuResetCounterSent"
        Me.mnuResetCounterSent.Size = New System.Drawing.Size(147, 22)
        Me.mnuResetCounterSent.Text = "Sent msg"
        '
        'mnuResetCounterInfo
        '
        Me.mnuResetCounterInfo.Image = My.Resources.Resources.infomsg1
        Me.mnuResetCounterInfo.Name = "mnuResetCounterInfo"
        Me.mnuResetCounterInfo.Size = New System.Drawing.Size(147, 22)
        Me.mnuResetCounterInfo.Text = "Info msg"
        '
        'mnuResetCounterFailed
        '
        Me.mnuResetCounterFailed.Image = My.Resources.Resources.failedmsg
        Me.mnuResetCounterFailed.Name = "mnuResetCounterFailed"
        Me.mnuResetCounterFailed.Size = New System.Drawing.Size(147, 22)
        Me.mnuResetCounterFailed.Text = "Failed msg"
        '
        'mnuResetCounterAdmin
        '
        Me.mnuResetCounterAdmin.Image = My.Resources.Resources._Admin
        Me.mnuResetCounterAdmin.Name = "mnuResetCounterAdmin"
        Me.mnuResetCounterAdmin.Size = New System.Drawing.Size(147, 22)
        Me.mnuResetCounterAdmin.Text = "Admin msg"
        '
        'mnuResetCounterUser
        '
        Me.mnuResetCounterUser.Image = My.Resources.Resources._User
        Me.mnuResetCounterUser.Name = "mnuResetCounterUser"
        Me.mnuResetCounterUser.Size = New System.Drawing.Size(147, 22)
        Me.mnuResetCounterUser.Text = "User msg"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(144, 6)
        '
        'mnuResetCounterAll
        '
        Me.mnuResetCounterAll.Name = "mnuResetCounterAll"
        Me.mnuResetCounterAll.Size = New System.Drawing.Size(147, 22)
        Me.mnuResetCounterAll.Text = "All"
        '
        'lvwAppMessages
        '
        Me.lvwAppMessages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwAppMessages.ContextMenuStrip = Me.ContextMenuAppMsg
        Me.lvwAppMessages.Cursor = System.Windows.Forms.Cursors.Default
        Me.lvwAppMessages.FullRowSelect = True
        Me.lvwAppMessages.GridLines = True
        Me.lvwAppMessages.Location = New System.Drawing.Point(392, 480)
        Me.lvwAppMessages.Name = "lvwAppMessages"
        Me.HelpProvider1.SetShowHelp(Me.lvwAppMessages, False)
        Me.lvwAppMessages.Size = New System.Drawing.Size(368, 184)
        Me.lvwAppMessages.TabIndex = 58
        Me.lvwAppMessages.UseCompatibleStateImageBehavior = False
        Me.lvwAppMessages.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Date & Time"
        Me.ColumnHeader1.Width = 109
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Messages"
        Me.ColumnHeader2.Width = 238
        '
        'ContextMenuAppMsg
        '
        Me.ContextMenuAppMsg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem1})
        Me.ContextMenuAppMsg.Name = "ContextMenuAppMsg"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuAppMsg, True)
        Me.ContextMenuAppMsg.Size = New System.Drawing.Size(118, 26)
        '
        'RemoveToolStripMenuItem1
        '
        Me.RemoveToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAppRemoveSel, Me.mnuAppRemoveAll})
        Me.RemoveToolStripMenuItem1.Image = My.Resources.Resources.delete
        Me.RemoveToolStripMenuItem1.Name = "RemoveToolStripMenuItem1"
        Me.RemoveToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.RemoveToolStripMenuItem1.Text = "Remove"
        '
        'mnuAppRemoveSel
        '
        Me.mnuAppRemoveSel.Image = My.Resources.Resources.FileSel2
        Me.mnuAppRemoveSel.Name = "mnuAppRemoveSel"
        Me.mnuAppRemoveSel.Size = New System.Drawing.Size(145, 22)
        Me.mnuAppRemoveSel.Text = "Selected item"
        '
        'mnuAppRemoveAll
        '
        Me.mnuAppRemoveAll.Image = My.Resources.Resources.FilesAll2
        Me.mnuAppRemoveAll.Name = "mnuAppRemoveAll"
        Me.mnuAppRemoveAll.Size = New System.Drawing.Size(145, 22)
        Me.mnuAppRemoveAll.Text = "All items"
        '
        'lvwInfoMonitor
        '
        Me.lvwInfoMonitor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader4})
        Me.lvwInfoMonitor.ContextMenuStrip = Me.ContextMenuInfoMon
        Me.lvwInfoMonitor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lvwInfoMonitor.FullRowSelect = True
        Me.lvwInfoMonitor.GridLines = True
        Me.lvwInfoMonitor.Location = New System.Drawing.Point(8, 480)
        Me.lvwInfoMonitor.Name = "lvwInfoMonitor"
        Me.HelpProvider1.SetShowHelp(Me.lvwInfoMonitor, False)
        Me.lvwInfoMonitor.Size = New System.Drawing.Size(368, 184)
        Me.lvwInfoMonitor.TabIndex = 59
        Me.lvwInfoMonitor.UseCompatibleStateImageBehavior = False
        Me.lvwInfoMonitor.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Date & Time"
        Me.ColumnHeader3.Width = 109
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "From"
        Me.ColumnHeader5.Width = 92
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Text"
        Me.ColumnHeader4.Width = 163
        '
        'ContextMenuInfoMon
        '
        Me.ContextMenuInfoMon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem})
        Me.ContextMenuInfoMon.Name = "ContextMenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuInfoMon, True)
        Me.ContextMenuInfoMon.Size = New System.Drawing.Size(118, 26)
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInfoRemoveSel, Me.mnuInfoRemoveAll})
        Me.RemoveToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove"
        '
        'mnuInfoRemoveSel
        '
        Me.mnuInfoRemoveSel.Image = My.Resources.Resources.FileSel2
        Me.mnuInfoRemoveSel.Name = "mnuInfoRemoveSel"
        Me.mnuInfoRemoveSel.Size = New System.Drawing.Size(145, 22)
        Me.mnuInfoRemoveSel.Text = "Selected item"
        '
        'mnuInfoRemoveAll
        '
        Me.mnuInfoRemoveAll.Image = My.Resources.Resources.FilesAll2
        Me.mnuInfoRemoveAll.Name = "mnuInfoRemoveAll"
        Me.mnuInfoRemoveAll.Size = New System.Drawing.Size(145, 22)
        Me.mnuInfoRemoveAll.Text = "All items"
        '
        'lvwServerMonitor
        '
        Me.lvwServerMonitor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvwServerMonitor.ContextMenuStrip = Me.ContextMenuServMon
        Me.lvwServerMonitor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lvwServerMonitor.FullRowSelect = True
        Me.lvwServerMonitor.GridLines = True
        Me.lvwServerMonitor.Location = New System.Drawing.Point(8, 216)
        Me.lvwServerMonitor.Name = "lvwServerMonitor"
        Me.HelpProvider1.SetShowHelp(Me.lvwServerMonitor, False)
        Me.lvwServerMonitor.Size = New System.Drawing.Size(752, 232)
        Me.lvwServerMonitor.SmallImageList = Me.ImageList1
        Me.lvwServerMonitor.TabIndex = 60
        Me.lvwServerMonitor.UseCompatibleStateImageBehavior = False
        Me.lvwServerMonitor.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.Width = 20
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Date & Time"
        Me.ColumnHeader6.Width = 119
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "From/To"
        Me.ColumnHeader7.Width = 128
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Text"
        Me.ColumnHeader8.Width = 462
        '
        'ContextMenuServMon
        '
        Me.ContextMenuServMon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem2})
        Me.ContextMenuServMon.Name = "ContextMenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuServMon, True)
        Me.ContextMenuServMon.Size = New System.Drawing.Size(118, 26)
        '
        'RemoveToolStripMenuItem2
        '
        Me.RemoveToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuServerRemoveSel, Me.mnuServerRemoveAll})
        Me.RemoveToolStripMenuItem2.Image = My.Resources.Resources.delete
        Me.RemoveToolStripMenuItem2.Name = "RemoveToolStripMenuItem2"
        Me.RemoveToolStripMenuItem2.Size = New System.Drawing.Size(117, 22)
        Me.RemoveToolStripMenuItem2.Text = "Remove"
        '
        'mnuServerRemoveSel
        '
        Me.mnuServerRemoveSel.Image = My.Resources.Resources.FileSel2
        Me.mnuServerRemoveSel.Name = "mnuServerRemoveSel"
        Me.mnuServerRemoveSel.Size = New System.Drawing.Size(145, 22)
        Me.mnuServerRemoveSel.Text = "Selected item"
        '
        'mnuServerRemoveAll
        '
        Me.mnuServerRemoveAll.Image = My.Resources.Resources.FilesAll2
        Me.mnuServerRemoveAll.Name = "mnuServerRemoveAll"
        Me.mnuServerRemoveAll.Size = New System.Drawing.Size(145, 22)
        Me.mnuServerRemoveAll.Text = "All items"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "_Connected.ico")
        Me.ImageList1.Images.SetKeyName(1, "_Disonnected.ico")
        Me.ImageList1.Images.SetKeyName(2, "_Import.ico")
        Me.ImageList1.Images.SetKeyName(3, "_Export.ico")
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Market SMS"
        Me.NotifyIcon1.Visible = True
        '
        'tNotSentSms
        '
        Me.tNotSentSms.Interval = 5000
        '
        'ImageListSignal
        '
        Me.ImageListSignal.ImageStream = CType(resources.GetObject("ImageListSignal.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListSignal.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListSignal.Images.SetKeyName(0, "Signal_0.png")
        Me.ImageListSignal.Images.SetKeyName(1, "Signal_1.png")
        Me.ImageListSignal.Images.SetKeyName(2, "Signal_2.png")
        Me.ImageListSignal.Images.SetKeyName(3, "Signal_3.png")
        Me.ImageListSignal.Images.SetKeyName(4, "Signal_4.png")
        Me.ImageListSignal.Images.SetKeyName(5, "Signal_5.png")
        Me.ImageListSignal.Images.SetKeyName(6, "Battery_0.png")
        Me.ImageListSignal.Images.SetKeyName(7, "Battery_1.png")
        Me.ImageListSignal.Images.SetKeyName(8, "Battery_2.png")
        Me.ImageListSignal.Images.SetKeyName(9, "Battery_3.png")
        Me.ImageListSignal.Images.SetKeyName(10, "Battery_4.png")
        Me.ImageListSignal.Images.SetKeyName(11, "Battery_5.png")
        '
        'tSmsTimer
        '
        Me.tSmsTimer.Interval = 1000
        '
        'ImageListPhonePic
        '
        Me.ImageListPhonePic.ImageStream = CType(resources.GetObject("ImageListPhonePic.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPhonePic.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPhonePic.Images.SetKeyName(0, "Alcatel C550")
        Me.ImageListPhonePic.Images.SetKeyName(1, "Alcatel C551")
        Me.ImageListPhonePic.Images.SetKeyName(2, "Alcatel C552")
        Me.ImageListPhonePic.Images.SetKeyName(3, "Alcatel C555")
        Me.ImageListPhonePic.Images.SetKeyName(4, "Alcatel C630")
        Me.ImageListPhonePic.Images.SetKeyName(5, "Alcatel C651")
        Me.ImageListPhonePic.Images.SetKeyName(6, "Alcatel C652")
        Me.ImageListPhonePic.Images.SetKeyName(7, "Alcatel C656")
        Me.ImageListPhonePic.Images.SetKeyName(8, "Alcatel C750")
        Me.ImageListPhonePic.Images.SetKeyName(9, "Alcatel E100")
        Me.ImageListPhonePic.Images.SetKeyName(10, "Alcatel E105")
        Me.ImageListPhonePic.Images.SetKeyName(11, "Alcatel E157")
        Me.ImageListPhonePic.Images.SetKeyName(12, "Alcatel E158")
        Me.ImageListPhonePic.Images.SetKeyName(13, "Alcatel E159")
        Me.ImageListPhonePic.Images.SetKeyName(14, "Alcatel E160")
        Me.ImageListPhonePic.Images.SetKeyName(15, "Alcatel E252")
        Me.ImageListPhonePic.Images.SetKeyName(16, "Alcatel E256")
        Me.ImageListPhonePic.Images.SetKeyName(17, "Alcatel E257")
        Me.ImageListPhonePic.Images.SetKeyName(18, "Alcatel E259")
        Me.ImageListPhonePic.Images.SetKeyName(19, "Alcatel E260")
        Me.ImageListPhonePic.Images.SetKeyName(20, "Alcatel E265")
        Me.ImageListPhonePic.Images.SetKeyName(21, "Alcatel E801")
        Me.ImageListPhonePic.Images.SetKeyName(22, "Alcatel S850")
        Me.ImageListPhonePic.Images.SetKeyName(23, "Alcatel S853")
        Me.ImageListPhonePic.Images.SetKeyName(24, "Audiotel Celline")
        Me.ImageListPhonePic.Images.SetKeyName(25, "Audiotel Industrial")
        Me.ImageListPhonePic.Images.SetKeyName(26, "Audiotel Modex")
        Me.ImageListPhonePic.Images.SetKeyName(27, "Falcom Twist")
        Me.ImageListPhonePic.Images.SetKeyName(28, "Motorola A668")
        Me.ImageListPhonePic.Images.SetKeyName(29, "Motorola A728")
        Me.ImageListPhonePic.Images.SetKeyName(30, "Motorola A732")
        Me.ImageListPhonePic.Images.SetKeyName(31, "Motorola A780")
        Me.ImageListPhonePic.Images.SetKeyName(32, "Motorola A840")
        Me.ImageListPhonePic.Images.SetKeyName(33, "Motorola A910")
        Me.ImageListPhonePic.Images.SetKeyName(34, "Motorola A1010")
        Me.ImageListPhonePic.Images.SetKeyName(35, "Motorola A1200")
        Me.ImageListPhonePic.Images.SetKeyName(36, "Motorola C113")
        Me.ImageListPhonePic.Images.SetKeyName(37, "Motorola C113a")
        Me.ImageListPhonePic.Images.SetKeyName(38, "Motorola C118")
        Me.ImageListPhonePic.Images.SetKeyName(39, "Motorola C139")
        Me.ImageListPhonePic.Images.SetKeyName(40, "Motorola C168")
        Me.ImageListPhonePic.Images.SetKeyName(41, "Motorola C257")
        Me.ImageListPhonePic.Images.SetKeyName(42, "Motorola C261")
        Me.ImageListPhonePic.Images.SetKeyName(43, "Motorola C390")
        Me.ImageListPhonePic.Images.SetKeyName(44, "Motorola C975")
        Me.ImageListPhonePic.Images.SetKeyName(45, "Motorola C980")
        Me.ImageListPhonePic.Images.SetKeyName(46, "Motorola E375")
        Me.ImageListPhonePic.Images.SetKeyName(47, "Motorola E378i")
        Me.ImageListPhonePic.Images.SetKeyName(48, "Motorola E680")
        Me.ImageListPhonePic.Images.SetKeyName(49, "Motorola E680i")
        Me.ImageListPhonePic.Images.SetKeyName(50, "Motorola E770")
        Me.ImageListPhonePic.Images.SetKeyName(51, "Motorola E895")
        Me.ImageListPhonePic.Images.SetKeyName(52, "Motorola E1060")
        Me.ImageListPhonePic.Images.SetKeyName(53, "Motorola E1070")
        Me.ImageListPhonePic.Images.SetKeyName(54, "Motorola E1120")
        Me.ImageListPhonePic.Images.SetKeyName(55, "Motorola L2")
        Me.ImageListPhonePic.Images.SetKeyName(56, "Motorola L6")
        Me.ImageListPhonePic.Images.SetKeyName(57, "Motorola PEBL U6")
        Me.ImageListPhonePic.Images.SetKeyName(58, "Motorola Q")
        Me.ImageListPhonePic.Images.SetKeyName(59, "Motorola RAZR V3")
        Me.ImageListPhonePic.Images.SetKeyName(60, "Motorola RAZR V3i")
        Me.ImageListPhonePic.Images.SetKeyName(61, "Motorola ROKR E1")
        Me.ImageListPhonePic.Images.SetKeyName(62, "Motorola ROKR E2")
        Me.ImageListPhonePic.Images.SetKeyName(63, "Motorola SLVR L7")
        Me.ImageListPhonePic.Images.SetKeyName(64, "Motorola V3x")
        Me.ImageListPhonePic.Images.SetKeyName(65, "Motorola V176")
        Me.ImageListPhonePic.Images.SetKeyName(66, "Motorola V186")
        Me.ImageListPhonePic.Images.SetKeyName(67, "Motorola V195")
        Me.ImageListPhonePic.Images.SetKeyName(68, "Motorola V230")
        Me.ImageListPhonePic.Images.SetKeyName(69, "Motorola V235")
        Me.ImageListPhonePic.Images.SetKeyName(70, "Motorola V360")
        Me.ImageListPhonePic.Images.SetKeyName(71, "Motorola V535")
        Me.ImageListPhonePic.Images.SetKeyName(72, "Motorola V547")
        Me.ImageListPhonePic.Images.SetKeyName(73, "Motorola V555")
        Me.ImageListPhonePic.Images.SetKeyName(74, "Motorola V557")
        Me.ImageListPhonePic.Images.SetKeyName(75, "Motorola V560")
        Me.ImageListPhonePic.Images.SetKeyName(76, "Motorola V620")
        Me.ImageListPhonePic.Images.SetKeyName(77, "Motorola V635")
        Me.ImageListPhonePic.Images.SetKeyName(78, "Motorola V975")
        Me.ImageListPhonePic.Images.SetKeyName(79, "Motorola V980")
        Me.ImageListPhonePic.Images.SetKeyName(80, "Motorola V1050")
        Me.ImageListPhonePic.Images.SetKeyName(81, "Motorola W220")
        Me.ImageListPhonePic.Images.SetKeyName(82, "Nokia 30")
        Me.ImageListPhonePic.Images.SetKeyName(83, "Nokia 640")
        Me.ImageListPhonePic.Images.SetKeyName(84, "Nokia 650")
        Me.ImageListPhonePic.Images.SetKeyName(85, "Nokia 770")
        Me.ImageListPhonePic.Images.SetKeyName(86, "Nokia 810")
        Me.ImageListPhonePic.Images.SetKeyName(87, "Nokia 1100")
        Me.ImageListPhonePic.Images.SetKeyName(88, "Nokia 1101")
        Me.ImageListPhonePic.Images.SetKeyName(89, "Nokia 1110")
        Me.ImageListPhonePic.Images.SetKeyName(90, "Nokia 1112")
        Me.ImageListPhonePic.Images.SetKeyName(91, "Nokia 1600")
        Me.ImageListPhonePic.Images.SetKeyName(92, "Nokia 2100")
        Me.ImageListPhonePic.Images.SetKeyName(93, "Nokia 2300")
        Me.ImageListPhonePic.Images.SetKeyName(94, "Nokia 2310")
        Me.ImageListPhonePic.Images.SetKeyName(95, "Nokia 2600")
        Me.ImageListPhonePic.Images.SetKeyName(96, "Nokia 2610")
        Me.ImageListPhonePic.Images.SetKeyName(97, "Nokia 2650")
        Me.ImageListPhonePic.Images.SetKeyName(98, "Nokia 2652")
        Me.ImageListPhonePic.Images.SetKeyName(99, "Nokia 3100")
        Me.ImageListPhonePic.Images.SetKeyName(100, "Nokia 3120")
        Me.ImageListPhonePic.Images.SetKeyName(101, "Nokia 3200")
        Me.ImageListPhonePic.Images.SetKeyName(102, "Nokia 3210")
        Me.ImageListPhonePic.Images.SetKeyName(103, "Nokia 3220")
        Me.ImageListPhonePic.Images.SetKeyName(104, "Nokia 3230")
        Me.ImageListPhonePic.Images.SetKeyName(105, "Nokia 3250")
        Me.ImageListPhonePic.Images.SetKeyName(106, "Nokia 3300")
        Me.ImageListPhonePic.Images.SetKeyName(107, "Nokia 3310")
        Me.ImageListPhonePic.Images.SetKeyName(108, "Nokia 3330")
        Me.ImageListPhonePic.Images.SetKeyName(109, "Nokia 3410")
        Me.ImageListPhonePic.Images.SetKeyName(110, "Nokia 3510")
        Me.ImageListPhonePic.Images.SetKeyName(111, "Nokia 3510i")
        Me.ImageListPhonePic.Images.SetKeyName(112, "Nokia 3650")
        Me.ImageListPhonePic.Images.SetKeyName(113, "Nokia 3660")
        Me.ImageListPhonePic.Images.SetKeyName(114, "Nokia 5100")
        Me.ImageListPhonePic.Images.SetKeyName(115, "Nokia 5110")
        Me.ImageListPhonePic.Images.SetKeyName(116, "Nokia 5140")
        Me.ImageListPhonePic.Images.SetKeyName(117, "Nokia 5140i")
        Me.ImageListPhonePic.Images.SetKeyName(118, "Nokia 5210")
        Me.ImageListPhonePic.Images.SetKeyName(119, "Nokia 5500 sport")
        Me.ImageListPhonePic.Images.SetKeyName(120, "Nokia 5510")
        Me.ImageListPhonePic.Images.SetKeyName(121, "Nokia 6020")
        Me.ImageListPhonePic.Images.SetKeyName(122, "Nokia 6021")
        Me.ImageListPhonePic.Images.SetKeyName(123, "Nokia 6030")
        Me.ImageListPhonePic.Images.SetKeyName(124, "Nokia 6060")
        Me.ImageListPhonePic.Images.SetKeyName(125, "Nokia 6070")
        Me.ImageListPhonePic.Images.SetKeyName(126, "Nokia 6080")
        Me.ImageListPhonePic.Images.SetKeyName(127, "Nokia 6090")
        Me.ImageListPhonePic.Images.SetKeyName(128, "Nokia 6100")
        Me.ImageListPhonePic.Images.SetKeyName(129, "Nokia 6101")
        Me.ImageListPhonePic.Images.SetKeyName(130, "Nokia 6103")
        Me.ImageListPhonePic.Images.SetKeyName(131, "Nokia 6110")
        Me.ImageListPhonePic.Images.SetKeyName(132, "Nokia 6111")
        Me.ImageListPhonePic.Images.SetKeyName(133, "Nokia 6125")
        Me.ImageListPhonePic.Images.SetKeyName(134, "Nokia 6130")
        Me.ImageListPhonePic.Images.SetKeyName(135, "Nokia 6131")
        Me.ImageListPhonePic.Images.SetKeyName(136, "Nokia 6136")
        Me.ImageListPhonePic.Images.SetKeyName(137, "Nokia 6150")
        Me.ImageListPhonePic.Images.SetKeyName(138, "Nokia 6151")
        Me.ImageListPhonePic.Images.SetKeyName(139, "Nokia 6170")
        Me.ImageListPhonePic.Images.SetKeyName(140, "Nokia 6210")
        Me.ImageListPhonePic.Images.SetKeyName(141, "Nokia 6220")
        Me.ImageListPhonePic.Images.SetKeyName(142, "Nokia 6230")
        Me.ImageListPhonePic.Images.SetKeyName(143, "Nokia 6230i")
        Me.ImageListPhonePic.Images.SetKeyName(144, "Nokia 6233")
        Me.ImageListPhonePic.Images.SetKeyName(145, "Nokia 6234")
        Me.ImageListPhonePic.Images.SetKeyName(146, "Nokia 6250")
        Me.ImageListPhonePic.Images.SetKeyName(147, "Nokia 6260")
        Me.ImageListPhonePic.Images.SetKeyName(148, "Nokia 6270")

    End Sub
End Class
