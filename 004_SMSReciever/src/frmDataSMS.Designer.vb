<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataSMS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvwSMSdata As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents cboSMStype As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSMSdate As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSMStext As System.Windows.Forms.TextBox
    Friend WithEvents txtSMSphone As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCharts As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReceivedSMS As System.Windows.Forms.Label
    Friend WithEvents lblSentSMS As System.Windows.Forms.Label
    Friend WithEvents lblInfoSMS As System.Windows.Forms.Label
    Friend WithEvents lblFailedSMS As System.Windows.Forms.Label
    Friend WithEvents lblAdminSMS As System.Windows.Forms.Label
    Friend WithEvents lblUserSMS As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataSMS))
        Me.lvwSMSdata = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.btnReport = New System.Windows.Forms.Button
        Me.txtSMSphone = New System.Windows.Forms.TextBox
        Me.txtSMStext = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboSMSdate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboSMStype = New System.Windows.Forms.ComboBox
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.btnCharts = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblUserSMS = New System.Windows.Forms.Label
        Me.lblAdminSMS = New System.Windows.Forms.Label
        Me.lblFailedSMS = New System.Windows.Forms.Label
        Me.lblInfoSMS = New System.Windows.Forms.Label
        Me.lblSentSMS = New System.Windows.Forms.Label
        Me.lblReceivedSMS = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwSMSdata
        '
        Me.lvwSMSdata.BackColor = System.Drawing.SystemColors.Window
        Me.lvwSMSdata.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader5, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvwSMSdata.Cursor = System.Windows.Forms.Cursors.Default
        Me.lvwSMSdata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwSMSdata.FullRowSelect = True
        Me.lvwSMSdata.GridLines = True
        Me.lvwSMSdata.Location = New System.Drawing.Point(8, 16)
        Me.lvwSMSdata.Name = "lvwSMSdata"
        Me.lvwSMSdata.Size = New System.Drawing.Size(680, 560)
        Me.lvwSMSdata.TabIndex = 8
        Me.lvwSMSdata.TabStop = False
        Me.lvwSMSdata.UseCompatibleStateImageBehavior = False
        Me.lvwSMSdata.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "No"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Date & Time"
        Me.ColumnHeader2.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "From/To"
        Me.ColumnHeader3.Width = 115
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Text"
        Me.ColumnHeader4.Width = 350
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
        Me.btnClose.Location = New System.Drawing.Point(736, 560)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dtpTo)
        Me.GroupBox1.Controls.Add(Me.btnReport)
        Me.GroupBox1.Controls.Add(Me.txtSMSphone)
        Me.GroupBox1.Controls.Add(Me.txtSMStext)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboSMSdate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboSMStype)
        Me.GroupBox1.Controls.Add(Me.btnDisplay)
        Me.GroupBox1.Controls.Add(Me.dtpFrom)
        Me.GroupBox1.Controls.Add(Me.btnCharts)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox1.Location = New System.Drawing.Point(696, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 344)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search by"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "to:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(8, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "from:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTo
        '
        Me.dtpTo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Enabled = False
        Me.dtpTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(64, 136)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.ShowUpDown = True
        Me.dtpTo.Size = New System.Drawing.Size(80, 20)
        Me.dtpTo.TabIndex = 3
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
        Me.btnReport.Location = New System.Drawing.Point(40, 288)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(75, 23)
        Me.btnReport.TabIndex = 7
        Me.btnReport.Text = "Report "
        Me.btnReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReport, "Print preview results")
        Me.btnReport.UseVisualStyleBackColor = False
        '
        'txtSMSphone
        '
        Me.txtSMSphone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSMSphone.Location = New System.Drawing.Point(8, 184)
        Me.txtSMSphone.Name = "txtSMSphone"
        Me.txtSMSphone.Size = New System.Drawing.Size(136, 20)
        Me.txtSMSphone.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSMSphone, "Type phone number or just one part of it")
        '
        'txtSMStext
        '
        Me.txtSMStext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSMStext.Location = New System.Drawing.Point(8, 232)
        Me.txtSMStext.Name = "txtSMStext"
        Me.txtSMStext.Size = New System.Drawing.Size(136, 20)
        Me.txtSMStext.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtSMStext, "Type message text or just one part of it")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(8, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Message text:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(8, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "phone No.:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSMSdate
        '
        Me.cboSMSdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSMSdate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSMSdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboSMSdate.ItemHeight = 13
        Me.cboSMSdate.Items.AddRange(New Object() {"ALL", "Today", "This month", "This year", "Custom"})
        Me.cboSMSdate.Location = New System.Drawing.Point(8, 88)
        Me.cboSMSdate.Name = "cboSMSdate"
        Me.cboSMSdate.Size = New System.Drawing.Size(136, 21)
        Me.cboSMSdate.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboSMSdate, "Choose date")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Message type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSMStype
        '
        Me.cboSMStype.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSMStype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSMStype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboSMStype.ItemHeight = 13
        Me.cboSMStype.Items.AddRange(New Object() {"ALL", "Received msg", "Sent msg", "Info msg", "Failed msg", "Admin msg", "User msg"})
        Me.cboSMStype.Location = New System.Drawing.Point(8, 40)
        Me.cboSMStype.Name = "cboSMStype"
        Me.cboSMStype.Size = New System.Drawing.Size(136, 21)
        Me.cboSMStype.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboSMStype, "Choose type of messages")
        '
        'btnDisplay
        '
        Me.btnDisplay.BackColor = System.Drawing.SystemColors.Window
        Me.btnDisplay.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDisplay.Image = My.Resources.Resources.view2
        Me.btnDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDisplay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDisplay.Location = New System.Drawing.Point(40, 264)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(75, 23)
        Me.btnDisplay.TabIndex = 6
        Me.btnDisplay.Text = "Display"
        Me.btnDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDisplay, "Display results")
        Me.btnDisplay.UseVisualStyleBackColor = False
        '
        'dtpFrom
        '
        Me.dtpFrom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Enabled = False
        Me.dtpFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(64, 112)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.ShowUpDown = True
        Me.dtpFrom.Size = New System.Drawing.Size(80, 20)
        Me.dtpFrom.TabIndex = 2
        '
        'btnCharts
        '
        Me.btnCharts.BackColor = System.Drawing.SystemColors.Window
        Me.btnCharts.BackgroundImage = CType(resources.GetObject("btnCharts.BackgroundImage"), System.Drawing.Image)
        Me.btnCharts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCharts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCharts.Image = My.Resources.Resources.GRAPH07
        Me.btnCharts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCharts.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCharts.Location = New System.Drawing.Point(40, 312)
        Me.btnCharts.Name = "btnCharts"
        Me.btnCharts.Size = New System.Drawing.Size(75, 23)
        Me.btnCharts.TabIndex = 0
        Me.btnCharts.Text = "Charts"
        Me.btnCharts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCharts, "Show chart results")
        Me.btnCharts.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 576)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(680, 8)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 11
        Me.ProgressBar1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._Log3
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(752, 496)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblUserSMS)
        Me.GroupBox2.Controls.Add(Me.lblAdminSMS)
        Me.GroupBox2.Controls.Add(Me.lblFailedSMS)
        Me.GroupBox2.Controls.Add(Me.lblInfoSMS)
        Me.GroupBox2.Controls.Add(Me.lblSentSMS)
        Me.GroupBox2.Controls.Add(Me.lblReceivedSMS)
        Me.GroupBox2.Location = New System.Drawing.Point(712, 360)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(120, 128)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Legend"
        '
        'lblUserSMS
        '
        Me.lblUserSMS.ForeColor = System.Drawing.Color.Gray
        Me.lblUserSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUserSMS.Location = New System.Drawing.Point(16, 104)
        Me.lblUserSMS.Name = "lblUserSMS"
        Me.lblUserSMS.Size = New System.Drawing.Size(96, 16)
        Me.lblUserSMS.TabIndex = 5
        Me.lblUserSMS.Text = "User msg"
        '
        'lblAdminSMS
        '
        Me.lblAdminSMS.ForeColor = System.Drawing.Color.Brown
        Me.lblAdminSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAdminSMS.Location = New System.Drawing.Point(16, 88)
        Me.lblAdminSMS.Name = "lblAdminSMS"
        Me.lblAdminSMS.Size = New System.Drawing.Size(96, 16)
        Me.lblAdminSMS.TabIndex = 4
        Me.lblAdminSMS.Text = "Admin msg"
        '
        'lblFailedSMS
        '
        Me.lblFailedSMS.ForeColor = System.Drawing.Color.Red
        Me.lblFailedSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFailedSMS.Location = New System.Drawing.Point(16, 72)
        Me.lblFailedSMS.Name = "lblFailedSMS"
        Me.lblFailedSMS.Size = New System.Drawing.Size(96, 16)
        Me.lblFailedSMS.TabIndex = 3
        Me.lblFailedSMS.Text = "Failed msg"
        '
        'lblInfoSMS
        '
        Me.lblInfoSMS.ForeColor = System.Drawing.Color.Orange
        Me.lblInfoSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfoSMS.Location = New System.Drawing.Point(16, 56)
        Me.lblInfoSMS.Name = "lblInfoSMS"
        Me.lblInfoSMS.Size = New System.Drawing.Size(96, 16)
        Me.lblInfoSMS.TabIndex = 2
        Me.lblInfoSMS.Text = "Info msg"
        '
        'lblSentSMS
        '
        Me.lblSentSMS.ForeColor = System.Drawing.Color.Blue
        Me.lblSentSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSentSMS.Location = New System.Drawing.Point(16, 40)
        Me.lblSentSMS.Name = "lblSentSMS"
        Me.lblSentSMS.Size = New System.Drawing.Size(96, 16)
        Me.lblSentSMS.TabIndex = 1
        Me.lblSentSMS.Text = "Sent msg"
        '
        'lblReceivedSMS
        '
        Me.lblReceivedSMS.ForeColor = System.Drawing.Color.Green
        Me.lblReceivedSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReceivedSMS.Location = New System.Drawing.Point(16, 24)
        Me.lblReceivedSMS.Name = "lblReceivedSMS"
        Me.lblReceivedSMS.Size = New System.Drawing.Size(96, 16)
        Me.lblReceivedSMS.TabIndex = 0
        Me.lblReceivedSMS.Text = "Received msg"
        '
        'frmDataSMS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(858, 591)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lvwSMSdata)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataSMS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data message log"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
