<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSend2Many
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lvwSMSPN As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lvwSend2Many As System.Windows.Forms.ListView
    Friend WithEvents btnClearSend2Many As System.Windows.Forms.Button
    Friend WithEvents btnSMSPNSelAll As System.Windows.Forms.Button
    Friend WithEvents btnSMSPNSelNone As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSMSPNSelInverse As System.Windows.Forms.Button
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents btnMultiSelect As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFilterCreditsSign As System.Windows.Forms.ComboBox
    Friend WithEvents nudFilterCreditsCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbSelect As System.Windows.Forms.RadioButton
    Friend WithEvents rbUnselect As System.Windows.Forms.RadioButton
    Friend WithEvents chkAuthorized As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSend2Many))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lvwSMSPN = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.lvwSend2Many = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnClearSend2Many = New System.Windows.Forms.Button
        Me.btnSMSPNSelAll = New System.Windows.Forms.Button
        Me.btnSMSPNSelNone = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSMSPNSelInverse = New System.Windows.Forms.Button
        Me.cboGroup = New System.Windows.Forms.ComboBox
        Me.rbSelect = New System.Windows.Forms.RadioButton
        Me.rbUnselect = New System.Windows.Forms.RadioButton
        Me.btnMultiSelect = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkAuthorized = New System.Windows.Forms.CheckBox
        Me.cboFilterCreditsSign = New System.Windows.Forms.ComboBox
        Me.nudFilterCreditsCount = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudFilterCreditsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._Send2Many2
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(704, 576)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lvwSMSPN
        '
        Me.lvwSMSPN.AllowDrop = True
        Me.lvwSMSPN.CheckBoxes = True
        Me.lvwSMSPN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader17, Me.ColumnHeader7, Me.ColumnHeader4, Me.ColumnHeader9})
        Me.lvwSMSPN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwSMSPN.FullRowSelect = True
        Me.lvwSMSPN.GridLines = True
        Me.lvwSMSPN.Location = New System.Drawing.Point(8, 8)
        Me.lvwSMSPN.MultiSelect = False
        Me.lvwSMSPN.Name = "lvwSMSPN"
        Me.lvwSMSPN.Size = New System.Drawing.Size(656, 296)
        Me.lvwSMSPN.TabIndex = 8
        Me.lvwSMSPN.TabStop = False
        Me.lvwSMSPN.UseCompatibleStateImageBehavior = False
        Me.lvwSMSPN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 19
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "No"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 33
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Phone Number"
        Me.ColumnHeader3.Width = 86
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 109
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Email"
        Me.ColumnHeader8.Width = 108
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Fax"
        Me.ColumnHeader17.Width = 81
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Group"
        Me.ColumnHeader7.Width = 81
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Authorized"
        Me.ColumnHeader4.Width = 62
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Credits"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 53
        '
        'lvwSend2Many
        '
        Me.lvwSend2Many.AllowDrop = True
        Me.lvwSend2Many.CheckBoxes = True
        Me.lvwSend2Many.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader18, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lvwSend2Many.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwSend2Many.FullRowSelect = True
        Me.lvwSend2Many.GridLines = True
        Me.lvwSend2Many.HideSelection = False
        Me.lvwSend2Many.Location = New System.Drawing.Point(8, 344)
        Me.lvwSend2Many.MultiSelect = False
        Me.lvwSend2Many.Name = "lvwSend2Many"
        Me.lvwSend2Many.Size = New System.Drawing.Size(656, 296)
        Me.lvwSend2Many.TabIndex = 9
        Me.lvwSend2Many.TabStop = False
        Me.lvwSend2Many.UseCompatibleStateImageBehavior = False
        Me.lvwSend2Many.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 19
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "No"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 34
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Phone Number"
        Me.ColumnHeader11.Width = 87
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Name"
        Me.ColumnHeader12.Width = 110
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Email"
        Me.ColumnHeader13.Width = 108
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Fax"
        Me.ColumnHeader18.Width = 79
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Group"
        Me.ColumnHeader14.Width = 81
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Authorized"
        Me.ColumnHeader15.Width = 62
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Credits"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 55
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Window
        Me.btnOK.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnOK.Image = My.Resources.Resources.CHECKMRK
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(592, 648)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnOK, "Continue with sending to selected numbers")
        Me.btnOK.UseVisualStyleBackColor = False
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
        Me.btnClose.Location = New System.Drawing.Point(688, 648)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window and break Send2Many")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.Window
        Me.btnRefresh.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefresh.Location = New System.Drawing.Point(8, 648)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 12
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh all lists")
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
        Me.btnAdd.Location = New System.Drawing.Point(296, 312)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add selected users to list")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnClearSend2Many
        '
        Me.btnClearSend2Many.BackColor = System.Drawing.SystemColors.Window
        Me.btnClearSend2Many.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnClearSend2Many.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClearSend2Many.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnClearSend2Many.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearSend2Many.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearSend2Many.Location = New System.Drawing.Point(688, 344)
        Me.btnClearSend2Many.Name = "btnClearSend2Many"
        Me.btnClearSend2Many.Size = New System.Drawing.Size(75, 23)
        Me.btnClearSend2Many.TabIndex = 14
        Me.btnClearSend2Many.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClearSend2Many, "Clear all users from a list")
        Me.btnClearSend2Many.UseVisualStyleBackColor = False
        '
        'btnSMSPNSelAll
        '
        Me.btnSMSPNSelAll.BackColor = System.Drawing.SystemColors.Window
        Me.btnSMSPNSelAll.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnSMSPNSelAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSMSPNSelAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSMSPNSelAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMSPNSelAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSMSPNSelAll.Location = New System.Drawing.Point(16, 16)
        Me.btnSMSPNSelAll.Name = "btnSMSPNSelAll"
        Me.btnSMSPNSelAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSMSPNSelAll.TabIndex = 15
        Me.btnSMSPNSelAll.Text = "All"
        Me.ToolTip1.SetToolTip(Me.btnSMSPNSelAll, "Select all users")
        Me.btnSMSPNSelAll.UseVisualStyleBackColor = False
        '
        'btnSMSPNSelNone
        '
        Me.btnSMSPNSelNone.BackColor = System.Drawing.SystemColors.Window
        Me.btnSMSPNSelNone.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnSMSPNSelNone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSMSPNSelNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSMSPNSelNone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMSPNSelNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSMSPNSelNone.Location = New System.Drawing.Point(16, 40)
        Me.btnSMSPNSelNone.Name = "btnSMSPNSelNone"
        Me.btnSMSPNSelNone.Size = New System.Drawing.Size(75, 23)
        Me.btnSMSPNSelNone.TabIndex = 16
        Me.btnSMSPNSelNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.btnSMSPNSelNone, "Un-select all users")
        Me.btnSMSPNSelNone.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSMSPNSelInverse)
        Me.GroupBox1.Controls.Add(Me.btnSMSPNSelAll)
        Me.GroupBox1.Controls.Add(Me.btnSMSPNSelNone)
        Me.GroupBox1.Location = New System.Drawing.Point(672, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 96)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select"
        '
        'btnSMSPNSelInverse
        '
        Me.btnSMSPNSelInverse.BackColor = System.Drawing.SystemColors.Window
        Me.btnSMSPNSelInverse.BackgroundImage = My.Resources.Resources.buttons_75x23
        Me.btnSMSPNSelInverse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSMSPNSelInverse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSMSPNSelInverse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMSPNSelInverse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSMSPNSelInverse.Location = New System.Drawing.Point(16, 64)
        Me.btnSMSPNSelInverse.Name = "btnSMSPNSelInverse"
        Me.btnSMSPNSelInverse.Size = New System.Drawing.Size(75, 23)
        Me.btnSMSPNSelInverse.TabIndex = 17
        Me.btnSMSPNSelInverse.Text = "Inverse"
        Me.ToolTip1.SetToolTip(Me.btnSMSPNSelInverse, "Inverse selection")
        Me.btnSMSPNSelInverse.UseVisualStyleBackColor = False
        '
        'cboGroup
        '
        Me.cboGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboGroup.ItemHeight = 13
        Me.cboGroup.Location = New System.Drawing.Point(8, 32)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(88, 21)
        Me.cboGroup.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cboGroup, "Filter by group")
        '
        'rbSelect
        '
        Me.rbSelect.Checked = True
        Me.rbSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbSelect.Location = New System.Drawing.Point(16, 128)
        Me.rbSelect.Name = "rbSelect"
        Me.rbSelect.Size = New System.Drawing.Size(72, 16)
        Me.rbSelect.TabIndex = 19
        Me.rbSelect.TabStop = True
        Me.rbSelect.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.rbSelect, "Choose to select filtered values")
        '
        'rbUnselect
        '
        Me.rbUnselect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbUnselect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbUnselect.Location = New System.Drawing.Point(16, 144)
        Me.rbUnselect.Name = "rbUnselect"
        Me.rbUnselect.Size = New System.Drawing.Size(72, 16)
        Me.rbUnselect.TabIndex = 20
        Me.rbUnselect.Text = "Un-select"
        Me.ToolTip1.SetToolTip(Me.rbUnselect, "Choose to un-select filtered values")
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
        Me.btnMultiSelect.Location = New System.Drawing.Point(16, 168)
        Me.btnMultiSelect.Name = "btnMultiSelect"
        Me.btnMultiSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnMultiSelect.TabIndex = 21
        Me.btnMultiSelect.Text = "Do"
        Me.btnMultiSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMultiSelect, "Type to run filtered selection")
        Me.btnMultiSelect.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkAuthorized)
        Me.GroupBox2.Controls.Add(Me.cboFilterCreditsSign)
        Me.GroupBox2.Controls.Add(Me.nudFilterCreditsCount)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cboGroup)
        Me.GroupBox2.Controls.Add(Me.rbSelect)
        Me.GroupBox2.Controls.Add(Me.rbUnselect)
        Me.GroupBox2.Controls.Add(Me.btnMultiSelect)
        Me.GroupBox2.Location = New System.Drawing.Point(672, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(104, 200)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filter"
        '
        'chkAuthorized
        '
        Me.chkAuthorized.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAuthorized.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAuthorized.Location = New System.Drawing.Point(16, 96)
        Me.chkAuthorized.Name = "chkAuthorized"
        Me.chkAuthorized.Size = New System.Drawing.Size(80, 24)
        Me.chkAuthorized.TabIndex = 26
        Me.chkAuthorized.Text = "Authorized"
        Me.ToolTip1.SetToolTip(Me.chkAuthorized, "Select authorized")
        '
        'cboFilterCreditsSign
        '
        Me.cboFilterCreditsSign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFilterCreditsSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterCreditsSign.ItemHeight = 13
        Me.cboFilterCreditsSign.Items.AddRange(New Object() {"", "<", ">", "="})
        Me.cboFilterCreditsSign.Location = New System.Drawing.Point(8, 72)
        Me.cboFilterCreditsSign.Name = "cboFilterCreditsSign"
        Me.cboFilterCreditsSign.Size = New System.Drawing.Size(40, 21)
        Me.cboFilterCreditsSign.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.cboFilterCreditsSign, "Select sign")
        '
        'nudFilterCreditsCount
        '
        Me.nudFilterCreditsCount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nudFilterCreditsCount.Location = New System.Drawing.Point(48, 72)
        Me.nudFilterCreditsCount.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudFilterCreditsCount.Name = "nudFilterCreditsCount"
        Me.nudFilterCreditsCount.Size = New System.Drawing.Size(48, 20)
        Me.nudFilterCreditsCount.TabIndex = 24
        Me.nudFilterCreditsCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudFilterCreditsCount, "Type number of credits to filter")
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "credits:"
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "group:"
        '
        'frmSend2Many
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(786, 679)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClearSend2Many)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lvwSend2Many)
        Me.Controls.Add(Me.lvwSMSPN)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSend2Many"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send2Many"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.nudFilterCreditsCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
