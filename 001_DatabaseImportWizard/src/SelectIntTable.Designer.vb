Partial Public Class SelectIntTable
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents rbPhoneBook As System.Windows.Forms.RadioButton
    Friend WithEvents rbReceiveSend As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectIntTable))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.rbPhoneBook = New System.Windows.Forms.RadioButton
        Me.rbReceiveSend = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.BackgroundImage = CType(resources.GetObject("btnBack.BackgroundImage"), System.Drawing.Image)
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBack.Location = New System.Drawing.Point(189, 264)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 8
        Me.btnBack.Text = "< Back"
        '
        'btnCancel
        '
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(352, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Exit wizard")
        '
        'btnNext
        '
        Me.btnNext.BackgroundImage = CType(resources.GetObject("btnNext.BackgroundImage"), System.Drawing.Image)
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNext.Location = New System.Drawing.Point(264, 264)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Text = "Next >"
        '
        'rbPhoneBook
        '
        Me.rbPhoneBook.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbPhoneBook.Checked = True
        Me.rbPhoneBook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPhoneBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.rbPhoneBook.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbPhoneBook.Location = New System.Drawing.Point(136, 64)
        Me.rbPhoneBook.Name = "rbPhoneBook"
        Me.rbPhoneBook.Size = New System.Drawing.Size(176, 32)
        Me.rbPhoneBook.TabIndex = 9
        Me.rbPhoneBook.TabStop = True
        Me.rbPhoneBook.Text = "Phone book"
        Me.rbPhoneBook.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbReceiveSend
        '
        Me.rbReceiveSend.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbReceiveSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbReceiveSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.rbReceiveSend.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbReceiveSend.Location = New System.Drawing.Point(136, 120)
        Me.rbReceiveSend.Name = "rbReceiveSend"
        Me.rbReceiveSend.Size = New System.Drawing.Size(176, 32)
        Me.rbReceiveSend.TabIndex = 10
        Me.rbReceiveSend.Text = "Receive/Send"
        Me.rbReceiveSend.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SelectIntTable
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(448, 301)
        Me.Controls.Add(Me.rbReceiveSend)
        Me.Controls.Add(Me.rbPhoneBook)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SelectIntTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select internal table"
        Me.ResumeLayout(False)

    End Sub

End Class
