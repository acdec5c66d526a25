<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectDataColumns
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

    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lvwDataColumns As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtDelimiter As System.Windows.Forms.TextBox
    Friend WithEvents btnAddPN As System.Windows.Forms.Button
    Friend WithEvents txtJoinPN As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCredits As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAuthorized As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSend2Many As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnTestPN As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectDataColumns))
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.lvwDataColumns = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboCombo1 = New System.Windows.Forms.ComboBox
        Me.cboCombo2 = New System.Windows.Forms.ComboBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.txtDelimiter = New System.Windows.Forms.TextBox
        Me.btnAddPN = New System.Windows.Forms.Button
        Me.txtJoinPN = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCredits = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAuthorized = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSend2Many = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnTestPN = New System.Windows.Forms.Button
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.BackgroundImage = CType(resources.GetObject("btnBack.BackgroundImage"), System.Drawing.Image)
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBack.Location = New System.Drawing.Point(464, 416)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 12
        Me.btnBack.Text = "< Back"
        '
        'btnCancel
        '
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(624, 416)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Exit wizard")
        '
        'btnNext
        '
        Me.btnNext.BackgroundImage = CType(resources.GetObject("btnNext.BackgroundImage"), System.Drawing.Image)
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNext.Location = New System.Drawing.Point(536, 416)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 10
        Me.btnNext.Text = "Next >"
        '
        'lvwDataColumns
        '
        Me.lvwDataColumns.AllowDrop = True
        Me.lvwDataColumns.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwDataColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lvwDataColumns.FullRowSelect = True
        Me.lvwDataColumns.GridLines = True
        Me.lvwDataColumns.Location = New System.Drawing.Point(8, 8)
        Me.lvwDataColumns.MultiSelect = False
        Me.lvwDataColumns.Name = "lvwDataColumns"
        Me.lvwDataColumns.Size = New System.Drawing.Size(304, 400)
        Me.lvwDataColumns.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.lvwDataColumns, "Select data columns. Drag-drop columns you want into text boxes.")
        Me.lvwDataColumns.UseCompatibleStateImageBehavior = False
        Me.lvwDataColumns.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Column name"
        Me.ColumnHeader1.Width = 179
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Column type"
        Me.ColumnHeader2.Width = 102
        '
        'cboCombo1
        '
        Me.cboCombo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo1.ItemHeight = 13
        Me.cboCombo1.Location = New System.Drawing.Point(352, 254)
        Me.cboCombo1.Name = "cboCombo1"
        Me.cboCombo1.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo1.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.cboCombo1, "Select index field")
        '
        'cboCombo2
        '
        Me.cboCombo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo2.ItemHeight = 13
        Me.cboCombo2.Location = New System.Drawing.Point(536, 254)
        Me.cboCombo2.Name = "cboCombo2"
        Me.cboCombo2.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo2.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.cboCombo2, "Select index field")
        '
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImage = CType(resources.GetObject("btnRefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefresh.Location = New System.Drawing.Point(16, 416)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 41
        Me.btnRefresh.Text = "Refresh"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(656, 8)
        Me.txtDelimiter.MaxLength = 3
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(32, 20)
        Me.txtDelimiter.TabIndex = 45
        Me.txtDelimiter.Text = ","
        '
        'btnAddPN
        '
        Me.btnAddPN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddPN.Location = New System.Drawing.Point(504, 278)
        Me.btnAddPN.Name = "btnAddPN"
        Me.btnAddPN.Size = New System.Drawing.Size(40, 18)
        Me.btnAddPN.TabIndex = 73
        Me.btnAddPN.Text = "add"
        '
        'txtJoinPN
        '
        Me.txtJoinPN.Location = New System.Drawing.Point(352, 302)
        Me.txtJoinPN.Multiline = True
        Me.txtJoinPN.Name = "txtJoinPN"
        Me.txtJoinPN.Size = New System.Drawing.Size(336, 80)
        Me.txtJoinPN.TabIndex = 71
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(344, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 24)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Send2Many:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCredits
        '
        Me.txtCredits.AllowDrop = True
        Me.txtCredits.Location = New System.Drawing.Point(448, 206)
        Me.txtCredits.Name = "txtCredits"
        Me.txtCredits.Size = New System.Drawing.Size(240, 20)
        Me.txtCredits.TabIndex = 66
        Me.txtCredits.Text = "0"
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(344, 206)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 24)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "Credits:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(344, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 24)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Phone number:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhone
        '
        Me.txtPhone.AllowDrop = True
        Me.txtPhone.Location = New System.Drawing.Point(448, 40)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(240, 20)
        Me.txtPhone.TabIndex = 54
        Me.txtPhone.Text = "''"
        '
        'txtName
        '
        Me.txtName.AllowDrop = True
        Me.txtName.Location = New System.Drawing.Point(448, 64)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(240, 20)
        Me.txtName.TabIndex = 56
        Me.txtName.Text = "''"
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(344, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 24)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrop = True
        Me.txtEmail.Location = New System.Drawing.Point(448, 88)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(240, 20)
        Me.txtEmail.TabIndex = 58
        Me.txtEmail.Text = "''"
        '
        'Label6
        '
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(344, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 24)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Email:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroup
        '
        Me.txtGroup.AllowDrop = True
        Me.txtGroup.Location = New System.Drawing.Point(448, 134)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(240, 20)
        Me.txtGroup.TabIndex = 60
        Me.txtGroup.Text = "0"
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(344, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 24)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Group:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAuthorized
        '
        Me.txtAuthorized.AllowDrop = True
        Me.txtAuthorized.Location = New System.Drawing.Point(448, 158)
        Me.txtAuthorized.Name = "txtAuthorized"
        Me.txtAuthorized.Size = New System.Drawing.Size(240, 20)
        Me.txtAuthorized.TabIndex = 62
        Me.txtAuthorized.Text = "False"
        '
        'Label8
        '
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(344, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 24)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "Authorized:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSend2Many
        '
        Me.txtSend2Many.AllowDrop = True
        Me.txtSend2Many.Location = New System.Drawing.Point(448, 182)
        Me.txtSend2Many.Name = "txtSend2Many"
        Me.txtSend2Many.Size = New System.Drawing.Size(240, 20)
        Me.txtSend2Many.TabIndex = 64
        Me.txtSend2Many.Text = "False"
        '
        'Label15
        '
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(464, 238)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 16)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "Connect index fields:"
        '
        'Label14
        '
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(512, 254)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 23)
        Me.Label14.TabIndex = 70
        Me.Label14.Text = "="
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTestPN
        '
        Me.btnTestPN.BackgroundImage = CType(resources.GetObject("btnTestPN.BackgroundImage"), System.Drawing.Image)
        Me.btnTestPN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTestPN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTestPN.Location = New System.Drawing.Point(488, 382)
        Me.btnTestPN.Name = "btnTestPN"
        Me.btnTestPN.Size = New System.Drawing.Size(75, 23)
        Me.btnTestPN.TabIndex = 72
        Me.btnTestPN.Text = "Test"
        '
        'txtFax
        '
        Me.txtFax.AllowDrop = True
        Me.txtFax.Location = New System.Drawing.Point(448, 111)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(240, 20)
        Me.txtFax.TabIndex = 75
        Me.txtFax.Text = "''"
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(344, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 24)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Fax:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SelectDataColumns
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(714, 447)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAddPN)
        Me.Controls.Add(Me.txtJoinPN)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCredits)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAuthorized)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtSend2Many)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboCombo1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cboCombo2)
        Me.Controls.Add(Me.btnTestPN)
        Me.Controls.Add(Me.txtDelimiter)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lvwDataColumns)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SelectDataColumns"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Data Columns"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
