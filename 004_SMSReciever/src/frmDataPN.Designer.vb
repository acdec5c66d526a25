<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataPN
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

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvwSMSPN As System.Windows.Forms.ListView
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents chkAuthorized As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkSend2Meny As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstGroups As System.Windows.Forms.ListBox
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents btnAddGroup As System.Windows.Forms.Button
    Friend WithEvents btnDeleteGroup As System.Windows.Forms.Button
    Friend WithEvents btnChangeGroup As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMultiSelect As System.Windows.Forms.Button
    Friend WithEvents rbAuthorized As System.Windows.Forms.RadioButton
    Friend WithEvents rbSend2Many As System.Windows.Forms.RadioButton
    Friend WithEvents cboMultiSelect As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilterName As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterPhone As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtCredits As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudFilterCreditsCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboFilterCreditsSign As System.Windows.Forms.ComboBox
    Friend WithEvents btnCredits As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataPN))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.txtPhoneNo = New System.Windows.Forms.TextBox
        Me.lvwSMSPN = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.chkAuthorized = New System.Windows.Forms.CheckBox
        Me.chkSend2Meny = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboGroup = New System.Windows.Forms.ComboBox
        Me.btnChangeGroup = New System.Windows.Forms.Button
        Me.btnDeleteGroup = New System.Windows.Forms.Button
        Me.btnAddGroup = New System.Windows.Forms.Button
        Me.btnMultiSelect = New System.Windows.Forms.Button
        Me.btnReport = New System.Windows.Forms.Button
        Me.cboFilterCreditsSign = New System.Windows.Forms.ComboBox
        Me.nudFilterCreditsCount = New System.Windows.Forms.NumericUpDown
        Me.btnFilter = New System.Windows.Forms.Button
        Me.txtFilterName = New System.Windows.Forms.TextBox
        Me.txtFilterPhone = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.btnCredits = New System.Windows.Forms.Button
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.lstGroups = New System.Windows.Forms.ListBox
        Me.cboMultiSelect = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbSend2Many = New System.Windows.Forms.RadioButton
        Me.rbAuthorized = New System.Windows.Forms.RadioButton
        Me.txtCredits = New System.Windows.Forms.TextBox
        CType(Me.nudFilterCreditsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.btnClose.Location = New System.Drawing.Point(900, 528)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window")
        Me.btnClose.UseVisualStyleBackColor = False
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
        Me.btnDelete.Location = New System.Drawing.Point(332, 528)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Delete "
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected phone number")
        Me.btnDelete.UseVisualStyleBackColor = False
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
        Me.btnChange.Location = New System.Drawing.Point(474, 528)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(75, 23)
        Me.btnChange.TabIndex = 8
        Me.btnChange.Text = "Change"
        Me.btnChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnChange, "Change selected phone number. It is forbiden to change phone number information! " & _
                "If it is needed, delete it and add new one")
        Me.btnChange.UseVisualStyleBackColor = False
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
        Me.btnAdd.Location = New System.Drawing.Point(190, 528)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add new phone number")
        Me.btnAdd.UseVisualStyleBackColor = False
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
        Me.btnRefresh.Location = New System.Drawing.Point(48, 528)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh data")
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPhoneNo.Location = New System.Drawing.Point(50, 496)
        Me.txtPhoneNo.MaxLength = 50
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(112, 20)
        Me.txtPhoneNo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtPhoneNo, "Type phone number")
        '
        'lvwSMSPN
        '
        Me.lvwSMSPN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader10, Me.ColumnHeader7, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader9})
        Me.lvwSMSPN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwSMSPN.FullRowSelect = True
        Me.lvwSMSPN.GridLines = True
        Me.lvwSMSPN.Location = New System.Drawing.Point(8, 8)
        Me.lvwSMSPN.MultiSelect = False
        Me.lvwSMSPN.Name = "lvwSMSPN"
        Me.lvwSMSPN.Size = New System.Drawing.Size(832, 488)
        Me.lvwSMSPN.TabIndex = 7
        Me.lvwSMSPN.TabStop = False
        Me.lvwSMSPN.UseCompatibleStateImageBehavior = False
        Me.lvwSMSPN.View = System.Windows.Forms.View.Details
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
        Me.ColumnHeader3.Text = "Phone Number"
        Me.ColumnHeader3.Width = 112
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 135
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Email"
        Me.ColumnHeader8.Width = 108
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Fax"
        Me.ColumnHeader10.Width = 112
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Group"
        Me.ColumnHeader7.Width = 81
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Authorized"
        Me.ColumnHeader4.Width = 72
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Send2Many"
        Me.ColumnHeader5.Width = 78
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Credits"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 62
        '
        'chkAuthorized
        '
        Me.chkAuthorized.BackColor = System.Drawing.Color.Transparent
        Me.chkAuthorized.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAuthorized.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAuthorized.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAuthorized.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAuthorized.Location = New System.Drawing.Point(600, 496)
        Me.chkAuthorized.Name = "chkAuthorized"
        Me.chkAuthorized.Size = New System.Drawing.Size(72, 24)
        Me.chkAuthorized.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkAuthorized, "Check if number is authorized to receive information data")
        Me.chkAuthorized.UseVisualStyleBackColor = False
        '
        'chkSend2Meny
        '
        Me.chkSend2Meny.BackColor = System.Drawing.Color.Transparent
        Me.chkSend2Meny.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSend2Meny.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSend2Meny.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkSend2Meny.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSend2Meny.Location = New System.Drawing.Point(672, 496)
        Me.chkSend2Meny.Name = "chkSend2Meny"
        Me.chkSend2Meny.Size = New System.Drawing.Size(76, 24)
        Me.chkSend2Meny.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.chkSend2Meny, "Check to include this number when sending same sms to many numbers")
        Me.chkSend2Meny.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtName.Location = New System.Drawing.Point(162, 496)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(136, 20)
        Me.txtName.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtName, "Type name")
        '
        'cboGroup
        '
        Me.cboGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboGroup.ItemHeight = 13
        Me.cboGroup.Location = New System.Drawing.Point(518, 496)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(82, 21)
        Me.cboGroup.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cboGroup, "Select group")
        '
        'btnChangeGroup
        '
        Me.btnChangeGroup.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnChangeGroup.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnChangeGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChangeGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnChangeGroup.Image = My.Resources.Resources.edit
        Me.btnChangeGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnChangeGroup.Location = New System.Drawing.Point(80, 144)
        Me.btnChangeGroup.Name = "btnChangeGroup"
        Me.btnChangeGroup.Size = New System.Drawing.Size(24, 23)
        Me.btnChangeGroup.TabIndex = 4
        Me.btnChangeGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnChangeGroup, "Change selected group")
        Me.btnChangeGroup.UseVisualStyleBackColor = False
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnDeleteGroup.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnDeleteGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnDeleteGroup.Image = My.Resources.Resources.delete
        Me.btnDeleteGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteGroup.Location = New System.Drawing.Point(56, 144)
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.Size = New System.Drawing.Size(24, 23)
        Me.btnDeleteGroup.TabIndex = 3
        Me.btnDeleteGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDeleteGroup, "Delete selected group")
        Me.btnDeleteGroup.UseVisualStyleBackColor = False
        '
        'btnAddGroup
        '
        Me.btnAddGroup.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnAddGroup.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnAddGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnAddGroup.Image = My.Resources.Resources.Add
        Me.btnAddGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddGroup.Location = New System.Drawing.Point(32, 144)
        Me.btnAddGroup.Name = "btnAddGroup"
        Me.btnAddGroup.Size = New System.Drawing.Size(24, 23)
        Me.btnAddGroup.TabIndex = 2
        Me.btnAddGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAddGroup, "Add new group")
        Me.btnAddGroup.UseVisualStyleBackColor = False
        '
        'btnMultiSelect
        '
        Me.btnMultiSelect.BackColor = System.Drawing.SystemColors.Window
        Me.btnMultiSelect.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnMultiSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMultiSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnMultiSelect.Image = My.Resources.Resources.CHECKMRK
        Me.btnMultiSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMultiSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMultiSelect.Location = New System.Drawing.Point(32, 104)
        Me.btnMultiSelect.Name = "btnMultiSelect"
        Me.btnMultiSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnMultiSelect.TabIndex = 6
        Me.btnMultiSelect.Text = "Do"
        Me.btnMultiSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMultiSelect, "Multi select")
        Me.btnMultiSelect.UseVisualStyleBackColor = False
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
        Me.btnReport.Location = New System.Drawing.Point(616, 528)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(75, 23)
        Me.btnReport.TabIndex = 9
        Me.btnReport.Text = "Report "
        Me.btnReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReport, "Print preview results")
        Me.btnReport.UseVisualStyleBackColor = False
        '
        'cboFilterCreditsSign
        '
        Me.cboFilterCreditsSign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFilterCreditsSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterCreditsSign.ItemHeight = 13
        Me.cboFilterCreditsSign.Items.AddRange(New Object() {"", "<", ">", "="})
        Me.cboFilterCreditsSign.Location = New System.Drawing.Point(8, 120)
        Me.cboFilterCreditsSign.Name = "cboFilterCreditsSign"
        Me.cboFilterCreditsSign.Size = New System.Drawing.Size(40, 21)
        Me.cboFilterCreditsSign.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cboFilterCreditsSign, "Select sign.")
        '
        'nudFilterCreditsCount
        '
        Me.nudFilterCreditsCount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudFilterCreditsCount.Location = New System.Drawing.Point(56, 120)
        Me.nudFilterCreditsCount.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudFilterCreditsCount.Name = "nudFilterCreditsCount"
        Me.nudFilterCreditsCount.Size = New System.Drawing.Size(72, 20)
        Me.nudFilterCreditsCount.TabIndex = 11
        Me.nudFilterCreditsCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudFilterCreditsCount, "Type credits to filter.")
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
        Me.btnFilter.Location = New System.Drawing.Point(32, 152)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnFilter.TabIndex = 8
        Me.btnFilter.Text = "Filter "
        Me.btnFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFilter, "Filter data")
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'txtFilterName
        '
        Me.txtFilterName.Location = New System.Drawing.Point(8, 80)
        Me.txtFilterName.Name = "txtFilterName"
        Me.txtFilterName.Size = New System.Drawing.Size(120, 20)
        Me.txtFilterName.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtFilterName, "Insert part of the text. To filter data click Filter button")
        '
        'txtFilterPhone
        '
        Me.txtFilterPhone.Location = New System.Drawing.Point(8, 40)
        Me.txtFilterPhone.Name = "txtFilterPhone"
        Me.txtFilterPhone.Size = New System.Drawing.Size(120, 20)
        Me.txtFilterPhone.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFilterPhone, "Insert part of the text. To filter data click Filter button")
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtEmail.Location = New System.Drawing.Point(298, 496)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(108, 20)
        Me.txtEmail.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtEmail, "Type email address")
        '
        'btnCredits
        '
        Me.btnCredits.BackColor = System.Drawing.SystemColors.Window
        Me.btnCredits.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnCredits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCredits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCredits.Image = My.Resources.Resources._Credits
        Me.btnCredits.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCredits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCredits.Location = New System.Drawing.Point(758, 528)
        Me.btnCredits.Name = "btnCredits"
        Me.btnCredits.Size = New System.Drawing.Size(75, 23)
        Me.btnCredits.TabIndex = 26
        Me.btnCredits.Text = "Credits"
        Me.btnCredits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCredits, "Working with credits.")
        Me.btnCredits.UseVisualStyleBackColor = False
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFax.Location = New System.Drawing.Point(406, 496)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(112, 20)
        Me.txtFax.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtFax, "Type fax number")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnChangeGroup)
        Me.GroupBox2.Controls.Add(Me.btnDeleteGroup)
        Me.GroupBox2.Controls.Add(Me.btnAddGroup)
        Me.GroupBox2.Controls.Add(Me.txtGroup)
        Me.GroupBox2.Controls.Add(Me.lstGroups)
        Me.GroupBox2.Location = New System.Drawing.Point(848, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(136, 176)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Groups"
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(8, 120)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(120, 20)
        Me.txtGroup.TabIndex = 1
        '
        'lstGroups
        '
        Me.lstGroups.Location = New System.Drawing.Point(8, 16)
        Me.lstGroups.Name = "lstGroups"
        Me.lstGroups.Size = New System.Drawing.Size(120, 108)
        Me.lstGroups.TabIndex = 0
        '
        'cboMultiSelect
        '
        Me.cboMultiSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboMultiSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiSelect.ItemHeight = 13
        Me.cboMultiSelect.Items.AddRange(New Object() {"Select All", "Deselect All", "Select Group", "Deselect Group"})
        Me.cboMultiSelect.Location = New System.Drawing.Point(8, 72)
        Me.cboMultiSelect.Name = "cboMultiSelect"
        Me.cboMultiSelect.Size = New System.Drawing.Size(120, 21)
        Me.cboMultiSelect.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._PhoneNumbers2
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(8, 512)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboFilterCreditsSign)
        Me.GroupBox1.Controls.Add(Me.nudFilterCreditsCount)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnFilter)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtFilterName)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtFilterPhone)
        Me.GroupBox1.Location = New System.Drawing.Point(848, 336)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 184)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "by credits count:"
        '
        'Label8
        '
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(8, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "by name:"
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "by phone number:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbSend2Many)
        Me.GroupBox3.Controls.Add(Me.rbAuthorized)
        Me.GroupBox3.Controls.Add(Me.btnMultiSelect)
        Me.GroupBox3.Controls.Add(Me.cboMultiSelect)
        Me.GroupBox3.Location = New System.Drawing.Point(848, 192)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(136, 136)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Multi selection"
        '
        'rbSend2Many
        '
        Me.rbSend2Many.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbSend2Many.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbSend2Many.Location = New System.Drawing.Point(16, 48)
        Me.rbSend2Many.Name = "rbSend2Many"
        Me.rbSend2Many.Size = New System.Drawing.Size(104, 24)
        Me.rbSend2Many.TabIndex = 14
        Me.rbSend2Many.Text = "Send2Many"
        '
        'rbAuthorized
        '
        Me.rbAuthorized.Checked = True
        Me.rbAuthorized.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbAuthorized.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAuthorized.Location = New System.Drawing.Point(16, 24)
        Me.rbAuthorized.Name = "rbAuthorized"
        Me.rbAuthorized.Size = New System.Drawing.Size(104, 24)
        Me.rbAuthorized.TabIndex = 13
        Me.rbAuthorized.TabStop = True
        Me.rbAuthorized.Text = "Authorized"
        '
        'txtCredits
        '
        Me.txtCredits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCredits.Location = New System.Drawing.Point(748, 496)
        Me.txtCredits.MaxLength = 50
        Me.txtCredits.Name = "txtCredits"
        Me.txtCredits.ReadOnly = True
        Me.txtCredits.Size = New System.Drawing.Size(62, 20)
        Me.txtCredits.TabIndex = 25
        Me.txtCredits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmDataPN
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(994, 559)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.btnCredits)
        Me.Controls.Add(Me.txtCredits)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cboGroup)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.chkSend2Meny)
        Me.Controls.Add(Me.chkAuthorized)
        Me.Controls.Add(Me.txtPhoneNo)
        Me.Controls.Add(Me.lvwSMSPN)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRefresh)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataPN"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phone book"
        CType(Me.nudFilterCreditsCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
