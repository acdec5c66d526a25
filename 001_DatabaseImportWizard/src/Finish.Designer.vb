Partial Class Finish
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
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtPNConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents chkPNConnString As System.Windows.Forms.CheckBox
    Friend WithEvents btnAcceptPN As System.Windows.Forms.Button
    Friend WithEvents btnAcceptRS As System.Windows.Forms.Button
    Friend WithEvents chkRSConnString As System.Windows.Forms.CheckBox
    Friend WithEvents txtRSConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pbRS As System.Windows.Forms.ProgressBar
    Friend WithEvents pbPN As System.Windows.Forms.ProgressBar
    Friend WithEvents btnWrittePN As System.Windows.Forms.Button
    Friend WithEvents btnWritteRS As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Finish))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPNConnectionString = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkPNConnString = New System.Windows.Forms.CheckBox()
        Me.btnAcceptPN = New System.Windows.Forms.Button()
        Me.btnAcceptRS = New System.Windows.Forms.Button()
        Me.chkRSConnString = New System.Windows.Forms.CheckBox()
        Me.txtRSConnectionString = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pbRS = New System.Windows.Forms.ProgressBar()
        Me.pbPN = New System.Windows.Forms.ProgressBar()
        Me.btnWrittePN = New System.Windows.Forms.Button()
        Me.btnWritteRS = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.BackgroundImage = CType(resources.GetObject("btnBack.BackgroundImage"), System.Drawing.Image)
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBack.Location = New System.Drawing.Point(272, 280)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 18
        Me.btnBack.Text = "< Back"
        '
        'btnFinish
        '
        Me.btnFinish.BackgroundImage = CType(resources.GetObject("btnFinish.BackgroundImage"), System.Drawing.Image)
        Me.btnFinish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinish.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFinish.Location = New System.Drawing.Point(352, 280)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 16
        Me.btnFinish.Text = "Finish"
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Phonebook Connection string:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPNConnectionString
        '
        Me.txtPNConnectionString.Enabled = False
        Me.txtPNConnectionString.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPNConnectionString.Location = New System.Drawing.Point(8, 24)
        Me.txtPNConnectionString.Multiline = True
        Me.txtPNConnectionString.Name = "txtPNConnectionString"
        Me.txtPNConnectionString.Size = New System.Drawing.Size(424, 80)
        Me.txtPNConnectionString.TabIndex = 20
        '
        'chkPNConnString
        '
        Me.chkPNConnString.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPNConnString.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkPNConnString.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkPNConnString.Location = New System.Drawing.Point(344, 8)
        Me.chkPNConnString.Name = "chkPNConnString"
        Me.chkPNConnString.Size = New System.Drawing.Size(88, 16)
        Me.chkPNConnString.TabIndex = 22
        Me.chkPNConnString.Text = "Change text"
        Me.chkPNConnString.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkPNConnString, "It is NOT recommended that you change this text!")
        '
        'btnAcceptPN
        '
        Me.btnAcceptPN.BackgroundImage = CType(resources.GetObject("btnAcceptPN.BackgroundImage"), System.Drawing.Image)
        Me.btnAcceptPN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcceptPN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAcceptPN.Location = New System.Drawing.Point(8, 112)
        Me.btnAcceptPN.Name = "btnAcceptPN"
        Me.btnAcceptPN.Size = New System.Drawing.Size(75, 23)
        Me.btnAcceptPN.TabIndex = 23
        Me.btnAcceptPN.Text = "Import"
        '
        'btnAcceptRS
        '
        Me.btnAcceptRS.BackgroundImage = CType(resources.GetObject("btnAcceptRS.BackgroundImage"), System.Drawing.Image)
        Me.btnAcceptRS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcceptRS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAcceptRS.Location = New System.Drawing.Point(8, 248)
        Me.btnAcceptRS.Name = "btnAcceptRS"
        Me.btnAcceptRS.Size = New System.Drawing.Size(75, 23)
        Me.btnAcceptRS.TabIndex = 27
        Me.btnAcceptRS.Text = "Import"
        '
        'chkRSConnString
        '
        Me.chkRSConnString.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRSConnString.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkRSConnString.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkRSConnString.Location = New System.Drawing.Point(344, 144)
        Me.chkRSConnString.Name = "chkRSConnString"
        Me.chkRSConnString.Size = New System.Drawing.Size(88, 16)
        Me.chkRSConnString.TabIndex = 26
        Me.chkRSConnString.Text = "Change text"
        Me.chkRSConnString.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkRSConnString, "It is NOT recommended that you change this text!")
        '
        'txtRSConnectionString
        '
        Me.txtRSConnectionString.Enabled = False
        Me.txtRSConnectionString.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtRSConnectionString.Location = New System.Drawing.Point(8, 160)
        Me.txtRSConnectionString.Multiline = True
        Me.txtRSConnectionString.Name = "txtRSConnectionString"
        Me.txtRSConnectionString.Size = New System.Drawing.Size(424, 80)
        Me.txtRSConnectionString.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(11, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Receive/Send Connection string:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbRS
        '
        Me.pbRS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbRS.Location = New System.Drawing.Point(8, 240)
        Me.pbRS.Name = "pbRS"
        Me.pbRS.Size = New System.Drawing.Size(424, 8)
        Me.pbRS.Step = 1
        Me.pbRS.TabIndex = 28
        Me.pbRS.Visible = False
        '
        'pbPN
        '
        Me.pbPN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbPN.Location = New System.Drawing.Point(8, 104)
        Me.pbPN.Name = "pbPN"
        Me.pbPN.Size = New System.Drawing.Size(424, 8)
        Me.pbPN.Step = 1
        Me.pbPN.TabIndex = 29
        Me.pbPN.Visible = False
        '
        'btnWrittePN
        '
        Me.btnWrittePN.BackgroundImage = CType(resources.GetObject("btnWrittePN.BackgroundImage"), System.Drawing.Image)
        Me.btnWrittePN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWrittePN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnWrittePN.Location = New System.Drawing.Point(88, 112)
        Me.btnWrittePN.Name = "btnWrittePN"
        Me.btnWrittePN.Size = New System.Drawing.Size(75, 23)
        Me.btnWrittePN.TabIndex = 30
        Me.btnWrittePN.Text = "Writte string"
        '
        'btnWritteRS
        '
        Me.btnWritteRS.BackgroundImage = CType(resources.GetObject("btnWritteRS.BackgroundImage"), System.Drawing.Image)
        Me.btnWritteRS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWritteRS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnWritteRS.Location = New System.Drawing.Point(88, 248)
        Me.btnWritteRS.Name = "btnWritteRS"
        Me.btnWritteRS.Size = New System.Drawing.Size(75, 23)
        Me.btnWritteRS.TabIndex = 31
        Me.btnWritteRS.Text = "Writte string"
        '
        'Finish
        '
        Me.AcceptButton = Me.btnFinish
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(442, 311)
        Me.Controls.Add(Me.btnWritteRS)
        Me.Controls.Add(Me.btnWrittePN)
        Me.Controls.Add(Me.pbPN)
        Me.Controls.Add(Me.pbRS)
        Me.Controls.Add(Me.btnAcceptRS)
        Me.Controls.Add(Me.chkRSConnString)
        Me.Controls.Add(Me.txtRSConnectionString)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnAcceptPN)
        Me.Controls.Add(Me.chkPNConnString)
        Me.Controls.Add(Me.txtPNConnectionString)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnFinish)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MaximizeBox = False
        Me.Name = "Finish"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Finish"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
