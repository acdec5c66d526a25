Option Strict Off
Option Explicit On


Imports Scripting.Dictionary
Imports mCore
Imports SMS_COMAPILib

Imports System.DateTime
Imports System.Windows.Forms.DialogResult
Imports System.Data.OleDb

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing


Partial Public Class frmSMSReciever
	Inherits System.Windows.Forms.Form


	Dim Connection1 As New clsConnection1
	Dim Connection2 As New clsConnection2
    Dim SMS As New clsSMS
    Dim WithEvents DatabaseConnection As New DatabaseConnection

	Dim objATmodem2 As New mCore.SMS
    Dim oSMSC As New SMS_COMAPILib.SMSClass
    Dim eMailSend As New System.Net.Mail.MailMessage

	Dim dsSMSRS, dsTelNo, dsSMS2Meny, dsAdminCtrl, dsUserCtrl, dsSmsTimer As New DataSet

	Dim adapterSMSRS, adapterTelNo, adapterSMS2Meny, adapterAdminCtrl, adapterUserCtrl, adapterSmsTimer As New OleDbDataAdapter

	Dim strAppPath As String = Application.StartupPath
	Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=<db-password>;Mode=ReadWrite"
	Dim sqlConn As New OleDbConnection(strConn)

	Dim strConnT As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=<db-password>;Mode=ReadWrite"
	Dim sqlConnT As New OleDbConnection(strConnT)


    Dim boolInfoReceived As Boolean = False

	Dim boolAdminEnabled As Boolean = False
	Dim alAdminPhones As New ArrayList


    Dim NotSentSmsArray As New ArrayList

	Dim pop3ServerUNs As New ArrayList
	Dim smtpEmailAdrs As New ArrayList


	Dim boolRegd As Boolean = False

    Dim Reg As New Registration.Registration("<registration-app-id>")

    Dim alAdminsNumbers As New ArrayList

#Region "Windows Form Designer generated code "
	Public Sub New() 
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtTekst As System.Windows.Forms.TextBox
	Public WithEvents txtOtherEndAddress As System.Windows.Forms.TextBox
	Public WithEvents txtSCAddress As System.Windows.Forms.TextBox
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents btnSendSMS As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents btnDisconnect As System.Windows.Forms.Button
	Public WithEvents btnConnect As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents btnSendSMS2Meny As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents btnDisconnect2 As System.Windows.Forms.Button
    Public WithEvents btnConnect2 As System.Windows.Forms.Button
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtAccount As System.Windows.Forms.TextBox
    Public WithEvents lblAccount As System.Windows.Forms.Label
    Public WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents lblPassword As System.Windows.Forms.Label
    Public WithEvents txtFrom As System.Windows.Forms.TextBox
    Public WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents txtApiId As System.Windows.Forms.TextBox
    Public WithEvents lblApiId As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
#End Region

End Class
