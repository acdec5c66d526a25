' Declares the controls and data-access fields of an options window whose pages cover reply texts,
' window titles and a logo, startup and tray behaviour, mail ports with SSL, credit cost and
' currency, and serial-port and modem settings for two separate connections. Most controls for the
' second connection repeat those of the first with a "2" suffix. Two connection objects, a DataSet
' with an OleDb adapter, and an OleDb connection are all created as field initializers. These run
' in declaration order when the constructor starts, so they exist before InitializeComponent
' builds the controls.
#Region " Imports"
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms

Imports ClassLibrary1

#End Region

Partial Public Class frmDataOptions
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the form; the control fields declared below stay Nothing until InitializeComponent
    ''' assigns them.
    ''' </summary>
    Public Sub New()
        ' The base constructor runs first, then VB runs every field initializer in this class, and
        ' only then InitializeComponent, so sqlConn and the other data fields are ready before any
        ' control exists.
        MyBase.new()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only for an explicit Dispose or Close; when called from a finalizer,
        ' other managed objects may already be gone, so the container is left alone.
        If disposing Then
            ' The components container is Nothing when no component needing it was added, so the
            ' check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base Form always releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach through Handles clauses; swapping one of these fields
    ''' for a new control moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAuthorizationFailure As System.Windows.Forms.TextBox
    Friend WithEvents txtDataNotFound As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkConnectConn1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConnectConn2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoveToTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkPassProtection As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnDefaultDatabase As System.Windows.Forms.Button
    Friend WithEvents btnStartWizard As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkReadPhoneSms As System.Windows.Forms.CheckBox
    Friend WithEvents LinklblCompactRepair As System.Windows.Forms.LinkLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents nudMailTimerCheck As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents linklblInetDefault As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtIntPhoneCode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNoCreditsLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtUserNotRegistered As System.Windows.Forms.TextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nudCreditCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTitleMain As System.Windows.Forms.TextBox
    Friend WithEvents txtTitleRS As System.Windows.Forms.TextBox
    Friend WithEvents txtTitlePN As System.Windows.Forms.TextBox
    Friend WithEvents txtTitleCharts As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTitleLog As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnSetLogo As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblLogoName As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chkMailForwarding As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These five combos hold the serial line parameters (baud rate, data bits, parity, stop bits,
    ''' flow control) for the first connection; cboBaudRate2 to cboFlowControl2 below hold the same
    ''' set for the second.
    ''' </summary>
    Friend WithEvents cboFlowControl As System.Windows.Forms.ComboBox
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents cboDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' One instance of each connection class is created with the form and lives as long as it does;
    ''' they are plain fields, not WithEvents, so no Handles clause can attach to their events.
    ''' </summary>
    Private Connection1 As New clsConnection1
    Private Connection2 As New clsConnection2
    Friend WithEvents linklblConn1ModemDefault As System.Windows.Forms.LinkLabel
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' Known-modem presets for the first connection; cboKnownModemsSet2 is its counterpart for the
    ''' second, alongside txtPIN2, txtModemInitString2 and the timeout controls ending in 2.
    ''' </summary>
    Friend WithEvents cboKnownModemsSet As System.Windows.Forms.ComboBox
    Friend WithEvents cboKnownModemsSet2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtPIN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents linklblConn1ModemDefault2 As System.Windows.Forms.LinkLabel
    Friend WithEvents cboFlowControl2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboStopBits2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboParity2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDataBits2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBaudRate2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' Timeouts and delays are NumericUpDown controls, so whatever reads them gets a Decimal
    ''' clamped to each control's Minimum and Maximum rather than free text.
    ''' </summary>
    Friend WithEvents nudTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSendDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudModemConnTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents nudModemConnTimer2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents nudTimeout2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSendDelay2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudModemReadTimeout2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents nudModemReadTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtModemInitString As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtModemInitString2 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cboMsgMemory As System.Windows.Forms.ComboBox
    Friend WithEvents chkModemAutoDelNewMsg As System.Windows.Forms.CheckBox
    Friend WithEvents btnStartImportWiz As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents chkMailSSL As System.Windows.Forms.CheckBox
    Friend WithEvents nudMailPop3Port As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkMailSSL2 As System.Windows.Forms.CheckBox
    Friend WithEvents nudMailSmtpPort As System.Windows.Forms.NumericUpDown
#End Region

    ''' <summary>
    ''' Created together with the form, before the constructor body runs, so it can be used from
    ''' Load onwards.
    ''' </summary>
    Private DatabaseConnection As New DatabaseConnection
    ''' <summary>
    ''' Starts as an empty DataSet with no tables; a table appears only after something fills it.
    ''' </summary>
    Private dsLogo As New DataSet
    ''' <summary>
    ''' The adapter is created with no select command and no connection, so it cannot fill dsLogo
    ''' until both are assigned.
    ''' </summary>
    Private adapterLogo As New OleDbDataAdapter
    ''' <summary>
    ''' Set to the folder of the running executable, not the current working directory, so the
    ''' database path below does not move when the process changes directory.
    ''' </summary>
    Private strAppPath As String = Application.StartupPath
    ''' <summary>
    ''' Depends on strAppPath being declared above it; field initializers run in order, and if it
    ''' were moved below, strAppPath would still be Nothing and the path would start with
    ''' "\Database.mdb". The string selects the Jet 4.0 OLE DB provider and names Database.mdb in
    ''' the startup folder, with a database password and read-write mode.
    ''' </summary>
    Private strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Mode=ReadWrite"
    ''' <summary>
    ''' Constructing the OleDbConnection only stores strConn; no file is opened until Open is
    ''' called, so a missing or locked Database.mdb surfaces there, not here.
    ''' </summary>
    Private sqlConn As New OleDbConnection(strConn)

End Class
