Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.Data.OleDb

Partial Public Class frmDataOptions
	Inherits System.Windows.Forms.Form
	'///////////////////////////////////////////////////////////////////////////////////////
	'' FUNCTIONS AND SUBS FOR READING AND WRITTING TO REGISTRY.
	'///////////////////////////////////////////////////////////////////////////////////////
	
	' SUMMARY HERE
	' ---------------
	'
	' REGISTRY PATH FOR APPLICATION
	' WritteRegAutoStart        ---- Software\Microsoft\Windows\CurrentVersion\Run    (Value=MarketSMS)
	' WritteRegMoveToTray       ---- Software\LansaVik Co\MarketSMS\Options
	' WritteRegPassProtection   ---- Software\Microsoft\.NETFramework\PP
	' WritteRegReportsTitles    ---- Software\LansaVik Co\MarketSMS\Reports
	' WritteRegStandardInfoSMS  ---- Software\LansaVik Co\MarketSMS\Options\InfoSMS
	

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'" CONTAINER SUBS, FOR BULK WRITE AND READ REGISTRY OPERATIONS ------------------
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub ReadAllRegValues()
		' Each reader below opens its own key and catches its own failures, falling back to a
		' default, so a missing or unreadable value affects only its own controls and does not
		' stop the readers after it.
		ReadRegAutoStart()
		ReadRegPassProtection()
		ReadRegMoveToTray()
		ReadReadSmsPhoneMemory()
		ReadInternationalPhoneCode()
		ReadRegStandardInfoSMS()
		ReadCurrencySymbol()
		ReadCreditCost()
		ReadRegReportsTitles()
	End Sub
	
	''' <summary>
	''' The writers open keys under HKEY_LOCAL_MACHINE with CreateSubKey and have no handler of
	''' their own. The first write that throws (for example when the process cannot write to that
	''' hive) ends this sub, and SaveData's On Error Resume Next then resumes after its call. Values
	''' earlier in this list are already saved and later ones are left unwritten.
	''' </summary>
	Private Sub WritteAllRegValues()
		' ---------- for MARKET SMS AUTO STARTUP ----------------------------
		If chkAutoStart.Checked = True Then
			' The checkbox alone decides the startup entry: checked adds or overwrites the value,
			' unchecked removes it. ReadRegAutoStart later infers the checkbox state from whether
			' that value exists.
			WritteRegAutoStart()
		Else
			DeleteRegAutoStart()
		End If
		' -------------------------------------------------------------------
		
		' ---------- for MOVE MARKET SMS TO TRAY WHEN START UP --------------
		WritteRegMoveToTray()
		' -------------------------------------------------------------------
		
		' ---------- for READ PHONE MEMORY SMS ------------------------------
		WritteReadSmsPhoneMemory()
		' -------------------------------------------------------------------
		
		' ---------- for INTERNATIONAL PHONE CODE ----------------------------
		WritteInternationalPhoneCode()
		' -------------------------------------------------------------------
		
		' ---------- for PASSWORD PROTECTION -------------------------------
		If chkPassProtection.Checked = True Then
			' Protection is stored only when both fields are filled. If either is empty the user
			' is told and any previously stored pair is removed too, so an incomplete entry turns
			' protection off rather than keeping the old credentials.
			If txtUserName.Text = "" Or txtPassword.Text = "" Then
				MsgBox("Input all needed informations!" & vbNewLine & "Application remaines unprotected!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Password protection failure")
				DeleteRegPassProtection()
			Else
				WritteRegPassProtection()
			End If
		Else
			DeleteRegPassProtection()
		End If
		' ------------------------------------------------------------------
		
		' ---------- for STANDARD INFORMATION SMS --------------------------
		WritteRegStandardInfoSMS()
		' Currency and credit cost go to the Options key, not the InfoSMS key, even though they
		' are grouped here with the standard messages.
		WritteCurrencySymbol()
		WritteCreditCost()
		' ------------------------------------------------------------------
		
		' ---------- for REPORTS TITLES ------------------------------------
		WritteRegReportsTitles()
		' ------------------------------------------------------------------
	End Sub
	
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'" SUBS FOR REGISTRY STANDARD INFO SMS
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub WritteRegStandardInfoSMS()
		' CreateSubKey opens the key for writing and creates every missing part of the path, so
		' the first save on a machine needs no setup. The four value names below must match the
		' ones ReadRegStandardInfoSMS looks for.
		Dim regInfoSms As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")
		
		regInfoSms.SetValue("Data Not found", txtDataNotFound.Text)
		regInfoSms.SetValue("Authorization failure", txtAuthorizationFailure.Text)
		regInfoSms.SetValue("No credits left", txtNoCreditsLeft.Text)
		regInfoSms.SetValue("User not registered", txtUserNotRegistered.Text)
		regInfoSms.Close()
	End Sub
	
	''' <summary>
	''' Each of the four messages is read in its own Try with its own key handle, so one failure
	''' resets only that one text box. When the key is missing, OpenSubKey returns Nothing, the
	''' following GetValue throws, and the Catch applies the same default as an empty value.
	''' </summary>
	Private Sub ReadRegStandardInfoSMS()
		Dim regInfoSms As RegistryKey = Registry.LocalMachine
		Dim regAuthFailure As RegistryKey = Registry.LocalMachine
		Dim regNoCreditsLeft As RegistryKey = Registry.LocalMachine
		Dim regUserNotRegistered As RegistryKey = Registry.LocalMachine
		Dim valInfoSms, valAuthFailure, valNoCreditsLeft, valUserNotRegistered As Object
		
		Try
			regInfoSms = regInfoSms.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")
			valInfoSms = regInfoSms.GetValue("Data Not found")
			regInfoSms.Close()
			' With Option Strict Off, a missing value (Nothing) compares equal to "". A missing
			' and an empty stored message both show the built-in text, e.g. nothing stored gives
			' "Data Not found!".
			If valInfoSms <> "" Then
				txtDataNotFound.Text = CStr(valInfoSms)
			Else
				txtDataNotFound.Text = "Data Not found!"
			End If
		Catch
			txtDataNotFound.Text = "Data Not found!"
		End Try
		
		Try
			regAuthFailure = regAuthFailure.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")
			valAuthFailure = regAuthFailure.GetValue("Authorization failure")
			regAuthFailure.Close()
			If valAuthFailure <> "" Then
				txtAuthorizationFailure.Text = CStr(valAuthFailure)
			Else
				txtAuthorizationFailure.Text = "Authorization failure!"
			End If
		Catch
			txtAuthorizationFailure.Text = "Authorization failure!"
		End Try
		
		Try
			regNoCreditsLeft = regNoCreditsLeft.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")
			valNoCreditsLeft = regNoCreditsLeft.GetValue("No credits left")
			regNoCreditsLeft.Close()
			If valNoCreditsLeft <> "" Then
				txtNoCreditsLeft.Text = CStr(valNoCreditsLeft)
			Else
				txtNoCreditsLeft.Text = "No credits left!"
			End If
		Catch
			txtNoCreditsLeft.Text = "No credits left!"
		End Try
		
		Try
			regUserNotRegistered = regUserNotRegistered.OpenSubKey("Software\LansaVik Co\MarketSMS\Options\InfoSMS")
			valUserNotRegistered = regUserNotRegistered.GetValue("User not registered")
			regUserNotRegistered.Close()
			If valUserNotRegistered <> "" Then
				txtUserNotRegistered.Text = CStr(valUserNotRegistered)
			Else
				txtUserNotRegistered.Text = "User not registered!"
			End If
		Catch
			txtUserNotRegistered.Text = "User not registered!"
		End Try
	End Sub
	
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'" SUBS FOR REGISTRY OPERATIONS CONCERNING MARKET SMS AUTO STARTUP
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub WritteRegAutoStart()
		' Values under this Run key are launched by Windows at logon, for every user since the key
		' is in HKEY_LOCAL_MACHINE. The stored command is strAppPath with the executable file name
		' appended, and an existing value is overwritten.
		Dim regAutoStart As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
		
		regAutoStart.SetValue("MarketSMS", strAppPath & "\Market SMS.exe")
		regAutoStart.Close()
	End Sub
	
	Private Sub DeleteRegAutoStart()
		Try
			' The key is opened writable (second argument True) because DeleteValue needs write
			' access. DeleteValue throws when the value is absent, and OpenSubKey returns Nothing
			' when the key is absent; the empty Catch turns both into a no-op, so unchecking an
			' already missing entry is harmless.
			Dim regAutoStart As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
			
			regAutoStart.DeleteValue("MarketSMS")
			regAutoStart.Close()
		Catch
		End Try
	End Sub
	
	''' <summary>
	''' The checkbox reflects only whether a non-empty startup value exists; it does not compare the
	''' stored path with the current location of the program.
	''' </summary>
	Private Sub ReadRegAutoStart()
		Dim regAutoStart As RegistryKey = Registry.LocalMachine
		Dim valAutoStart As Object
		
		Try
			regAutoStart = regAutoStart.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
			valAutoStart = regAutoStart.GetValue("MarketSMS")
			regAutoStart.Close()
			' A missing value compares equal to "" under Option Strict Off, so it unchecks the box
			' just like an empty one.
			If valAutoStart <> "" Then
				chkAutoStart.Checked = True
			Else
				chkAutoStart.Checked = False
			End If
		Catch
			chkAutoStart.Checked = False
		End Try
	End Sub
	
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'" SUBS FOR REGISTRY OPERATIONS CONCERNING MOVE TO TRAY WHEN APP STARTS
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub WritteRegMoveToTray()
		' RegistryKey.SetValue stores a Boolean as the text "True" or "False", which is why the
		' reader converts it back with CBool.
		Dim regMoveToTray As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
		
		regMoveToTray.SetValue("Auto move to tray", chkMoveToTray.Checked)
		regMoveToTray.Close()
	End Sub
	
	Private Sub ReadRegMoveToTray()
		Dim regMoveToTray As RegistryKey = Registry.LocalMachine
		Dim valMoveToTray As Object
		
		Try
			regMoveToTray = regMoveToTray.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
			valMoveToTray = regMoveToTray.GetValue("Auto move to tray")
			regMoveToTray.Close()
			' CBool turns the stored text "True" or "False" back into the flag and turns a missing
			' value (Nothing) into False. Text that is not a boolean makes CBool throw, which the
			' Catch also maps to False.
			chkMoveToTray.Checked = CBool(valMoveToTray)
		Catch
			chkMoveToTray.Checked = False
		End Try
	End Sub
	
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'" SUBS FOR REGISTRY OPERATIONS CONCERNING PASSWORD PROTECTION
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub WritteRegPassProtection()
		' The user name and password go into the values Mu and Mp. DeleteRegPassProtection and
		' ReadRegPassProtection use the same key and names, so all three must change together.
		Dim regPassProtection As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\.NETFramework\PP")
		
		regPassProtection.SetValue("Mu", txtUserName.Text)
		regPassProtection.SetValue("Mp", txtPassword.Text)
		regPassProtection.Close()
	End Sub
	
	''' <summary>
	''' The two deletions are in separate Try blocks, so a missing Mu (DeleteValue throws) does not
	''' prevent Mp from being removed, and vice versa.
	''' </summary>
	Private Sub DeleteRegPassProtection()
		Try
			Dim regPassProtection As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\.NETFramework\PP", True)
			regPassProtection.DeleteValue("Mu")
			regPassProtection.Close()
		Catch
		End Try
		
		Try
			Dim regPassProtection As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\.NETFramework\PP", True)
			regPassProtection.DeleteValue("Mp")
			regPassProtection.Close()
		Catch
		End Try
	End Sub
	
	''' <summary>
	''' The second block decides the final state. The checkbox ends up checked only when Mp holds a
	''' non-empty value, and a missing or empty Mp clears both text boxes, including a user name the
	''' first block may already have filled.
	''' </summary>
	Private Sub ReadRegPassProtection()
		Dim regPassProtection As RegistryKey = Registry.LocalMachine
		Dim regPPReadValue As RegistryKey = Registry.LocalMachine
		Dim valPassProtection, valPPReadValue As Object
		
		Try
			regPassProtection = regPassProtection.OpenSubKey("Software\Microsoft\.NETFramework\PP")
			valPassProtection = regPassProtection.GetValue("Mu")
			regPassProtection.Close()
			' Traced cases: Mu="admin" with Mp="" gives empty fields and an unchecked box. Mu
			' missing with Mp="x" gives an empty user name, the password filled and the box
			' checked, because the second block does not look at Mu.
			If valPassProtection <> "" Then
				txtUserName.Text = CStr(valPassProtection)
			Else
				txtUserName.Text = ""
				txtPassword.Text = ""
				chkPassProtection.Checked = False
			End If
		Catch 
			txtUserName.Text = ""
			txtPassword.Text = ""
			chkPassProtection.Checked = False
		End Try
		
		Try
			regPPReadValue = regPPReadValue.OpenSubKey("Software\Microsoft\.NETFramework\PP")
			valPPReadValue = regPPReadValue.GetValue("Mp")
			regPPReadValue.Close()
			If valPPReadValue <> "" Then
				txtPassword.Text = CStr(valPPReadValue)
				chkPassProtection.Checked = True
			Else
				txtUserName.Text = ""
				txtPassword.Text = ""
				chkPassProtection.Checked = False
			End If
		Catch 
			txtUserName.Text = ""
			txtPassword.Text = ""
			chkPassProtection.Checked = False
		End Try
	End Sub
	
	'///////////////////////////////////////////////////////////////////////////////////////////////
	'" SUBS FOR REGISTRY OPERATION CONCERNING READ SMS IN PHONE MEMORY.
	'///////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub ReadReadSmsPhoneMemory()
		' Unlike the message readers, this test only tells missing from present. The stored
		' "True"/"False" text is converted by CBool, and unconvertible text falls to the Catch and
		' unchecks the box.
		Dim keyRead As RegistryKey = Registry.LocalMachine
		Dim value As Object
		
		Try
			keyRead = keyRead.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
			value = keyRead.GetValue("ReadSmsPhoneMemory")
			keyRead.Close()
			If Not value Is Nothing Then
				chkReadPhoneSms.Checked = CBool(value)
			Else
				chkReadPhoneSms.Checked = False
			End If
		Catch
			chkReadPhoneSms.Checked = False
		End Try
	End Sub
	
	Private Sub WritteReadSmsPhoneMemory()
		Dim keyRead As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
		
		' Stored through SetValue as the text "True" or "False", the format ReadReadSmsPhoneMemory
		' converts with CBool.
		keyRead.SetValue("ReadSmsPhoneMemory", chkReadPhoneSms.Checked)
		keyRead.Close()
	End Sub
	
	
	'//////////////////////////////////////////////////////////////////////////////////////////////
	'" SUBS FOR REGISTRY OPERATION CONCERNING INTERNATIONAL PHONE CODE.
	'//////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub ReadInternationalPhoneCode()
		' A missing key or value leaves the field empty; there is no built-in default code.
		Dim keyRead As RegistryKey = Registry.LocalMachine
		Dim value As Object
		
		Try
			keyRead = keyRead.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
			value = keyRead.GetValue("InternationalPhoneCode")
			keyRead.Close()
			' Because the test is Is Nothing, an empty string saved earlier is shown as empty
			' rather than replaced.
			If Not value Is Nothing Then
				txtIntPhoneCode.Text = CStr(value)
			Else
				txtIntPhoneCode.Text = ""
			End If
		Catch
			txtIntPhoneCode.Text = ""
		End Try
	End Sub
	
	Private Sub WritteInternationalPhoneCode()
		Dim keyRead As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
		
		keyRead.SetValue("InternationalPhoneCode", txtIntPhoneCode.Text)
		keyRead.Close()
	End Sub
	
	'//////////////////////////////////////////////////////////////////////////////////////////////
	'" SUBS FOR REGISTRY OPERATION CONCERNING STANDARD CURRENCY SYMBOL.
	'//////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub ReadCurrencySymbol()
		Dim keyRead As RegistryKey = Registry.LocalMachine
		Dim value As Object
		
		Try
			keyRead = keyRead.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
			value = keyRead.GetValue("Currency symbol")
			keyRead.Close()
			' With the Is Nothing test, "EUR" appears only when the value was never written. If
			' the user clears the field and saves, "" is stored and the next load shows an empty
			' field, not "EUR".
			If Not value Is Nothing Then
				txtCurrency.Text = CStr(value)
			Else
				txtCurrency.Text = "EUR"
			End If
		Catch
			txtCurrency.Text = "EUR"
		End Try
	End Sub
	
	Private Sub WritteCurrencySymbol()
		Dim keyRead As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
		
		keyRead.SetValue("Currency symbol", txtCurrency.Text)
		keyRead.Close()
	End Sub
	
	'//////////////////////////////////////////////////////////////////////////////////////////////
	'" SUBS FOR REGISTRY OPERATION CONCERNING STANDARD CREDIT COST.
	'//////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub ReadCreditCost()
		' The decimal is stored as text, so CDec parses it back. A value outside the control's
		' Minimum/Maximum, or text that does not parse, throws, and the Catch sets 0.
		Dim keyRead As RegistryKey = Registry.LocalMachine
		Dim value As Object
		
		Try
			keyRead = keyRead.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
			value = keyRead.GetValue("Credit cost")
			keyRead.Close()
			
			If Not value Is Nothing Then
				nudCreditCost.Value = CDec(value)
			Else
				nudCreditCost.Value = 0
			End If
		Catch
			nudCreditCost.Value = 0
		End Try
	End Sub
	
	Private Sub WritteCreditCost()
		Dim keyRead As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
		
		' NumericUpDown.Value is a Decimal, which SetValue stores as its string form rather than
		' as a DWORD; ReadCreditCost relies on CDec to turn that text back into a number.
		keyRead.SetValue("Credit cost", nudCreditCost.Value)
		keyRead.Close()
	End Sub
	
	'////////////////////////////////////////////////////////////////////////////////////////
	'///// SUBS FOR REPORTS TITLES
	'////////////////////////////////////////////////////////////////////////////////////////
	Private Sub WritteRegReportsTitles()
		' The five value names here must match those in ReadRegReportsTitles, which supplies a
		' default for each one that is missing or empty.
		Dim regReportTitle As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Reports")
		
		regReportTitle.SetValue("Main title", txtTitleMain.Text)
		regReportTitle.SetValue("Receive Send title", txtTitleRS.Text)
		regReportTitle.SetValue("Phone book title", txtTitlePN.Text)
		regReportTitle.SetValue("SMS log title", txtTitleLog.Text)
		regReportTitle.SetValue("SMS log chart title", txtTitleCharts.Text)
		regReportTitle.Close()
	End Sub
	
	''' <summary>
	''' Each title has its own Try and its own default. Because the test is &lt;&gt; "", an empty
	''' stored title is replaced by its default on the next load, unlike the currency field.
	''' </summary>
	Private Sub ReadRegReportsTitles()
		Dim regReportTitleMain, regReportTitleRS, regReportTitlePN, regReportTitleLog, regReportTitleCharts As RegistryKey
		
		regReportTitleMain = Registry.LocalMachine
		regReportTitleRS = Registry.LocalMachine
		regReportTitlePN = Registry.LocalMachine
		regReportTitleLog = Registry.LocalMachine
		regReportTitleCharts = Registry.LocalMachine
		
		Dim valReportTitleMain, valReportTitleRS, valReportTitlePN, valReportTitleLog, valReportTitleCharts As Object
		
		Try
			regReportTitleMain = regReportTitleMain.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
			valReportTitleMain = regReportTitleMain.GetValue("Main title")
			regReportTitleMain.Close()
			If valReportTitleMain <> "" Then
				txtTitleMain.Text = CStr(valReportTitleMain)
			Else
				txtTitleMain.Text = "MarketSMS Reports"
			End If
		Catch
			txtTitleMain.Text = "MarketSMS Reports"
		End Try
		
		Try
			regReportTitleRS = regReportTitleRS.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
			valReportTitleRS = regReportTitleRS.GetValue("Receive Send title")
			regReportTitleRS.Close()
			If valReportTitleRS <> "" Then
				txtTitleRS.Text = CStr(valReportTitleRS)
			Else
				txtTitleRS.Text = "(receive-send)"
			End If
		Catch
			txtTitleRS.Text = "(receive-send)"
		End Try
		
		Try
			regReportTitlePN = regReportTitlePN.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
			valReportTitlePN = regReportTitlePN.GetValue("Phone book title")
			regReportTitlePN.Close()
			If valReportTitlePN <> "" Then
				txtTitlePN.Text = CStr(valReportTitlePN)
			Else
				txtTitlePN.Text = "(phone book)"
			End If
		Catch
			txtTitlePN.Text = "(phone book)"
		End Try
		
		Try
			regReportTitleLog = regReportTitleLog.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
			valReportTitleLog = regReportTitleLog.GetValue("SMS log title")
			regReportTitleLog.Close()
			If valReportTitleLog <> "" Then
				txtTitleLog.Text = CStr(valReportTitleLog)
			Else
				txtTitleLog.Text = "(SMS log)"
			End If
		Catch
			txtTitleLog.Text = "(SMS log)"
		End Try
		
		Try
			regReportTitleCharts = regReportTitleCharts.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
			valReportTitleCharts = regReportTitleCharts.GetValue("SMS log chart title")
			regReportTitleCharts.Close()
			If valReportTitleCharts <> "" Then
				txtTitleCharts.Text = CStr(valReportTitleCharts)
			Else
				txtTitleCharts.Text = "(SMS log - charts)"
			End If
		Catch
			txtTitleCharts.Text = "(SMS log - charts)"
		End Try
	End Sub
	
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'" HANDLES KEY PRESS EVENTS CONCERNING APP. PASSWORD PROTECTION
	'" WHICH ENABLES NAVIGATION VIA ENTER KEY PRESS FROM USER NAME TEXTBOX TO
	'" PASSWORD, AND CHECKBOX ,,PASSWORD PROTECTION`` CLOCKED VALUE. 
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

	Private Sub txtUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserName.KeyUp
		' Enter moves focus from user name to password to the protection checkbox, so the
		' credentials can be entered without the mouse; nothing is saved here.
		If e.KeyValue = System.Windows.Forms.Keys.Enter Then
			txtPassword.Focus()
		End If
	End Sub

	Private Sub txtPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyUp
		If e.KeyValue = System.Windows.Forms.Keys.Enter Then
			chkPassProtection.Focus()
		End If
	End Sub

	''' <summary>
	''' The message boxes chain the same way, ending on the Save button.
	''' </summary>
	Private Sub txtDataNotFound_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDataNotFound.KeyUp
		If e.KeyValue = System.Windows.Forms.Keys.Enter Then
			txtAuthorizationFailure.Focus()
		End If
	End Sub

	Private Sub txtAuthorizationFailure_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAuthorizationFailure.KeyUp
		If e.KeyValue = System.Windows.Forms.Keys.Enter Then
			btnSave.Focus()
		End If
	End Sub

	''' <summary>
	''' F7 goes through the same SaveData as the Save button, so keyboard and mouse saves behave
	''' identically. F8 closes without calling SaveData, discarding edits made on the form.
	''' </summary>
	Private Sub frmDataOptions_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Select Case e.KeyValue
			' popup option for setting default database
			Case System.Windows.Forms.Keys.F2
				SetDefaultDatabase()
				' Lounches data wizzard
			Case System.Windows.Forms.Keys.F3
				StartWizard()
				' save opitions action
			Case System.Windows.Forms.Keys.F7
				SaveData()
				' close popup without saving options informations
			Case System.Windows.Forms.Keys.F8
				Me.Close()
		End Select
	End Sub
	''#####################################################################################################
	''#####################################################################################################
	''#####################################################################################################





	
	''#####################################################################################################
	'' HANDLES FORM LOAD ACTIONS
	''#####################################################################################################
	Private Sub frmDataOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		' Registry options load first, then the settings held in Connection1 and Connection2, then
		' the report logo name from the database. The registry readers catch their own failures
		' and ReadValues skips failing lines, so problems there do not prevent the logo lookup.
		ReadAllRegValues()                       'Reads values from regietry for all options except:'Connections'
		ReadValues()                             'Reads values for options form Connections
		ReadLogo()
	End Sub


	''' <summary>
	''' On Error Resume Next makes each assignment independent. An index or value the control
	''' rejects, such as a SelectedIndex beyond the item count or a number outside a NumericUpDown
	''' range, skips only that line and leaves the control as it was.
	''' </summary>
	Private Sub ReadValues()
		'' --- read values for 'Connections' options
		On Error Resume Next

		chkConnectConn1.Checked = Connection1.AutoConnect
		chkConnectConn2.Checked = Connection2.AutoConnect

		'Connection 1

		' --- Modem options
		cboKnownModemsSet.SelectedIndex = Connection1.ModemPreseted
		' Baud rate and data bits are carried as text, while parity, stop bits, flow control and
		' the other lists are carried as list positions. The item order in those combo boxes is
		' therefore part of the stored value and must not be rearranged.
		cboBaudRate.Text = Connection1.ModemBaudRate
		cboDataBits.Text = Connection1.ModemDataBits
		cboParity.SelectedIndex = Connection1.ModemParity
		cboStopBits.SelectedIndex = Connection1.ModemStopBits
		cboFlowControl.SelectedIndex = Connection1.ModemFlowControl
		chkModemAutoDelNewMsg.Checked = Connection1.ModemAutoDelNewMsg
		txtPIN.Text = Connection1.ModemPIN
		' Times are kept in milliseconds and shown in seconds, e.g. a send delay of 2500 is shown
		' as 2.5; SaveData multiplies by 1000 to convert back.
		nudSendDelay.Value = Connection1.ModemSendDelay / 1000
		nudTimeout.Value = Connection1.ModemTimeout / 1000
		nudModemConnTimer.Value = Connection1.ModemTimerCheck / 1000
		nudModemReadTimeout.Value = Connection1.ModemReadIntervalTimeout / 1000
		txtModemInitString.Text = Connection1.ModemInitString
		cboMsgMemory.SelectedIndex = Connection1.ModemMsgMem

		'Connection 2

		' --- Modem options
		cboKnownModemsSet2.SelectedIndex = Connection2.ModemPreseted
		' Connection 2 mirrors connection 1 here, except that it has no auto-delete or message
		' memory setting.
		cboBaudRate2.Text = Connection2.ModemBaudRate
		cboDataBits2.Text = Connection2.ModemDataBits
		cboParity2.SelectedIndex = Connection2.ModemParity
		cboStopBits2.SelectedIndex = Connection2.ModemStopBits
		cboFlowControl2.SelectedIndex = Connection2.ModemFlowControl
		txtPIN2.Text = Connection2.ModemPIN
		nudSendDelay2.Value = Connection2.ModemSendDelay / 1000
		nudTimeout2.Value = Connection2.ModemTimeout / 1000
		nudModemConnTimer2.Value = Connection2.ModemTimerCheck / 1000
		nudModemReadTimeout2.Value = Connection2.ModemReadIntervalTimeout / 1000
		txtModemInitString2.Text = Connection2.ModemInitString

		' --- Mail options
		nudMailPop3Port.Value = Connection1.MailPop3Port
		' Incoming mail settings (POP3 port, SSL, check interval) are read from Connection1, and
		' the forwarding, SMTP port, subject and sender settings from Connection2.
		chkMailSSL.Checked = Connection1.MailUseSSL
		nudMailTimerCheck.Value = Connection1.MailTimerCheck / 1000

		chkMailForwarding.Checked = Connection2.MailForwarding
		txtMailForwardAddress.Text = Connection2.MailForwardAddress
		nudMailSmtpPort.Value = Connection2.MailSmtpPort
		chkMailSSL2.Checked = Connection2.MailUseSSL
		txtMailSubject.Text = Connection2.MailSubject
		txtMailFrom.Text = Connection2.MailFrom
	End Sub
	''#####################################################################################################
	''#####################################################################################################
	''#####################################################################################################






	''#####################################################################################################
	'' HANDLES SAVE DATA AND START IMPORT WIZARD
	''#####################################################################################################
	Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
		SaveData()
	End Sub


	''' <summary>
	''' Registry writes are checked once, right after WritteAllRegValues, and Err is cleared so that
	''' check reflects only them. A failure in any of the assignments that follow is skipped by On
	''' Error Resume Next with no message.
	''' </summary>
	Private Sub SaveData()
		' --- save values for 'Connections' options
		On Error Resume Next

		WritteAllRegValues()
		If Err.Number <> 0 Then
			' Err.Description carries the text of the exception that stopped the registry writes.
			MsgBox("Options could not be saved to the registry!" & vbNewLine & Err.Description, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Save options failure")
			Err.Clear()
		End If

		Connection1.AutoConnect = chkConnectConn1.Checked
		Connection2.AutoConnect = chkConnectConn2.Checked

		'Connection 1

		' --- Modem options
		Connection1.ModemPreseted = cboKnownModemsSet.SelectedIndex
		Connection1.ModemBaudRate = cboBaudRate.Text
		Connection1.ModemDataBits = cboDataBits.Text
		Connection1.ModemParity = cboParity.SelectedIndex
		Connection1.ModemStopBits = cboStopBits.SelectedIndex
		Connection1.ModemFlowControl = cboFlowControl.SelectedIndex
		Connection1.ModemAutoDelNewMsg = chkModemAutoDelNewMsg.Checked
		Connection1.ModemPIN = txtPIN.Text
		' Seconds are turned back into milliseconds, and CInt rounds halves to the nearest even
		' number. For example, 2.5 s gives 2500; 0.0015 s gives 1.5, which becomes 2; and 0.0025 s
		' gives 2.5, which also becomes 2.
		Connection1.ModemSendDelay = CInt(nudSendDelay.Value * 1000)
		Connection1.ModemTimeout = CInt(nudTimeout.Value * 1000)
		Connection1.ModemTimerCheck = CInt(nudModemConnTimer.Value * 1000)
		Connection1.ModemReadIntervalTimeout = CInt(nudModemReadTimeout.Value * 1000)
		Connection1.ModemInitString = txtModemInitString.Text
		Connection1.ModemMsgMem = cboMsgMemory.SelectedIndex


		'Connection 2

		' --- Modem options
		Connection2.ModemPreseted = cboKnownModemsSet2.SelectedIndex
		Connection2.ModemBaudRate = cboBaudRate2.Text
		Connection2.ModemDataBits = cboDataBits2.Text
		Connection2.ModemParity = cboParity2.SelectedIndex
		Connection2.ModemStopBits = cboStopBits2.SelectedIndex
		Connection2.ModemFlowControl = cboFlowControl2.SelectedIndex
		Connection2.ModemPIN = txtPIN2.Text
		Connection2.ModemSendDelay = CInt(nudSendDelay2.Value * 1000)
		Connection2.ModemTimeout = CInt(nudTimeout2.Value * 1000)
		Connection2.ModemTimerCheck = CInt(nudModemConnTimer2.Value * 1000)
		Connection2.ModemReadIntervalTimeout = CInt(nudModemReadTimeout2.Value * 1000)
		Connection2.ModemInitString = txtModemInitString2.Text

		' --- Mail options
		Connection1.MailPop3Port = nudMailPop3Port.Value
		Connection1.MailUseSSL = chkMailSSL.Checked
		Connection1.MailTimerCheck = CInt(nudMailTimerCheck.Value * 1000)

		Connection2.MailForwarding = chkMailForwarding.Checked
		Connection2.MailForwardAddress = txtMailForwardAddress.Text
		Connection2.MailSmtpPort = nudMailSmtpPort.Value
		Connection2.MailUseSSL = chkMailSSL2.Checked
		Connection2.MailSubject = txtMailSubject.Text
		Connection2.MailFrom = txtMailFrom.Text
	End Sub

	''' <summary>
	''' Same routine as F3 in the form's KeyUp handler.
	''' </summary>
	Private Sub btnStartWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartWizard.Click
		StartWizard()
	End Sub

	Private Sub btnStartImportWiz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartImportWiz.Click
		' The import wizard has no function key in frmDataOptions_KeyUp, unlike the data wizard.
		StartImportWizzard()
	End Sub
	''#####################################################################################################
	''#####################################################################################################
	''#####################################################################################################


	Private Sub ReadLogo()
		'' # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # #
		'' --- function for reading image from database
		'' # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # # #

		Dim sqlCmd As New OleDbCommand("SELECT sFilePath FROM tblLogos WHERE Type='ReportsLogo'", sqlConn)
		' sqlConn, adapterLogo and dsLogo are fields of the form, not locals, so the adapter's
		' SelectCommand is replaced on each call before filling.
		sqlCmd.CommandType = CommandType.Text
		adapterLogo.SelectCommand = sqlCmd

		Try
			' Clearing first keeps rows from an earlier call from accumulating, so Rows(0) comes
			' from this query.
			dsLogo.Clear()
			sqlConn.Open()
			adapterLogo.Fill(dsLogo)

			If dsLogo.Tables(0).Rows.Count > 0 Then
				' Only the file name of the first matching path is shown, e.g. a stored path
				' images\logo.bmp displays as logo.bmp. With several ReportsLogo rows, the rest
				' are ignored.
				lblLogoName.Text = IO.Path.GetFileName(dsLogo.Tables(0).Rows(0).Item(0).ToString)
			Else
				lblLogoName.Text = ""
			End If

		Catch
			' The failure goes to ErrorLogger with this routine's name and the current Err object,
			' and the label keeps whatever text it had before.
			ErrorLogger("frmDataOptions_ReadLogo", Err())
		Finally
			' Finally closes the connection whether or not the query succeeded, so sqlConn is not
			' left open for its next use.
			sqlConn.Close()
		End Try
	End Sub

End Class
