Partial Class frmDataOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtMailFrom As TextBox
    Public WithEvents txtMailSubject As TextBox
    Public WithEvents lblMailSubject As Label
    Public WithEvents lblMailFrom As Label
    Friend WithEvents txtMailForwardAddress As System.Windows.Forms.TextBox
End Class
