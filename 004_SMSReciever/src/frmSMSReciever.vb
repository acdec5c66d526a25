Option Compare Text

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports SMS_COMAPILib
Imports System.Text
Imports Scripting
Imports mRegEx = System.Text.RegularExpressions
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Timers
Imports Registration

Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these controls are declared WithEvents, any method in this partial class can bind to
    ''' their events with a Handles clause. Assigning a new control to one of these fields moves
    ''' those handlers to the new instance. Friend makes them reachable from any code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnDataRS As System.Windows.Forms.Button
    Friend WithEvents btnPhoneNumbers As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A NotifyIcon stays in the notification area until Visible is set to False or it is disposed.
    ''' If it is left visible when the program exits, the icon can linger until the mouse passes
    ''' over it.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    ''' <summary>
    ''' SelectedIndexChanged on a ComboBox is raised both by user picks and by code that sets
    ''' SelectedIndex. SelectedIndex is -1 while nothing is selected, so handlers must allow for
    ''' that value.
    ''' </summary>
    Friend WithEvents cboConnectionMode As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pboConn As System.Windows.Forms.PictureBox
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents btnSMSlog As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckedChanged also fires when code sets Checked. Handlers cannot tell a user click from a
    ''' programmatic change.
    ''' </summary>
    Friend WithEvents chkWorkAsServer As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents chkAuthorizationRequired As System.Windows.Forms.CheckBox
    Friend WithEvents btnImportExport As System.Windows.Forms.Button
    ''' <summary>
    ''' NumericUpDown keeps Value as a Decimal between Minimum and Maximum. Setting Value outside
    ''' that range in code throws ArgumentOutOfRangeException rather than clamping it.
    ''' </summary>
    Friend WithEvents numValidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboConn1WorkAs As System.Windows.Forms.ComboBox
    Friend WithEvents cboConn2WorkAs As System.Windows.Forms.ComboBox
    Friend WithEvents pboConn2 As System.Windows.Forms.PictureBox
    Friend WithEvents cboConnectionMode2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxConn1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxConn2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDataOptions As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer only raises Tick while Enabled is True. Its handler runs on the
    ''' message loop, so a long handler freezes the window until it returns.
    ''' </summary>
    Friend WithEvents tNotSentSms As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSmsStatus As System.Windows.Forms.GroupBox
    Friend WithEvents chkSmsParking As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lvwAppMessages As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvwInfoMonitor As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvwServerMonitor As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbpParked As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' This panel and the controls through pboATSignal2 mirror the panATcomm set below, giving each
    ''' connection its own indicators.
    ''' </summary>
    Friend WithEvents panATcomm2 As System.Windows.Forms.Panel
    Friend WithEvents lblAtBattery2 As System.Windows.Forms.Label
    Friend WithEvents pboAtBatteryLevel2 As System.Windows.Forms.PictureBox
    Friend WithEvents pboAtPhonePic2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAtSignal2 As System.Windows.Forms.Label
    Friend WithEvents LinklblAtReadInfo2 As System.Windows.Forms.LinkLabel
    Friend WithEvents pboATSignal2 As System.Windows.Forms.PictureBox
    Friend WithEvents panATcomm As System.Windows.Forms.Panel
    Friend WithEvents lblAtBattery As System.Windows.Forms.Label
    Friend WithEvents pboAtBatteryLevel As System.Windows.Forms.PictureBox
    Friend WithEvents pboAtPhonePic As System.Windows.Forms.PictureBox
    Friend WithEvents lblAtSignal As System.Windows.Forms.Label
    Friend WithEvents LinklblAtReadInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents pboATSignal As System.Windows.Forms.PictureBox
    Friend WithEvents pboConnType2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageListConnType As System.Windows.Forms.ImageList
    Friend WithEvents pboConnType As System.Windows.Forms.PictureBox
    Friend WithEvents cboPort1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPort2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboServerName As System.Windows.Forms.ComboBox
    Friend WithEvents cboServerName2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPop3ServerName As System.Windows.Forms.ComboBox
    Friend WithEvents panSMSCroute As System.Windows.Forms.Panel
    ''' <summary>
    ''' The Value of this NumericUpDown follows the same Minimum and Maximum rule as numValidity.
    ''' </summary>
    Friend WithEvents nudSMSCRoutoType As System.Windows.Forms.NumericUpDown
    Friend WithEvents panSMSCnet2sms As System.Windows.Forms.Panel
    Friend WithEvents LinklblNet2SmscCheckMsg As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMsgID As System.Windows.Forms.Label
    Friend WithEvents txtNet2SmscMsgID As System.Windows.Forms.TextBox
    Friend WithEvents panHttpPost As System.Windows.Forms.Panel
    Friend WithEvents txtHttpPostAddress As System.Windows.Forms.TextBox
    Friend WithEvents tClicatellPing As System.Windows.Forms.Timer
    Friend WithEvents cboMailSmtpServer As System.Windows.Forms.ComboBox
#End Region

    ''' <summary>
    ''' The Global prefix makes Net.Mail resolve from the root namespace. Without it, Net.Mail could
    ''' bind to System.Net.Mail through Imports System, or to a name nested under SMSReciever.
    ''' </summary>
    Private eMailReceive As Global.Net.Mail.Pop3Client

    ''' <summary>
    ''' Option Compare Text, set at the top of this file, makes the = and &lt;&gt; string
    ''' comparisons in it case-insensitive. A String field starts as Nothing, and VB's = treats
    ''' Nothing as equal to "".
    ''' </summary>
    Dim SessionID As String
    ''' <summary>
    ''' Both balance integers start at 0. Any comparison of them made before a balance is first
    ''' stored therefore sees equal values.
    ''' </summary>
    Dim intSmscNewBalance As Integer ' SMSC Net2SMS balance
    Dim intSmscOldBalance As Integer
    Dim strSmscBalance As String


    ''' <summary>
    ''' sqlConn2 has no New, so it stays Nothing until assigned. Its ConnectionString must be set
    ''' before Open, and it must be closed or disposed to release the connection.
    ''' </summary>
    Dim strConn2 As String
    Dim sqlConn2 As System.Data.OleDb.OleDbConnection

    ''' <summary>
    ''' Every Boolean field here starts False until assigned.
    ''' </summary>
    Private boolMoveToTray As Boolean

    ''' <summary>
    ''' The user name and password are kept as plain String fields on the form for as long as it
    ''' exists.
    ''' </summary>
    Private boolPasswordProtected As Boolean
    Private strPassUserName As String
    Private strPassPassword As String

    Private boolUserEnabled As Boolean

    ''' <summary>
    ''' Nothing ties this flag to any timer's Enabled property. Code that starts or stops a timer
    ''' has to update the flag itself to keep the two in step.
    ''' </summary>
    Private boolTimerEnabled As Boolean

    ''' <summary>
    ''' A Double field starts at 0 until first assigned.
    ''' </summary>
    Dim TimeOld As Double
    ''' <summary>
    ''' Both fields use types nested in this class and have no initializer. They hold their type's
    ''' default until code assigns them.
    ''' </summary>
    Private sStatusSMS As frmSMSReciever.StatusSMS
    Private sMsgInfoText As frmSMSReciever.MsgInfoText

    'Declaration of pop3Email Server Arrays
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set. Handlers that touch controls or list views must marshal back to the UI thread first.
    ''' The tNotSentSms, tSmsTimer and tClicatellPing timers are Windows Forms timers and tick on
    ''' the UI thread instead.
    ''' </summary>
    Dim tMailCheck As System.Timers.Timer


End Class
