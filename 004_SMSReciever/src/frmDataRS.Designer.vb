<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataRS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvwSMSRS As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtRecieve As System.Windows.Forms.TextBox
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReceiveCharsLeft As System.Windows.Forms.Label
    Friend WithEvents lblSendCharsLeft As System.Windows.Forms.Label
    Friend WithEvents lblReceiveCharsCount As System.Windows.Forms.Label
    Friend WithEvents lblSendCharsCount As System.Windows.Forms.Label
    Friend WithEvents btnFormat As System.Windows.Forms.Button
    Friend WithEvents chkAutoFormat As System.Windows.Forms.CheckBox
    Friend WithEvents lblReceiveSMSNo As System.Windows.Forms.Label
    Friend WithEvents lblSendSMSNo As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numCorrection As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSendTextOptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilterReceive As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFilterSend As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblSend As System.Windows.Forms.Label
    Friend WithEvents lblReceive As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents chkUnicode As System.Windows.Forms.CheckBox
    Friend WithEvents lblSmses As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataRS))
        Me.lvwSMSRS = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.txtRecieve = New System.Windows.Forms.TextBox
        Me.txtSend = New System.Windows.Forms.TextBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkUnicode = New System.Windows.Forms.CheckBox
        Me.lblSendSMSNo = New System.Windows.Forms.Label
        Me.lblSendCharsCount = New System.Windows.Forms.Label
        Me.lblReceiveCharsCount = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.lblSend = New System.Windows.Forms.Label
        Me.lblReceive = New System.Windows.Forms.Label
        Me.lblSendCharsLeft = New System.Windows.Forms.Label
        Me.lblReceiveCharsLeft = New System.Windows.Forms.Label
        Me.lblLeft = New System.Windows.Forms.Label
        Me.lblSmses = New System.Windows.Forms.Label
        Me.lblReceiveSMSNo = New System.Windows.Forms.Label
        Me.btnFormat = New System.Windows.Forms.Button
        Me.chkAutoFormat = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnReport = New System.Windows.Forms.Button
        Me.numCorrection = New System.Windows.Forms.NumericUpDown
        Me.btnFilter = New System.Windows.Forms.Button
        Me.txtFilterSend = New System.Windows.Forms.TextBox
        Me.txtFilterReceive = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBoxSendTextOptions = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.numCorrection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxSendTextOptions.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvwSMSRS
        '
        Me.lvwSMSRS.BackColor = System.Drawing.SystemColors.Window
        Me.lvwSMSRS.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvwSMSRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lvwSMSRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwSMSRS.FullRowSelect = True
        Me.lvwSMSRS.GridLines = True
        Me.lvwSMSRS.Location = New System.Drawing.Point(8, 8)
        Me.lvwSMSRS.MultiSelect = False
        Me.lvwSMSRS.Name = "lvwSMSRS"
        Me.lvwSMSRS.Size = New System.Drawing.Size(640, 296)
        Me.lvwSMSRS.TabIndex = 9
        Me.lvwSMSRS.TabStop = False
        Me.lvwSMSRS.UseCompatibleStateImageBehavior = False
        Me.lvwSMSRS.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "No"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Receive"
        Me.ColumnHeader3.Width = 253
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Send"
        Me.ColumnHeader4.Width = 320
        '
        'txtRecieve
        '
        Me.txtRecieve.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRecieve.Location = New System.Drawing.Point(48, 304)
        Me.txtRecieve.MaxLength = 70
        Me.txtRecieve.Name = "txtRecieve"
        Me.txtRecieve.Size = New System.Drawing.Size(256, 20)
        Me.txtRecieve.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtRecieve, "Type receive text")
        '
        'txtSend
        '
        Me.txtSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSend.Location = New System.Drawing.Point(304, 304)
        Me.txtSend.MaxLength = 210
        Me.txtSend.Multiline = True
        Me.txtSend.Name = "txtSend"
        Me.txtSend.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSend.Size = New System.Drawing.Size(344, 72)
        Me.txtSend.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtSend, "Type send text (that will be sent when message with receive text is matched!)")
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.Window
        Me.btnRefresh.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnRefresh.Image = My.Resources.Resources.refresh
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefresh.Location = New System.Drawing.Point(8, 384)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh data")
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Window
        Me.btnAdd.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAdd.Image = My.Resources.Resources.Add
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(132, 384)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add new receive/send text")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnChange
        '
        Me.btnChange.BackColor = System.Drawing.SystemColors.Window
        Me.btnChange.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnChange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnChange.Image = My.Resources.Resources.edit
        Me.btnChange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnChange.Location = New System.Drawing.Point(380, 384)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(75, 23)
        Me.btnChange.TabIndex = 5
        Me.btnChange.Text = "Change"
        Me.btnChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnChange, "Change selected send text. It is forbiden to change receive text! If it is needed, delete it and add new one.")
        Me.btnChange.UseVisualStyleBackColor = False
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
        Me.btnDelete.Location = New System.Drawing.Point(256, 384)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete "
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected receive/send text")
        Me.btnDelete.UseVisualStyleBackColor = False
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
        Me.btnClose.Location = New System.Drawing.Point(752, 384)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkUnicode)
        Me.GroupBox1.Controls.Add(Me.lblSendSMSNo)
        Me.GroupBox1.Controls.Add(Me.lblSendCharsCount)
        Me.GroupBox1.Controls.Add(Me.lblReceiveCharsCount)
        Me.GroupBox1.Controls.Add(Me.lblCount)
        Me.GroupBox1.Controls.Add(Me.lblSend)
        Me.GroupBox1.Controls.Add(Me.lblReceive)
        Me.GroupBox1.Controls.Add(Me.lblSendCharsLeft)
        Me.GroupBox1.Controls.Add(Me.lblReceiveCharsLeft)
        Me.GroupBox1.Controls.Add(Me.lblLeft)
        Me.GroupBox1.Controls.Add(Me.lblSmses)
        Me.GroupBox1.Controls.Add(Me.lblReceiveSMSNo)
        Me.GroupBox1.Location = New System.Drawing.Point(656, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 125)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Chars info"
        '
        'chkUnicode
        '
        Me.chkUnicode.BackColor = System.Drawing.Color.Transparent
        Me.chkUnicode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUnicode.Checked = True
        Me.chkUnicode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnicode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkUnicode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chkUnicode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnicode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkUnicode.Location = New System.Drawing.Point(48, 95)
        Me.chkUnicode.Name = "chkUnicode"
        Me.chkUnicode.Size = New System.Drawing.Size(83, 24)
        Me.chkUnicode.TabIndex = 86
        Me.chkUnicode.Text = "Unicode"
        Me.ToolTip1.SetToolTip(Me.chkUnicode, "Unicode character-set")
        Me.chkUnicode.UseVisualStyleBackColor = False
        '
        'lblSendSMSNo
        '
        Me.lblSendSMSNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSendSMSNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSendSMSNo.Location = New System.Drawing.Point(112, 67)
        Me.lblSendSMSNo.Name = "lblSendSMSNo"
        Me.lblSendSMSNo.Size = New System.Drawing.Size(48, 16)
        Me.lblSendSMSNo.TabIndex = 14
        Me.lblSendSMSNo.Text = "0"
        Me.lblSendSMSNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSendSMSNo, "Number of send sms-es. More than three is not allowed!")
        '
        'lblSendCharsCount
        '
        Me.lblSendCharsCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSendCharsCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSendCharsCount.Location = New System.Drawing.Point(112, 35)
        Me.lblSendCharsCount.Name = "lblSendCharsCount"
        Me.lblSendCharsCount.Size = New System.Drawing.Size(48, 16)
        Me.lblSendCharsCount.TabIndex = 8
        Me.lblSendCharsCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSendCharsCount, "Number of chars in send text")
        '
        'lblReceiveCharsCount
        '
        Me.lblReceiveCharsCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReceiveCharsCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReceiveCharsCount.Location = New System.Drawing.Point(64, 35)
        Me.lblReceiveCharsCount.Name = "lblReceiveCharsCount"
        Me.lblReceiveCharsCount.Size = New System.Drawing.Size(48, 16)
        Me.lblReceiveCharsCount.TabIndex = 7
        Me.lblReceiveCharsCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblReceiveCharsCount, "Number of chars in receive text")
        '
        'lblCount
        '
        Me.lblCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCount.Location = New System.Drawing.Point(8, 35)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(48, 16)
        Me.lblCount.TabIndex = 6
        Me.lblCount.Text = "Count"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSend
        '
        Me.lblSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSend.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSend.Location = New System.Drawing.Point(112, 19)
        Me.lblSend.Name = "lblSend"
        Me.lblSend.Size = New System.Drawing.Size(48, 16)
        Me.lblSend.TabIndex = 5
        Me.lblSend.Text = "Send"
        Me.lblSend.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblReceive
        '
        Me.lblReceive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblReceive.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReceive.Location = New System.Drawing.Point(64, 19)
        Me.lblReceive.Name = "lblReceive"
        Me.lblReceive.Size = New System.Drawing.Size(48, 16)
        Me.lblReceive.TabIndex = 4
        Me.lblReceive.Text = "Receive"
        Me.lblReceive.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblSendCharsLeft
        '
        Me.lblSendCharsLeft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSendCharsLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSendCharsLeft.Location = New System.Drawing.Point(112, 51)
        Me.lblSendCharsLeft.Name = "lblSendCharsLeft"
        Me.lblSendCharsLeft.Size = New System.Drawing.Size(48, 16)
        Me.lblSendCharsLeft.TabIndex = 3
        Me.lblSendCharsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSendCharsLeft, "Chars left in send text")
        '
        'lblReceiveCharsLeft
        '
        Me.lblReceiveCharsLeft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReceiveCharsLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReceiveCharsLeft.Location = New System.Drawing.Point(64, 51)
        Me.lblReceiveCharsLeft.Name = "lblReceiveCharsLeft"
        Me.lblReceiveCharsLeft.Size = New System.Drawing.Size(48, 16)
        Me.lblReceiveCharsLeft.TabIndex = 2
        Me.lblReceiveCharsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblReceiveCharsLeft, "Chars left in receive text")
        '
        'lblLeft
        '
        Me.lblLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLeft.Location = New System.Drawing.Point(8, 51)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(48, 16)
        Me.lblLeft.TabIndex = 0
        Me.lblLeft.Text = "Left"
        Me.lblLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSmses
        '
        Me.lblSmses.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSmses.Location = New System.Drawing.Point(8, 67)
        Me.lblSmses.Name = "lblSmses"
        Me.lblSmses.Size = New System.Drawing.Size(48, 16)
        Me.lblSmses.TabIndex = 12
        Me.lblSmses.Text = "SMS-es"
        Me.lblSmses.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReceiveSMSNo
        '
        Me.lblReceiveSMSNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReceiveSMSNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReceiveSMSNo.Location = New System.Drawing.Point(64, 67)
        Me.lblReceiveSMSNo.Name = "lblReceiveSMSNo"
        Me.lblReceiveSMSNo.Size = New System.Drawing.Size(48, 16)
        Me.lblReceiveSMSNo.TabIndex = 13
        Me.lblReceiveSMSNo.Text = "0"
        Me.lblReceiveSMSNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblReceiveSMSNo, "Number of received sms-es. More than one is not allowed!")
        '
        'btnFormat
        '
        Me.btnFormat.BackColor = System.Drawing.SystemColors.Window
        Me.btnFormat.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFormat.Image = My.Resources.Resources.FORMAT16
        Me.btnFormat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFormat.Location = New System.Drawing.Point(504, 384)
        Me.btnFormat.Name = "btnFormat"
        Me.btnFormat.Size = New System.Drawing.Size(75, 23)
        Me.btnFormat.TabIndex = 6
        Me.btnFormat.Text = "Format"
        Me.btnFormat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFormat, "Format send text. It is usefull when long text is be typed in send text, to not cut the words between two sms-es")
        Me.btnFormat.UseVisualStyleBackColor = False
        '
        'chkAutoFormat
        '
        Me.chkAutoFormat.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoFormat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAutoFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAutoFormat.Location = New System.Drawing.Point(16, 24)
        Me.chkAutoFormat.Name = "chkAutoFormat"
        Me.chkAutoFormat.Size = New System.Drawing.Size(136, 16)
        Me.chkAutoFormat.TabIndex = 11
        Me.chkAutoFormat.Text = "Auto format send text"
        Me.ToolTip1.SetToolTip(Me.chkAutoFormat, "Auto format send text while typing text. It is usefull when long text will be typed, to not cut the words between two sms-es")
        Me.chkAutoFormat.UseVisualStyleBackColor = False
        '
        'btnReport
        '
        Me.btnReport.BackColor = System.Drawing.SystemColors.Window
        Me.btnReport.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnReport.Image = My.Resources.Resources._Report
        Me.btnReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReport.Location = New System.Drawing.Point(628, 384)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(75, 23)
        Me.btnReport.TabIndex = 7
        Me.btnReport.Text = "Report "
        Me.btnReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReport, "Print preview results")
        Me.btnReport.UseVisualStyleBackColor = False
        '
        'numCorrection
        '
        Me.numCorrection.Cursor = System.Windows.Forms.Cursors.Hand
        Me.numCorrection.Location = New System.Drawing.Point(112, 48)
        Me.numCorrection.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numCorrection.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.numCorrection.Name = "numCorrection"
        Me.numCorrection.Size = New System.Drawing.Size(40, 20)
        Me.numCorrection.TabIndex = 10
        Me.numCorrection.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numCorrection, "Correction for send data text. Usefull when provider don't use 70 chars per SMS, but 69 or 71 for example. You can now correct it!")
        '
        'btnFilter
        '
        Me.btnFilter.BackColor = System.Drawing.SystemColors.Window
        Me.btnFilter.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFilter.Image = My.Resources.Resources.CHECKMRK
        Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFilter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFilter.Location = New System.Drawing.Point(48, 114)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnFilter.TabIndex = 8
        Me.btnFilter.Text = "Filter "
        Me.btnFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFilter, "Filter data")
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'txtFilterSend
        '
        Me.txtFilterSend.Location = New System.Drawing.Point(8, 87)
        Me.txtFilterSend.Name = "txtFilterSend"
        Me.txtFilterSend.Size = New System.Drawing.Size(152, 20)
        Me.txtFilterSend.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtFilterSend, "Insert part of the text. To filter data click Filter button")
        '
        'txtFilterReceive
        '
        Me.txtFilterReceive.Location = New System.Drawing.Point(8, 40)
        Me.txtFilterReceive.Name = "txtFilterReceive"
        Me.txtFilterReceive.Size = New System.Drawing.Size(152, 20)
        Me.txtFilterReceive.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFilterReceive, "Insert part of the text. To filter data click Filter button")
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.icon_receive
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(88, 336)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 38)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 24)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Correction:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnFilter)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtFilterSend)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtFilterReceive)
        Me.GroupBox2.Location = New System.Drawing.Point(656, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 150)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filter:"
        '
        'Label8
        '
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(8, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "by send text:"
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "by receive text:"
        '
        'GroupBoxSendTextOptions
        '
        Me.GroupBoxSendTextOptions.Controls.Add(Me.chkAutoFormat)
        Me.GroupBoxSendTextOptions.Controls.Add(Me.Label5)
        Me.GroupBoxSendTextOptions.Controls.Add(Me.numCorrection)
        Me.GroupBoxSendTextOptions.Location = New System.Drawing.Point(656, 296)
        Me.GroupBoxSendTextOptions.Name = "GroupBoxSendTextOptions"
        Me.GroupBoxSendTextOptions.Size = New System.Drawing.Size(168, 80)
        Me.GroupBoxSendTextOptions.TabIndex = 23
        Me.GroupBoxSendTextOptions.TabStop = False
        Me.GroupBoxSendTextOptions.Text = "Send text options"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources._ReceiverSender2
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(216, 336)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        '
        'frmDataRS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(834, 415)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBoxSendTextOptions)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.txtSend)
        Me.Controls.Add(Me.txtRecieve)
        Me.Controls.Add(Me.lvwSMSRS)
        Me.Controls.Add(Me.btnFormat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataRS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Receiver/Sender"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.numCorrection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxSendTextOptions.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
