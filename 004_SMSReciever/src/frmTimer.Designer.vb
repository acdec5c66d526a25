<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtpDateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvwSMStimer As System.Windows.Forms.ListView
    Friend WithEvents txtPhoneNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtSmsText As System.Windows.Forms.TextBox
    Friend WithEvents cboSendTypeText As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimer))
        Me.dtpDateTime = New System.Windows.Forms.DateTimePicker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.txtPhoneNumber = New System.Windows.Forms.TextBox()
        Me.txtSmsText = New System.Windows.Forms.TextBox()
        Me.cboSendTypeText = New System.Windows.Forms.ComboBox()
        Me.lvwSMStimer = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpDateTime
        '
        Me.dtpDateTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtpDateTime.CustomFormat = "dd.MM.yyyy HH:mm:ss"
        Me.dtpDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateTime.Location = New System.Drawing.Point(8, 280)
        Me.dtpDateTime.Name = "dtpDateTime"
        Me.dtpDateTime.Size = New System.Drawing.Size(128, 20)
        Me.dtpDateTime.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.dtpDateTime, "Select date and time")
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
        Me.btnDelete.Location = New System.Drawing.Point(96, 352)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.Text = "Delete "
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected SMS timer")
        Me.btnDelete.UseVisualStyleBackColor = False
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
        Me.btnAdd.Location = New System.Drawing.Point(8, 352)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 21
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add new SMS timer")
        Me.btnAdd.UseVisualStyleBackColor = False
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
        Me.btnClose.Location = New System.Drawing.Point(504, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 25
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
        Me.btnSave.Location = New System.Drawing.Point(416, 352)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 24
        Me.btnSave.Text = "Save "
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'chkEnabled
        '
        Me.chkEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkEnabled.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkEnabled.Location = New System.Drawing.Point(584, 8)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(72, 16)
        Me.chkEnabled.TabIndex = 26
        Me.chkEnabled.Text = "Enabled"
        Me.ToolTip1.SetToolTip(Me.chkEnabled, "Enable/disable SMS Timer")
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Location = New System.Drawing.Point(136, 280)
        Me.txtPhoneNumber.MaxLength = 16
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtPhoneNumber.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtPhoneNumber, "Insert phone number")
        '
        'txtSmsText
        '
        Me.txtSmsText.Location = New System.Drawing.Point(236, 280)
        Me.txtSmsText.MaxLength = 210
        Me.txtSmsText.Multiline = True
        Me.txtSmsText.Name = "txtSmsText"
        Me.txtSmsText.Size = New System.Drawing.Size(204, 64)
        Me.txtSmsText.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtSmsText, "Type message text")
        '
        'cboSendTypeText
        '
        Me.cboSendTypeText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSendTypeText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSendTypeText.ItemHeight = 13
        Me.cboSendTypeText.Items.AddRange(New Object() {"Send original text", "Send data text"})
        Me.cboSendTypeText.Location = New System.Drawing.Point(440, 280)
        Me.cboSendTypeText.Name = "cboSendTypeText"
        Me.cboSendTypeText.Size = New System.Drawing.Size(136, 21)
        Me.cboSendTypeText.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cboSendTypeText, "Choose sending type")
        '
        'lvwSMStimer
        '
        Me.lvwSMStimer.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvwSMStimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwSMStimer.FullRowSelect = True
        Me.lvwSMStimer.GridLines = True
        Me.lvwSMStimer.HideSelection = False
        Me.lvwSMStimer.Location = New System.Drawing.Point(8, 8)
        Me.lvwSMStimer.MultiSelect = False
        Me.lvwSMStimer.Name = "lvwSMStimer"
        Me.lvwSMStimer.Size = New System.Drawing.Size(568, 272)
        Me.lvwSMStimer.TabIndex = 27
        Me.lvwSMStimer.UseCompatibleStateImageBehavior = False
        Me.lvwSMStimer.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Date/Time"
        Me.ColumnHeader1.Width = 125
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Phone number"
        Me.ColumnHeader2.Width = 101
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Text"
        Me.ColumnHeader3.Width = 203
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Sending type text"
        Me.ColumnHeader4.Width = 118
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._Timer2
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(608, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'frmTimer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(666, 383)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cboSendTypeText)
        Me.Controls.Add(Me.txtSmsText)
        Me.Controls.Add(Me.txtPhoneNumber)
        Me.Controls.Add(Me.lvwSMStimer)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dtpDateTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTimer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Message Timer"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
