<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectDataColumns2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvwDataColumns As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents txtDelimiter As System.Windows.Forms.TextBox
    Friend WithEvents btnTestRS As System.Windows.Forms.Button
    Friend WithEvents btnAddRS As System.Windows.Forms.Button
    Friend WithEvents txtJoinRS As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtReceive As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCombo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCombo4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCombo5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboCombo6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCombo7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCombo8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCombo9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboCombo10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCombo11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCombo12 As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectDataColumns2))
        Me.lvwDataColumns = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.txtDelimiter = New System.Windows.Forms.TextBox()
        Me.btnTestRS = New System.Windows.Forms.Button()
        Me.btnAddRS = New System.Windows.Forms.Button()
        Me.txtJoinRS = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboCombo1 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboCombo2 = New System.Windows.Forms.ComboBox()
        Me.txtSend = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtReceive = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboCombo3 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboCombo4 = New System.Windows.Forms.ComboBox()
        Me.cboCombo5 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboCombo6 = New System.Windows.Forms.ComboBox()
        Me.cboCombo7 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCombo8 = New System.Windows.Forms.ComboBox()
        Me.cboCombo9 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboCombo10 = New System.Windows.Forms.ComboBox()
        Me.cboCombo11 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboCombo12 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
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
        Me.lvwDataColumns.TabIndex = 15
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
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImage = CType(resources.GetObject("btnRefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefresh.Location = New System.Drawing.Point(16, 416)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 45
        Me.btnRefresh.Text = "Refresh"
        '
        'btnBack
        '
        Me.btnBack.BackgroundImage = CType(resources.GetObject("btnBack.BackgroundImage"), System.Drawing.Image)
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBack.Location = New System.Drawing.Point(464, 416)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 44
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
        Me.btnCancel.TabIndex = 43
        Me.btnCancel.Text = "Cancel"
        '
        'btnNext
        '
        Me.btnNext.BackgroundImage = CType(resources.GetObject("btnNext.BackgroundImage"), System.Drawing.Image)
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNext.Location = New System.Drawing.Point(536, 416)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 42
        Me.btnNext.Text = "Next >"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(656, 8)
        Me.txtDelimiter.MaxLength = 3
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(32, 20)
        Me.txtDelimiter.TabIndex = 46
        Me.txtDelimiter.Text = ","
        '
        'btnTestRS
        '
        Me.btnTestRS.BackgroundImage = CType(resources.GetObject("btnTestRS.BackgroundImage"), System.Drawing.Image)
        Me.btnTestRS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTestRS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTestRS.Location = New System.Drawing.Point(488, 379)
        Me.btnTestRS.Name = "btnTestRS"
        Me.btnTestRS.Size = New System.Drawing.Size(75, 23)
        Me.btnTestRS.TabIndex = 70
        Me.btnTestRS.Text = "Test"
        '
        'btnAddRS
        '
        Me.btnAddRS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddRS.Location = New System.Drawing.Point(504, 275)
        Me.btnAddRS.Name = "btnAddRS"
        Me.btnAddRS.Size = New System.Drawing.Size(40, 18)
        Me.btnAddRS.TabIndex = 69
        Me.btnAddRS.Text = "add"
        '
        'txtJoinRS
        '
        Me.txtJoinRS.Location = New System.Drawing.Point(352, 299)
        Me.txtJoinRS.Multiline = True
        Me.txtJoinRS.Name = "txtJoinRS"
        Me.txtJoinRS.Size = New System.Drawing.Size(336, 80)
        Me.txtJoinRS.TabIndex = 68
        '
        'Label3
        '
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(464, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Connect index fields:"
        '
        'cboCombo1
        '
        Me.cboCombo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo1.ItemHeight = 13
        Me.cboCombo1.Location = New System.Drawing.Point(352, 131)
        Me.cboCombo1.Name = "cboCombo1"
        Me.cboCombo1.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo1.TabIndex = 66
        '
        'Label13
        '
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(512, 131)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 23)
        Me.Label13.TabIndex = 67
        Me.Label13.Text = "="
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboCombo2
        '
        Me.cboCombo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo2.ItemHeight = 13
        Me.cboCombo2.Location = New System.Drawing.Point(536, 131)
        Me.cboCombo2.Name = "cboCombo2"
        Me.cboCombo2.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo2.TabIndex = 65
        '
        'txtSend
        '
        Me.txtSend.AllowDrop = True
        Me.txtSend.Location = New System.Drawing.Point(448, 73)
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(240, 20)
        Me.txtSend.TabIndex = 62
        Me.txtSend.Text = "''"
        '
        'Label11
        '
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(344, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 24)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Send:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReceive
        '
        Me.txtReceive.AllowDrop = True
        Me.txtReceive.Location = New System.Drawing.Point(448, 49)
        Me.txtReceive.Name = "txtReceive"
        Me.txtReceive.Size = New System.Drawing.Size(240, 20)
        Me.txtReceive.TabIndex = 60
        Me.txtReceive.Text = "''"
        '
        'Label12
        '
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(344, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 24)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Receive:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCombo3
        '
        Me.cboCombo3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo3.Enabled = False
        Me.cboCombo3.ItemHeight = 13
        Me.cboCombo3.Location = New System.Drawing.Point(352, 155)
        Me.cboCombo3.Name = "cboCombo3"
        Me.cboCombo3.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo3.TabIndex = 73
        Me.cboCombo3.Visible = False
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(512, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 23)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "="
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'cboCombo4
        '
        Me.cboCombo4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo4.Enabled = False
        Me.cboCombo4.ItemHeight = 13
        Me.cboCombo4.Location = New System.Drawing.Point(536, 155)
        Me.cboCombo4.Name = "cboCombo4"
        Me.cboCombo4.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo4.TabIndex = 72
        Me.cboCombo4.Visible = False
        '
        'cboCombo5
        '
        Me.cboCombo5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo5.Enabled = False
        Me.cboCombo5.ItemHeight = 13
        Me.cboCombo5.Location = New System.Drawing.Point(352, 179)
        Me.cboCombo5.Name = "cboCombo5"
        Me.cboCombo5.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo5.TabIndex = 76
        Me.cboCombo5.Visible = False
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(512, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 23)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'cboCombo6
        '
        Me.cboCombo6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo6.Enabled = False
        Me.cboCombo6.ItemHeight = 13
        Me.cboCombo6.Location = New System.Drawing.Point(536, 179)
        Me.cboCombo6.Name = "cboCombo6"
        Me.cboCombo6.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo6.TabIndex = 75
        Me.cboCombo6.Visible = False
        '
        'cboCombo7
        '
        Me.cboCombo7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo7.Enabled = False
        Me.cboCombo7.ItemHeight = 13
        Me.cboCombo7.Location = New System.Drawing.Point(352, 203)
        Me.cboCombo7.Name = "cboCombo7"
        Me.cboCombo7.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo7.TabIndex = 79
        Me.cboCombo7.Visible = False
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(512, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 23)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "="
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'cboCombo8
        '
        Me.cboCombo8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo8.Enabled = False
        Me.cboCombo8.ItemHeight = 13
        Me.cboCombo8.Location = New System.Drawing.Point(536, 203)
        Me.cboCombo8.Name = "cboCombo8"
        Me.cboCombo8.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo8.TabIndex = 78
        Me.cboCombo8.Visible = False
        '
        'cboCombo9
        '
        Me.cboCombo9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo9.Enabled = False
        Me.cboCombo9.ItemHeight = 13
        Me.cboCombo9.Location = New System.Drawing.Point(352, 227)
        Me.cboCombo9.Name = "cboCombo9"
        Me.cboCombo9.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo9.TabIndex = 82
        Me.cboCombo9.Visible = False
        '
        'Label6
        '
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(512, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 23)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "="
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Visible = False
        '
        'cboCombo10
        '
        Me.cboCombo10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo10.Enabled = False
        Me.cboCombo10.ItemHeight = 13
        Me.cboCombo10.Location = New System.Drawing.Point(536, 227)
        Me.cboCombo10.Name = "cboCombo10"
        Me.cboCombo10.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo10.TabIndex = 81
        Me.cboCombo10.Visible = False
        '
        'cboCombo11
        '
        Me.cboCombo11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo11.Enabled = False
        Me.cboCombo11.ItemHeight = 13
        Me.cboCombo11.Location = New System.Drawing.Point(352, 251)
        Me.cboCombo11.Name = "cboCombo11"
        Me.cboCombo11.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo11.TabIndex = 85
        Me.cboCombo11.Visible = False
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(512, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 23)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "="
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'cboCombo12
        '
        Me.cboCombo12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCombo12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCombo12.Enabled = False
        Me.cboCombo12.ItemHeight = 13
        Me.cboCombo12.Location = New System.Drawing.Point(536, 251)
        Me.cboCombo12.Name = "cboCombo12"
        Me.cboCombo12.Size = New System.Drawing.Size(152, 21)
        Me.cboCombo12.TabIndex = 84
        Me.cboCombo12.Visible = False
        '
        'SelectDataColumns2
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(714, 447)
        Me.Controls.Add(Me.cboCombo11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboCombo12)
        Me.Controls.Add(Me.cboCombo9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboCombo10)
        Me.Controls.Add(Me.cboCombo7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboCombo8)
        Me.Controls.Add(Me.cboCombo5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboCombo6)
        Me.Controls.Add(Me.cboCombo3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboCombo4)
        Me.Controls.Add(Me.btnTestRS)
        Me.Controls.Add(Me.btnAddRS)
        Me.Controls.Add(Me.txtJoinRS)
        Me.Controls.Add(Me.txtSend)
        Me.Controls.Add(Me.txtReceive)
        Me.Controls.Add(Me.txtDelimiter)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboCombo1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboCombo2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.lvwDataColumns)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SelectDataColumns2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Data Columns"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
