<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserCtrl
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtSmsStartText As System.Windows.Forms.TextBox
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblExample2 As System.Windows.Forms.Label
    Friend WithEvents lblExample As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lvwUserCtrl As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserCtrl))
        Me.chkEnabled = New System.Windows.Forms.CheckBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtSmsStartText = New System.Windows.Forms.TextBox
        Me.cboAction = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblExample2 = New System.Windows.Forms.Label
        Me.lblExample = New System.Windows.Forms.Label
        Me.lvwUserCtrl = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkEnabled
        '
        Me.chkEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkEnabled.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkEnabled.Location = New System.Drawing.Point(384, 8)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(72, 16)
        Me.chkEnabled.TabIndex = 16
        Me.chkEnabled.Text = "Enabled"
        Me.ToolTip1.SetToolTip(Me.chkEnabled, "Enable/disable Users control")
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
        Me.btnDelete.Location = New System.Drawing.Point(96, 312)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "Delete "
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected Users control")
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
        Me.btnChange.Location = New System.Drawing.Point(184, 312)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(75, 23)
        Me.btnChange.TabIndex = 15
        Me.btnChange.Text = "Change"
        Me.btnChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnChange, "Change selected Users control")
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
        Me.btnAdd.Location = New System.Drawing.Point(8, 312)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add new Users control")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtSmsStartText
        '
        Me.txtSmsStartText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSmsStartText.Location = New System.Drawing.Point(8, 280)
        Me.txtSmsStartText.MaxLength = 9
        Me.txtSmsStartText.Name = "txtSmsStartText"
        Me.txtSmsStartText.Size = New System.Drawing.Size(80, 20)
        Me.txtSmsStartText.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtSmsStartText, "Enter message start text")
        '
        'cboAction
        '
        Me.cboAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboAction.ItemHeight = 13
        Me.cboAction.Items.AddRange(New Object() {"Phone number - New", "Phone number - Change Name", "Phone number - Change Send2Many", "Phone number - Delete"})
        Me.cboAction.Location = New System.Drawing.Point(88, 280)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.Size = New System.Drawing.Size(208, 21)
        Me.cboAction.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cboAction, "Choose action")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblExample2)
        Me.GroupBox1.Controls.Add(Me.lblExample)
        Me.GroupBox1.Location = New System.Drawing.Point(304, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 272)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Example"
        '
        'lblExample2
        '
        Me.lblExample2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblExample2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExample2.Location = New System.Drawing.Point(8, 208)
        Me.lblExample2.Name = "lblExample2"
        Me.lblExample2.Size = New System.Drawing.Size(136, 56)
        Me.lblExample2.TabIndex = 1
        Me.lblExample2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblExample
        '
        Me.lblExample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblExample.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExample.Location = New System.Drawing.Point(8, 16)
        Me.lblExample.Name = "lblExample"
        Me.lblExample.Size = New System.Drawing.Size(136, 184)
        Me.lblExample.TabIndex = 0
        '
        'lvwUserCtrl
        '
        Me.lvwUserCtrl.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwUserCtrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwUserCtrl.FullRowSelect = True
        Me.lvwUserCtrl.GridLines = True
        Me.lvwUserCtrl.HideSelection = False
        Me.lvwUserCtrl.Location = New System.Drawing.Point(8, 8)
        Me.lvwUserCtrl.MultiSelect = False
        Me.lvwUserCtrl.Name = "lvwUserCtrl"
        Me.lvwUserCtrl.Size = New System.Drawing.Size(288, 272)
        Me.lvwUserCtrl.TabIndex = 14
        Me.lvwUserCtrl.UseCompatibleStateImageBehavior = False
        Me.lvwUserCtrl.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Msg start text"
        Me.ColumnHeader1.Width = 78
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Action"
        Me.ColumnHeader2.Width = 191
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
        Me.btnClose.Location = New System.Drawing.Point(384, 312)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 20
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
        Me.btnSave.Location = New System.Drawing.Point(296, 312)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 19
        Me.btnSave.Text = "Save "
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frmUserCtrl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(466, 343)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtSmsStartText)
        Me.Controls.Add(Me.cboAction)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvwUserCtrl)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserCtrl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Control"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
