Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Public fields can be reached from outside the assembly, so renaming or removing one changes
    ''' the form's public surface. Friend fields stay inside the assembly.
    ''' </summary>
    Public WithEvents lblAtName2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each field is declared WithEvents, so any handler that names it in a Handles clause is
    ''' detached from the old control and attached to the new one whenever the field is assigned.
    ''' </summary>
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents lblAtModel2 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' These labels mirror lblAtName2 and lblAtModel2 above; each field holds only a reference to a
    ''' control and stays Nothing until something assigns it.
    ''' </summary>
    Public WithEvents lblAtName As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblAtModel As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' Reading Text from these boxes before the fields are assigned raises a
    ''' NullReferenceException.
    ''' </summary>
    Public WithEvents txtRouteUser As System.Windows.Forms.TextBox
    Public WithEvents txtRoutePass As System.Windows.Forms.TextBox
    Public WithEvents txtRouteFrom As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Net2Sms boxes form a User, Pass and From trio parallel to the Route boxes; only their
    ''' names tie the three together.
    ''' </summary>
    Public WithEvents txtNet2SmsUser As System.Windows.Forms.TextBox
    Public WithEvents txtNet2SmsPass As System.Windows.Forms.TextBox
    Public WithEvents txtNet2SmsFrom As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' The SMTP fields form a pair with no From counterpart, unlike the two trios above.
    ''' </summary>
    Public WithEvents txtSmtpUserName As System.Windows.Forms.TextBox
    Public WithEvents txtSmtpPassword As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label

#End Region

End Class
