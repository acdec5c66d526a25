<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataImportExport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataImportExport))
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.ListBoxImport = New System.Windows.Forms.ListBox
        Me.btnImport = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtExportFileName = New System.Windows.Forms.TextBox
        Me.btnExport = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkIPresetMsg = New System.Windows.Forms.CheckBox
        Me.chkICreditsTrans = New System.Windows.Forms.CheckBox
        Me.chkIMisc = New System.Windows.Forms.CheckBox
        Me.chkIAdminCtrl = New System.Windows.Forms.CheckBox
        Me.chkIUserCtrl = New System.Windows.Forms.CheckBox
        Me.chkISmsTimer = New System.Windows.Forms.CheckBox
        Me.chkIPhoneNumbers = New System.Windows.Forms.CheckBox
        Me.chkIReceiveSend = New System.Windows.Forms.CheckBox
        Me.chkILog = New System.Windows.Forms.CheckBox
        Me.btnISelAll = New System.Windows.Forms.Button
        Me.btnISelNone = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbExportExcel = New System.Windows.Forms.RadioButton
        Me.rbExportXml = New System.Windows.Forms.RadioButton
        Me.rbExportText = New System.Windows.Forms.RadioButton
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblLatestBackup = New System.Windows.Forms.Label
        Me.btnRestore = New System.Windows.Forms.Button
        Me.btnBackup = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnDeleteData = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.chkDAdminCtrl = New System.Windows.Forms.CheckBox
        Me.chkDUserCtrl = New System.Windows.Forms.CheckBox
        Me.chkDSmsTimer = New System.Windows.Forms.CheckBox
        Me.chkDPhoneNumbers = New System.Windows.Forms.CheckBox
        Me.chkDReceiveSend = New System.Windows.Forms.CheckBox
        Me.chkDLog = New System.Windows.Forms.CheckBox
        Me.btnDSelAll = New System.Windows.Forms.Button
        Me.btnDSelNone = New System.Windows.Forms.Button
        Me.chkDPresetMsg = New System.Windows.Forms.CheckBox
        Me.chkDCreditsTrans = New System.Windows.Forms.CheckBox
        Me.chkDMisc = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnClose.Location = New System.Drawing.Point(712, 344)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.ListBoxImport)
        Me.GroupBox1.Controls.Add(Me.btnImport)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 256)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Import data"
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Window
        Me.btnDelete.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(16, 224)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete "
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected file")
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'ListBoxImport
        '
        Me.ListBoxImport.Location = New System.Drawing.Point(16, 24)
        Me.ListBoxImport.Name = "ListBoxImport"
        Me.ListBoxImport.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxImport.Size = New System.Drawing.Size(256, 186)
        Me.ListBoxImport.Sorted = True
        Me.ListBoxImport.TabIndex = 0
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.SystemColors.Window
        Me.btnImport.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnImport.Image = My.Resources.Resources._Import
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImport.Location = New System.Drawing.Point(200, 224)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "Import"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnImport, "Import selected file")
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtExportFileName)
        Me.GroupBox2.Controls.Add(Me.btnExport)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(304, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 360)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Export data"
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(16, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "File name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExportFileName
        '
        Me.txtExportFileName.Location = New System.Drawing.Point(16, 328)
        Me.txtExportFileName.Name = "txtExportFileName"
        Me.txtExportFileName.Size = New System.Drawing.Size(176, 20)
        Me.txtExportFileName.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtExportFileName, "Type file name. It is recommended to discribe it, depending on selected data, for" & _
                "mat and date/time")
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.SystemColors.Window
        Me.btnExport.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnExport.Image = My.Resources.Resources._Export
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExport.Location = New System.Drawing.Point(200, 328)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "Export"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnExport, "Export data")
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkIPresetMsg)
        Me.GroupBox5.Controls.Add(Me.chkICreditsTrans)
        Me.GroupBox5.Controls.Add(Me.chkIMisc)
        Me.GroupBox5.Controls.Add(Me.chkIAdminCtrl)
        Me.GroupBox5.Controls.Add(Me.chkIUserCtrl)
        Me.GroupBox5.Controls.Add(Me.chkISmsTimer)
        Me.GroupBox5.Controls.Add(Me.chkIPhoneNumbers)
        Me.GroupBox5.Controls.Add(Me.chkIReceiveSend)
        Me.GroupBox5.Controls.Add(Me.chkILog)
        Me.GroupBox5.Controls.Add(Me.btnISelAll)
        Me.GroupBox5.Controls.Add(Me.btnISelNone)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(152, 264)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Choose data"
        '
        'chkIPresetMsg
        '
        Me.chkIPresetMsg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIPresetMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIPresetMsg.Image = My.Resources.Resources._PresetMsg2
        Me.chkIPresetMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIPresetMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIPresetMsg.Location = New System.Drawing.Point(16, 160)
        Me.chkIPresetMsg.Name = "chkIPresetMsg"
        Me.chkIPresetMsg.Size = New System.Drawing.Size(120, 24)
        Me.chkIPresetMsg.TabIndex = 24
        Me.chkIPresetMsg.Text = "Preset messages"
        Me.chkIPresetMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkICreditsTrans
        '
        Me.chkICreditsTrans.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkICreditsTrans.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkICreditsTrans.Image = My.Resources.Resources._Credits
        Me.chkICreditsTrans.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkICreditsTrans.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkICreditsTrans.Location = New System.Drawing.Point(16, 184)
        Me.chkICreditsTrans.Name = "chkICreditsTrans"
        Me.chkICreditsTrans.Size = New System.Drawing.Size(120, 24)
        Me.chkICreditsTrans.TabIndex = 25
        Me.chkICreditsTrans.Text = "Credits transact."
        Me.chkICreditsTrans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIMisc
        '
        Me.chkIMisc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIMisc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIMisc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIMisc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIMisc.Location = New System.Drawing.Point(16, 208)
        Me.chkIMisc.Name = "chkIMisc"
        Me.chkIMisc.Size = New System.Drawing.Size(120, 24)
        Me.chkIMisc.TabIndex = 26
        Me.chkIMisc.Text = "Misc."
        Me.chkIMisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIMisc.Visible = False
        '
        'chkIAdminCtrl
        '
        Me.chkIAdminCtrl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIAdminCtrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIAdminCtrl.Image = My.Resources.Resources._Admin
        Me.chkIAdminCtrl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIAdminCtrl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIAdminCtrl.Location = New System.Drawing.Point(16, 88)
        Me.chkIAdminCtrl.Name = "chkIAdminCtrl"
        Me.chkIAdminCtrl.Size = New System.Drawing.Size(120, 24)
        Me.chkIAdminCtrl.TabIndex = 6
        Me.chkIAdminCtrl.Text = "Admin control"
        Me.chkIAdminCtrl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIUserCtrl
        '
        Me.chkIUserCtrl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIUserCtrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIUserCtrl.Image = My.Resources.Resources._User
        Me.chkIUserCtrl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIUserCtrl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIUserCtrl.Location = New System.Drawing.Point(16, 112)
        Me.chkIUserCtrl.Name = "chkIUserCtrl"
        Me.chkIUserCtrl.Size = New System.Drawing.Size(120, 24)
        Me.chkIUserCtrl.TabIndex = 7
        Me.chkIUserCtrl.Text = "User control"
        Me.chkIUserCtrl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkISmsTimer
        '
        Me.chkISmsTimer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkISmsTimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkISmsTimer.Image = My.Resources.Resources._Timer
        Me.chkISmsTimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkISmsTimer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkISmsTimer.Location = New System.Drawing.Point(16, 136)
        Me.chkISmsTimer.Name = "chkISmsTimer"
        Me.chkISmsTimer.Size = New System.Drawing.Size(120, 24)
        Me.chkISmsTimer.TabIndex = 8
        Me.chkISmsTimer.Text = "Sms timer"
        Me.chkISmsTimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIPhoneNumbers
        '
        Me.chkIPhoneNumbers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIPhoneNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIPhoneNumbers.Image = My.Resources.Resources._PhoneNumbers
        Me.chkIPhoneNumbers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIPhoneNumbers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIPhoneNumbers.Location = New System.Drawing.Point(16, 16)
        Me.chkIPhoneNumbers.Name = "chkIPhoneNumbers"
        Me.chkIPhoneNumbers.Size = New System.Drawing.Size(120, 24)
        Me.chkIPhoneNumbers.TabIndex = 0
        Me.chkIPhoneNumbers.Text = "Phone book"
        Me.chkIPhoneNumbers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIReceiveSend
        '
        Me.chkIReceiveSend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIReceiveSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIReceiveSend.Image = My.Resources.Resources._ReceiverSender
        Me.chkIReceiveSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkIReceiveSend.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIReceiveSend.Location = New System.Drawing.Point(16, 40)
        Me.chkIReceiveSend.Name = "chkIReceiveSend"
        Me.chkIReceiveSend.Size = New System.Drawing.Size(120, 24)
        Me.chkIReceiveSend.TabIndex = 1
        Me.chkIReceiveSend.Text = "Receive/Send"
        Me.chkIReceiveSend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkILog
        '
        Me.chkILog.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkILog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkILog.Image = My.Resources.Resources._Log
        Me.chkILog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkILog.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkILog.Location = New System.Drawing.Point(16, 64)
        Me.chkILog.Name = "chkILog"
        Me.chkILog.Size = New System.Drawing.Size(120, 24)
        Me.chkILog.TabIndex = 2
        Me.chkILog.Text = "Log"
        Me.chkILog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnISelAll
        '
        Me.btnISelAll.BackgroundImage = My.Resources.Resources.Add
        Me.btnISelAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnISelAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnISelAll.Location = New System.Drawing.Point(48, 240)
        Me.btnISelAll.Name = "btnISelAll"
        Me.btnISelAll.Size = New System.Drawing.Size(16, 16)
        Me.btnISelAll.TabIndex = 12
        '
        'btnISelNone
        '
        Me.btnISelNone.BackgroundImage = My.Resources.Resources.MISC19
        Me.btnISelNone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnISelNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnISelNone.Location = New System.Drawing.Point(80, 240)
        Me.btnISelNone.Name = "btnISelNone"
        Me.btnISelNone.Size = New System.Drawing.Size(16, 16)
        Me.btnISelNone.TabIndex = 13
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbExportExcel)
        Me.GroupBox4.Controls.Add(Me.rbExportXml)
        Me.GroupBox4.Controls.Add(Me.rbExportText)
        Me.GroupBox4.Location = New System.Drawing.Point(176, 24)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(96, 72)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Choose fomat"
        '
        'rbExportExcel
        '
        Me.rbExportExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbExportExcel.Image = CType(resources.GetObject("rbExportExcel.Image"), System.Drawing.Image)
        Me.rbExportExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbExportExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbExportExcel.Location = New System.Drawing.Point(16, 68)
        Me.rbExportExcel.Name = "rbExportExcel"
        Me.rbExportExcel.Size = New System.Drawing.Size(72, 16)
        Me.rbExportExcel.TabIndex = 2
        Me.rbExportExcel.Text = "XLS"
        Me.rbExportExcel.Visible = False
        '
        'rbExportXml
        '
        Me.rbExportXml.Checked = True
        Me.rbExportXml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbExportXml.Image = My.Resources.Resources._XML
        Me.rbExportXml.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbExportXml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbExportXml.Location = New System.Drawing.Point(16, 16)
        Me.rbExportXml.Name = "rbExportXml"
        Me.rbExportXml.Size = New System.Drawing.Size(72, 24)
        Me.rbExportXml.TabIndex = 1
        Me.rbExportXml.TabStop = True
        Me.rbExportXml.Text = "XML"
        '
        'rbExportText
        '
        Me.rbExportText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbExportText.Image = My.Resources.Resources._Txt
        Me.rbExportText.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbExportText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbExportText.Location = New System.Drawing.Point(16, 40)
        Me.rbExportText.Name = "rbExportText"
        Me.rbExportText.Size = New System.Drawing.Size(72, 24)
        Me.rbExportText.TabIndex = 0
        Me.rbExportText.Text = "TXT"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 360)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(288, 8)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 10
        Me.ProgressBar1.Value = 50
        Me.ProgressBar1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.lblLatestBackup)
        Me.GroupBox3.Controls.Add(Me.btnRestore)
        Me.GroupBox3.Controls.Add(Me.btnBackup)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 80)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Backup/Restore"
        '
        'lblLatestBackup
        '
        Me.lblLatestBackup.BackColor = System.Drawing.Color.Transparent
        Me.lblLatestBackup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLatestBackup.Location = New System.Drawing.Point(16, 56)
        Me.lblLatestBackup.Name = "lblLatestBackup"
        Me.lblLatestBackup.Size = New System.Drawing.Size(256, 16)
        Me.lblLatestBackup.TabIndex = 15
        Me.lblLatestBackup.Text = "Latest backup:"
        Me.lblLatestBackup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRestore
        '
        Me.btnRestore.BackColor = System.Drawing.SystemColors.Window
        Me.btnRestore.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnRestore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnRestore.Image = My.Resources.Resources.restore2
        Me.btnRestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestore.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRestore.Location = New System.Drawing.Point(200, 24)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(75, 23)
        Me.btnRestore.TabIndex = 1
        Me.btnRestore.Text = "Restore"
        Me.btnRestore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRestore, "Restore to the latest backup point")
        Me.btnRestore.UseVisualStyleBackColor = False
        '
        'btnBackup
        '
        Me.btnBackup.BackColor = System.Drawing.SystemColors.Window
        Me.btnBackup.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnBackup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnBackup.Image = My.Resources.Resources.backup2
        Me.btnBackup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBackup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBackup.Location = New System.Drawing.Point(16, 24)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnBackup.TabIndex = 0
        Me.btnBackup.Text = "Backup "
        Me.btnBackup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnBackup, "Backup all data. Latest backup will be overwritten")
        Me.btnBackup.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.btnDeleteData)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Location = New System.Drawing.Point(600, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(184, 328)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Delete data"
        '
        'btnDeleteData
        '
        Me.btnDeleteData.BackColor = System.Drawing.SystemColors.Window
        Me.btnDeleteData.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnDeleteData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDeleteData.Image = My.Resources.Resources.delete
        Me.btnDeleteData.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteData.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteData.Location = New System.Drawing.Point(56, 296)
        Me.btnDeleteData.Name = "btnDeleteData"
        Me.btnDeleteData.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteData.TabIndex = 0
        Me.btnDeleteData.Text = "Delete "
        Me.btnDeleteData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDeleteData, "Delete all selected data")
        Me.btnDeleteData.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkDAdminCtrl)
        Me.GroupBox7.Controls.Add(Me.chkDUserCtrl)
        Me.GroupBox7.Controls.Add(Me.chkDSmsTimer)
        Me.GroupBox7.Controls.Add(Me.chkDPhoneNumbers)
        Me.GroupBox7.Controls.Add(Me.chkDReceiveSend)
        Me.GroupBox7.Controls.Add(Me.chkDLog)
        Me.GroupBox7.Controls.Add(Me.btnDSelAll)
        Me.GroupBox7.Controls.Add(Me.btnDSelNone)
        Me.GroupBox7.Controls.Add(Me.chkDPresetMsg)
        Me.GroupBox7.Controls.Add(Me.chkDCreditsTrans)
        Me.GroupBox7.Controls.Add(Me.chkDMisc)
        Me.GroupBox7.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(152, 264)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Choose data"
        '
        'chkDAdminCtrl
        '
        Me.chkDAdminCtrl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAdminCtrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDAdminCtrl.Image = My.Resources.Resources._Admin
        Me.chkDAdminCtrl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDAdminCtrl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDAdminCtrl.Location = New System.Drawing.Point(16, 88)
        Me.chkDAdminCtrl.Name = "chkDAdminCtrl"
        Me.chkDAdminCtrl.Size = New System.Drawing.Size(120, 24)
        Me.chkDAdminCtrl.TabIndex = 3
        Me.chkDAdminCtrl.Text = "Admin control"
        Me.chkDAdminCtrl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDUserCtrl
        '
        Me.chkDUserCtrl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDUserCtrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDUserCtrl.Image = My.Resources.Resources._User
        Me.chkDUserCtrl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDUserCtrl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDUserCtrl.Location = New System.Drawing.Point(16, 112)
        Me.chkDUserCtrl.Name = "chkDUserCtrl"
        Me.chkDUserCtrl.Size = New System.Drawing.Size(120, 24)
        Me.chkDUserCtrl.TabIndex = 4
        Me.chkDUserCtrl.Text = "User control"
        Me.chkDUserCtrl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDSmsTimer
        '
        Me.chkDSmsTimer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDSmsTimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDSmsTimer.Image = My.Resources.Resources._Timer
        Me.chkDSmsTimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDSmsTimer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDSmsTimer.Location = New System.Drawing.Point(16, 136)
        Me.chkDSmsTimer.Name = "chkDSmsTimer"
        Me.chkDSmsTimer.Size = New System.Drawing.Size(120, 24)
        Me.chkDSmsTimer.TabIndex = 5
        Me.chkDSmsTimer.Text = "Sms timer"
        Me.chkDSmsTimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDPhoneNumbers
        '
        Me.chkDPhoneNumbers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDPhoneNumbers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDPhoneNumbers.Image = My.Resources.Resources._PhoneNumbers
        Me.chkDPhoneNumbers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDPhoneNumbers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDPhoneNumbers.Location = New System.Drawing.Point(16, 16)
        Me.chkDPhoneNumbers.Name = "chkDPhoneNumbers"
        Me.chkDPhoneNumbers.Size = New System.Drawing.Size(120, 24)
        Me.chkDPhoneNumbers.TabIndex = 0
        Me.chkDPhoneNumbers.Text = "Phone book"
        Me.chkDPhoneNumbers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDReceiveSend
        '
        Me.chkDReceiveSend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDReceiveSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDReceiveSend.Image = My.Resources.Resources._ReceiverSender
        Me.chkDReceiveSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDReceiveSend.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDReceiveSend.Location = New System.Drawing.Point(16, 40)
        Me.chkDReceiveSend.Name = "chkDReceiveSend"
        Me.chkDReceiveSend.Size = New System.Drawing.Size(120, 24)
        Me.chkDReceiveSend.TabIndex = 1
        Me.chkDReceiveSend.Text = "Receive/Send"
        Me.chkDReceiveSend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDLog
        '
        Me.chkDLog.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDLog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDLog.Image = My.Resources.Resources._Log
        Me.chkDLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDLog.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDLog.Location = New System.Drawing.Point(16, 64)
        Me.chkDLog.Name = "chkDLog"
        Me.chkDLog.Size = New System.Drawing.Size(120, 24)
        Me.chkDLog.TabIndex = 2
        Me.chkDLog.Text = "Log"
        Me.chkDLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDSelAll
        '
        Me.btnDSelAll.BackgroundImage = My.Resources.Resources.Add
        Me.btnDSelAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDSelAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDSelAll.Location = New System.Drawing.Point(56, 240)
        Me.btnDSelAll.Name = "btnDSelAll"
        Me.btnDSelAll.Size = New System.Drawing.Size(16, 16)
        Me.btnDSelAll.TabIndex = 10
        '
        'btnDSelNone
        '
        Me.btnDSelNone.BackgroundImage = My.Resources.Resources.MISC19
        Me.btnDSelNone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDSelNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDSelNone.Location = New System.Drawing.Point(88, 240)
        Me.btnDSelNone.Name = "btnDSelNone"
        Me.btnDSelNone.Size = New System.Drawing.Size(16, 16)
        Me.btnDSelNone.TabIndex = 11
        '
        'chkDPresetMsg
        '
        Me.chkDPresetMsg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDPresetMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDPresetMsg.Image = My.Resources.Resources._PresetMsg2
        Me.chkDPresetMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDPresetMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDPresetMsg.Location = New System.Drawing.Point(16, 160)
        Me.chkDPresetMsg.Name = "chkDPresetMsg"
        Me.chkDPresetMsg.Size = New System.Drawing.Size(120, 24)
        Me.chkDPresetMsg.TabIndex = 21
        Me.chkDPresetMsg.Text = "Preset messages"
        Me.chkDPresetMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDCreditsTrans
        '
        Me.chkDCreditsTrans.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDCreditsTrans.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDCreditsTrans.Image = My.Resources.Resources._Credits
        Me.chkDCreditsTrans.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDCreditsTrans.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDCreditsTrans.Location = New System.Drawing.Point(16, 184)
        Me.chkDCreditsTrans.Name = "chkDCreditsTrans"
        Me.chkDCreditsTrans.Size = New System.Drawing.Size(120, 24)
        Me.chkDCreditsTrans.TabIndex = 22
        Me.chkDCreditsTrans.Text = "Credits transact."
        Me.chkDCreditsTrans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDMisc
        '
        Me.chkDMisc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDMisc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDMisc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDMisc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDMisc.Location = New System.Drawing.Point(16, 208)
        Me.chkDMisc.Name = "chkDMisc"
        Me.chkDMisc.Size = New System.Drawing.Size(120, 24)
        Me.chkDMisc.TabIndex = 23
        Me.chkDMisc.Text = "Misc."
        Me.chkDMisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDMisc.Visible = False
        '
        'frmDataImportExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(794, 375)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataImportExport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Import/Export"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents rbExportXml As System.Windows.Forms.RadioButton
    Friend WithEvents rbExportText As System.Windows.Forms.RadioButton
    Friend WithEvents chkIPhoneNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkIReceiveSend As System.Windows.Forms.CheckBox
    Friend WithEvents chkILog As System.Windows.Forms.CheckBox
    Friend WithEvents ListBoxImport As System.Windows.Forms.ListBox
    Friend WithEvents txtExportFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents lblLatestBackup As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDPhoneNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkDReceiveSend As System.Windows.Forms.CheckBox
    Friend WithEvents chkDLog As System.Windows.Forms.CheckBox
    Friend WithEvents btnDeleteData As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbExportExcel As System.Windows.Forms.RadioButton
    Friend WithEvents chkDAdminCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chkDUserCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chkIAdminCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chkIUserCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chkISmsTimer As System.Windows.Forms.CheckBox
    Friend WithEvents chkDSmsTimer As System.Windows.Forms.CheckBox
    Friend WithEvents btnDSelAll As System.Windows.Forms.Button
    Friend WithEvents btnDSelNone As System.Windows.Forms.Button
    Friend WithEvents btnISelNone As System.Windows.Forms.Button
    Friend WithEvents btnISelAll As System.Windows.Forms.Button
    Friend WithEvents chkDMisc As System.Windows.Forms.CheckBox
    Friend WithEvents chkDPresetMsg As System.Windows.Forms.CheckBox
    Friend WithEvents chkDCreditsTrans As System.Windows.Forms.CheckBox
    Friend WithEvents chkIPresetMsg As System.Windows.Forms.CheckBox
    Friend WithEvents chkICreditsTrans As System.Windows.Forms.CheckBox
    Friend WithEvents chkIMisc As System.Windows.Forms.CheckBox

End Class
