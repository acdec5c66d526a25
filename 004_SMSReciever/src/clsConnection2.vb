' Holds the settings of a second SMS connection and mirrors each one in the local-machine
' registry. The settings cover the connection mode and role, credentials for several SMS gateways,
' SMTP mail options, serial modem parameters and an HTTP post address. The constructor fills every
' backing field once through the private fRead functions, and each of these falls back to a fixed
' default when its subkey or value is missing or the read throws. After that, getters return only
' the cached field. Each setter stores the new value in its field and then writes it through the
' matching Writte routine, so the registry holds the last value assigned. ReReadModemValues
' reloads a subset of fields, while Connected lives only in memory.
Imports Microsoft.Win32
Public Class clsConnection2
    ''' <summary>
    ''' Stored in the registry as the member's integer position (SMSC = 0, Internet = 1, Modem = 2),
    ''' so reordering or inserting members would change the meaning of modes already saved.
    ''' </summary>
    Public Enum SMSConnectionMode
        SMSC
        Internet
        Modem
    End Enum
    ''' <summary>
    ''' Saved as an integer under the value Connection2WorkAs, running from None = 0 to
    ''' SenderHttpPost = 7. fReadConnectionWorkAs converts stored integers straight back without a
    ''' range check, so a new member added anywhere but the end would shift every saved choice after
    ''' it.
    ''' </summary>
    Public Enum SMSConnWorkAs
        None
        SenderSMSCClickatell
        SenderEmail
        SenderWapClickatell
        SenderGSMAT
        SenderSMSCRouto
        SenderSMSCnet2sms
        SenderHttpPost
    End Enum

    ''' <summary>
    ''' Connection state kept only in memory. Connect, Disconnect and the Connected setter change
    ''' it, and nothing in this class reads it from or writes it to the registry.
    ''' </summary>
    Private m_Connected As Boolean
    ''' <summary>
    ''' Backing fields for the public properties below. Each is loaded once in New and afterwards
    ''' changes only through its property setter or, for the modem group and mail forwarding,
    ''' through ReReadModemValues.
    ''' </summary>
    Private m_ComPort As String
    Private m_ConnectionMode As SMSConnectionMode
    Private m_ConnWorkAs As SMSConnWorkAs
    Private m_AutoConnect As Boolean
    ''' <summary>
    ''' SMSC gateway credentials and sender, loaded from the SMScInfo subkey; the password field
    ''' holds plain text, and only its registry copy is encrypted.
    ''' </summary>
    Private m_SmscApiID As String
    Private m_SmscAccount As String
    Private m_SmscPassword As String
    Private m_SmscFrom As String
    ''' <summary>
    ''' Mail settings loaded from the MailInfo subkey, except that MailUseSSL reads the value named
    ''' useSSL2 there.
    ''' </summary>
    Private m_MailFrom As String
    Private m_MailSubject As String
    Private m_MailSmtpServer As String
    Private m_MailSmtpPort As Integer
    Private m_MailSmtpUserName As String
    Private m_MailSmtpPassword As String
    Private m_MailConnName As String
    Private m_MailForwarding As Boolean
    Private m_MailForwardAddress As String
    ''' <summary>
    ''' Serial settings: baud rate and data bits are kept as strings, while parity, stop bits and
    ''' flow control are Int16 codes whose meaning is left to whoever consumes them. The read
    ''' defaults are "9600", "8", 0, 0 and 1.
    ''' </summary>
    Private m_ModemBaudRate As String
    Private m_ModemDataBits As String
    Private m_ModemParity As Int16
    Private m_ModemStopBits As Int16
    Private m_ModemFlowControl As Int16
    Private m_ModemPIN As String
    ''' <summary>
    ''' Delay and timeout values stored and returned unchanged; their read defaults are 1000 for the
    ''' send delay and 30000 for the timeout.
    ''' </summary>
    Private m_ModemSendDelay As Integer
    Private m_ModemTimeout As Integer
    Private m_ModemPreseted As Int16
    ''' <summary>
    ''' Read back exactly as stored, with a default of 5000, unlike the phone timer check, which
    ''' fReadConn2PhoneTimerCheck divides by 1000.
    ''' </summary>
    Private m_ModemTimerCheck As Integer
    Private m_MailUseSSL As Boolean
    Private m_ModemReadIntervalTimeout As Integer
    Private m_ModemInitString As String
    ''' <summary>
    ''' Credentials for the route gateway, kept in their own SMScRouteInfo subkey under the same
    ''' value names the SMSC gateway uses.
    ''' </summary>
    Private m_SmscRouteAccount As String
    Private m_SmscRoutePassword As String
    Private m_SmscRouteFrom As String
    ''' <summary>
    ''' Defaults to 5 when unset or unreadable. Byte limits assignments to 0 through 255, and stored
    ''' text outside that range makes the read fall back to 5.
    ''' </summary>
    Private m_SmscRouteType As Byte
    ''' <summary>
    ''' Credentials for the Net2Sms gateway, stored under the SMScNet2SmsInfo subkey.
    ''' </summary>
    Private m_SmscNet2SmsUser As String
    Private m_SmscNet2SmsPassword As String
    Private m_SmscNet2SmsFrom As String
    ''' <summary>
    ''' Address read from the HttpPostInfo subkey; an empty or missing value is replaced by a
    ''' built-in URL template on load.
    ''' </summary>
    Private m_HttpPostAddress As String

    ''' <summary>
    ''' Every property below follows this pattern: Get returns the cached field without touching the
    ''' registry, and Set assigns the field first and then persists it. Because the write comes
    ''' second, a registry failure in Set (for example, no write access to LocalMachine) reaches the
    ''' caller after the field already holds the new value.
    ''' </summary>
    Public Property ComPort() As String
        Get
            Return m_ComPort
        End Get
        Set(ByVal Value As String)
            m_ComPort = Value
            ' No format check is made; any string, including an empty one, is written, and only an
            ' empty or missing value becomes "COM1" on the next load.
            WritteComPort(Value)
        End Set
    End Property
    Public Property ConnectionMode() As SMSConnectionMode
        Get
            Return m_ConnectionMode
        End Get
        Set(ByVal Value As SMSConnectionMode)
            m_ConnectionMode = Value
            ' The enum is passed to WritteConnectionMode's Integer parameter, so the registry
            ' holds the number rather than the member name.
            WritteConnectionMode(Value)
        End Set
    End Property
    Public Property ConnWorkAs() As SMSConnWorkAs
        Get
            Return m_ConnWorkAs
        End Get
        Set(ByVal Value As SMSConnWorkAs)
            m_ConnWorkAs = Value
            ' Persisted as its integer value through WritteConnectionWorkAs, which uses the
            ' Connection2WorkAs value name rather than one matching the property.
            WritteConnectionWorkAs(Value)
        End Set
    End Property
    Public Property AutoConnect() As Boolean
        Get
            Return m_AutoConnect
        End Get
        Set(ByVal Value As Boolean)
            m_AutoConnect = Value
            ' Persisted under the Options subkey, with the value name "Auto connect Conn2", not
            ' with the other Connection2 settings.
            WritteAutoConnect(Value)
        End Set
    End Property
    Public Property SmscApiID() As String
        Get
            Return m_SmscApiID
        End Get
        Set(ByVal Value As String)
            m_SmscApiID = Value
            ' Persisted as plain text under the APIid value in SMScInfo.
            WritteSmscApiID(Value)
        End Set
    End Property
    Public Property SmscAccount() As String
        Get
            Return m_SmscAccount
        End Get
        Set(ByVal Value As String)
            m_SmscAccount = Value
            WritteSmscAccount(Value)
        End Set
    End Property
    Public Property SmscPassword() As String
        Get
            Return m_SmscPassword
        End Get
        Set(ByVal Value As String)
            m_SmscPassword = Value
            ' The field keeps the plain text; only the copy written by WritteSmscPassword passes
            ' through PrivateKey.Encrypt.
            WritteSmscPassword(Value)
        End Set
    End Property
    Public Property SmscFrom() As String
        Get
            Return m_SmscFrom
        End Get
        Set(ByVal Value As String)
            m_SmscFrom = Value
            ' Stored under the value named From in SMScInfo; the mail, route and Net2Sms senders
            ' use the same value name in their own subkeys.
            WritteSmscFrom(Value)
        End Set
    End Property
    Public Property MailFrom() As String
        Get
            Return m_MailFrom
        End Get
        Set(ByVal Value As String)
            m_MailFrom = Value
            ' Stored under From in MailInfo, which is a separate value from the SMSC sender even
            ' though both share the name.
            WritteMailFrom(Value)
        End Set
    End Property
    Public Property MailSubject() As String
        Get
            Return m_MailSubject
        End Get
        Set(ByVal Value As String)
            m_MailSubject = Value
            ' Stored as given. An empty subject is replaced by the fixed default only when the
            ' settings are next loaded, not here.
            WritteMailSubject(Value)
        End Set
    End Property
    Public Property MailSmtpServer() As String
        Get
            Return m_MailSmtpServer
        End Get
        Set(ByVal Value As String)
            m_MailSmtpServer = Value
            ' Stored as plain text with no check that the host name is reachable or well formed.
            WritteMailSmtpServer(Value)
        End Set
    End Property
    Public Property MailSmtpPort() As Integer
        Get
            Return m_MailSmtpPort
        End Get
        Set(ByVal Value As Integer)
            ' No range check is made; 0, negative numbers or values above 65535 are written as
            ' given, and the Integer is saved as a numeric DWORD value.
            m_MailSmtpPort = Value
            WritteMailSmtpPort(Value)
        End Set
    End Property
    Public Property MailSmtpUserName() As String
        Get
            Return m_MailSmtpUserName
        End Get
        Set(ByVal Value As String)
            m_MailSmtpUserName = Value
            WritteMailSmtpUserName(Value)
        End Set
    End Property
    Public Property MailSmtpPassword() As String
        Get
            Return m_MailSmtpPassword
        End Get
        Set(ByVal Value As String)
            m_MailSmtpPassword = Value
            ' As with SmscPassword, the field stays plain text and only the registry copy is
            ' encrypted through PrivateKey.
            WritteMailSmtpPassword(Value)
        End Set
    End Property
    Public Property MailConnName() As String
        Get
            Return m_MailConnName
        End Get
        Set(ByVal Value As String)
            m_MailConnName = Value
            ' Written to the ConnName value in MailInfo as plain text.
            WritteMailConnName(Value)
        End Set
    End Property

    Public Property MailForwarding() As Boolean
        Get
            Return m_MailForwarding
        End Get
        Set(ByVal Value As Boolean)
            m_MailForwarding = Value
            ' Persisted under MailInfo. ReReadModemValues also reloads this flag together with the
            ' modem fields.
            WritteMailForwarding(Value)
        End Set
    End Property
    Public Property MailForwardAddress() As String
        Get
            Return m_MailForwardAddress
        End Get
        Set(ByVal Value As String)
            m_MailForwardAddress = Value
            ' Persisted as plain text under MailForwardAddress, and read back without the
            ' empty-string test the other mail strings use.
            WritteMailForwardAddress(Value)
        End Set
    End Property
    Public Property MailUseSSL() As Boolean
        Get
            Return m_MailUseSSL
        End Get
        Set(ByVal Value As Boolean)
            m_MailUseSSL = Value
            ' Persisted under the value name useSSL2 in MailInfo.
            WritteMailUseSSL(Value)
        End Set
    End Property
    Public Property ModemBaudRate() As String
        Get
            Return m_ModemBaudRate
        End Get
        Set(ByVal Value As String)
            m_ModemBaudRate = Value
            ' The baud rate is stored as text and is not checked to be numeric; a non-numeric
            ' string is saved and read back unchanged.
            WritteModemBaudRate(Value)
        End Set
    End Property
    Public Property ModemDataBits() As String
        Get
            Return m_ModemDataBits
        End Get
        Set(ByVal Value As String)
            m_ModemDataBits = Value
            ' Stored as text, in the same way as the baud rate.
            WritteModemDataBits(Value)
        End Set
    End Property
    Public Property ModemParity() As Int16
        Get
            Return m_ModemParity
        End Get
        Set(ByVal Value As Int16)
            m_ModemParity = Value
            ' An Int16 is not an Int32, so SetValue saves it as a string value, which
            ' fReadModemParity converts back with CType.
            WritteModemParity(Value)
        End Set
    End Property
    Public Property ModemStopBits() As Int16
        Get
            Return m_ModemStopBits
        End Get
        Set(ByVal Value As Int16)
            m_ModemStopBits = Value
            WritteModemStopBits(Value)
        End Set
    End Property
    Public Property ModemFlowControl() As Int16
        Get
            Return m_ModemFlowControl
        End Get
        Set(ByVal Value As Int16)
            m_ModemFlowControl = Value
            WritteModemFlowControl(Value)
        End Set
    End Property
    Public Property ModemPIN() As String
        Get
            Return m_ModemPIN
        End Get
        Set(ByVal Value As String)
            m_ModemPIN = Value
            ' Unlike the passwords, the PIN is written in plain form without going through
            ' PrivateKey.
            WritteModemPIN(Value)
        End Set
    End Property
    Public Property ModemSendDelay() As Integer
        Get
            Return m_ModemSendDelay
        End Get
        Set(ByVal Value As Integer)
            m_ModemSendDelay = Value
            ' Stored and reread unchanged; the read default is 1000 when no value exists.
            WritteModemSendDelay(Value)
        End Set
    End Property
    Public Property ModemTimeout() As Integer
        Get
            Return m_ModemTimeout
        End Get
        Set(ByVal Value As Integer)
            m_ModemTimeout = Value
            WritteModemTimeout(Value)
        End Set
    End Property
    Public Property ModemPreseted() As Int16
        Get
            Return m_ModemPreseted
        End Get
        Set(ByVal Value As Int16)
            m_ModemPreseted = Value
            ' An Int16 code saved as text and read back with CType; it defaults to 0.
            WritteModemPreseted(Value)
        End Set
    End Property
    Public Property ModemTimerCheck() As Integer
        Get
            Return m_ModemTimerCheck
        End Get
        Set(ByVal Value As Integer)
            m_ModemTimerCheck = Value
            ' Stored as given. fReadModemTimerCheck returns it unchanged, so assigning 5000 reads
            ' back as 5000.
            WritteModemTimerCheck(Value)
        End Set
    End Property
    Public Property ModemReadIntervalTimeout() As Integer
        Get
            Return m_ModemReadIntervalTimeout
        End Get
        Set(ByVal Value As Integer)
            m_ModemReadIntervalTimeout = Value
            ' Stored and reread unchanged; the default is 100 when the value is absent.
            WritteModemReadIntervalTimeout(Value)
        End Set
    End Property
    Public Property ModemInitString() As String
        Get
            Return m_ModemInitString
        End Get
        Set(ByVal Value As String)
            m_ModemInitString = Value
            ' Stored as given; an empty or missing string reads back as "".
            WritteModemInitString(Value)
        End Set
    End Property

    Public Property SmscRouteAccount() As String
        Get
            Return m_SmscRouteAccount
        End Get
        Set(ByVal Value As String)
            m_SmscRouteAccount = Value
            WritteSmscRouteAccount(Value)
        End Set
    End Property
    Public Property SmscRoutePassword() As String
        Get
            Return m_SmscRoutePassword
        End Get
        Set(ByVal Value As String)
            m_SmscRoutePassword = Value
            ' Routed through PrivateKey.Encrypt before it reaches the SMScRouteInfo subkey.
            WritteSmscRoutePassword(Value)
        End Set
    End Property
    Public Property SmscRouteFrom() As String
        Get
            Return m_SmscRouteFrom
        End Get
        Set(ByVal Value As String)
            m_SmscRouteFrom = Value
            WritteSmscRouteFrom(Value)
        End Set
    End Property
    Public Property SmscRouteType() As Byte
        Get
            Return m_SmscRouteType
        End Get
        Set(ByVal Value As Byte)
            m_SmscRouteType = Value
            ' The Byte is written through SetValue, which saves non-Int32 values as text. CByte on
            ' read converts it back.
            WritteSmscRouteType(Value)
        End Set
    End Property
    Public Property SmscNet2SmsUser() As String
        Get
            Return m_SmscNet2SmsUser
        End Get
        Set(ByVal Value As String)
            m_SmscNet2SmsUser = Value
            WritteSmscNet2SmsUser(Value)
        End Set
    End Property
    Public Property SmscNet2SmsPassword() As String
        Get
            Return m_SmscNet2SmsPassword
        End Get
        Set(ByVal Value As String)
            m_SmscNet2SmsPassword = Value
            ' Encrypted with the same PrivateKey pairing as the other passwords, under
            ' SMScNet2SmsInfo.
            WritteSmscNet2SmsPassword(Value)
        End Set
    End Property
    Public Property SmscNet2SmsFrom() As String
        Get
            Return m_SmscNet2SmsFrom
        End Get
        Set(ByVal Value As String)
            m_SmscNet2SmsFrom = Value
            WritteSmscNet2SmsFrom(Value)
        End Set
    End Property
    Public Property HttpPostAddress() As String
        Get
            Return m_HttpPostAddress
        End Get
        Set(ByVal Value As String)
            m_HttpPostAddress = Value
            ' Stored exactly as given. Only when the stored value is empty or missing does the
            ' read substitute the built-in template with {from}, {subject} and {content} tokens;
            ' this class never fills those tokens itself.
            WritteHttpPostAddress(Value)
        End Set
    End Property

    ''' <summary>
    ''' Connect and Disconnect only flip the in-memory flag. They open no port, socket or mail
    ''' session themselves.
    ''' </summary>
    Public Sub Connect()
        m_Connected = True
    End Sub
    Public Sub Disconnect()
        m_Connected = False
    End Sub
    ''' <summary>
    ''' Setting Connected directly has the same effect as calling Connect or Disconnect, with no
    ''' side effects.
    ''' </summary>
    Public Property Connected() As Boolean
        Get
            Return m_Connected
        End Get
        Set(ByVal Value As Boolean)
            ' Not persisted, so a new instance always starts with Connected False whatever was set
            ' here.
            m_Connected = Value
        End Set
    End Property

    ''' <summary>
    ''' Reader pattern shared by every fRead function: open the subkey read-only, fetch the value as
    ''' Object, close the key, then convert. If the subkey is absent, OpenSubKey returns Nothing and
    ''' the following GetValue throws, which the Catch turns into the default, here "COM1".
    ''' </summary>
    Private Function fReadComPort() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            ' Reassigns MyReg from the LocalMachine root to the subkey, so the Close below
            ' releases the subkey handle.
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ComPort As Object = MyReg.GetValue("COM port")
            MyReg.Close()
            ' In this late-bound comparison a missing value (Nothing) equals "", so both an absent
            ' and an empty value fall back to "COM1". For example, a stored "COM3" returns "COM3".
            If ComPort <> "" Then
                Return CStr(ComPort)
            Else
                Return "COM1"
            End If
        Catch
            ' Any failure, including a missing subkey or denied read access, yields "COM1" instead
            ' of an exception from the constructor.
            Return "COM1"
        End Try
    End Function
    ''' <summary>
    ''' Writer pattern shared by every Writte routine: CreateSubKey opens the subkey for writing,
    ''' creating it if needed, SetValue overwrites the named value, and Close releases the handle.
    ''' There is no Try block, so registry errors propagate to the property setter that called it.
    ''' </summary>
    Private Sub WritteComPort(ByVal ComPort As String)
        Dim MyReg As RegistryKey
        ' Writing under LocalMachine usually needs elevated rights, so this call is where a setter
        ' fails for an unprivileged process.
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("COM port", ComPort)
        MyReg.Close()
    End Sub
    Private Function fReadConnectionMode() As SMSConnectionMode
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ConnectionMode As Object = MyReg.GetValue("Connection")
            MyReg.Close()
            ' Nothing compares as 0 here, so a missing value passes the test and CInt(Nothing)
            ' gives 0 (SMSC); the Else branch runs only for a stored negative number. For example,
            ' a stored 2 returns Modem.
            If ConnectionMode >= 0 Then
                ' The Integer is widened to the enum return type without checking that it names a
                ' defined member, so a stored 9 yields a mode holding 9.
                Return CInt(ConnectionMode)
            Else
                Return SMSConnectionMode.SMSC
            End If
        Catch
            Return SMSConnectionMode.SMSC
        End Try
    End Function
    ''' <summary>
    ''' Takes an Integer so that SetValue stores the mode as a DWORD number, matching the CInt
    ''' conversion on read.
    ''' </summary>
    Private Sub WritteConnectionMode(ByVal ConnectionMode As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Connection", ConnectionMode)
        MyReg.Close()
    End Sub

    Private Function fReadConnectionWorkAs() As SMSConnWorkAs
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ConnectionWorkAs As Object = MyReg.GetValue("Connection2WorkAs")
            MyReg.Close()
            ' As in fReadConnectionMode, a present subkey with no value compares as 0 and returns
            ' None. SenderEmail comes back only when the read throws, such as when the Connection2
            ' subkey is absent.
            If ConnectionWorkAs >= 0 Then
                Return CInt(ConnectionWorkAs)
            Else
                Return SMSConnWorkAs.SenderEmail
            End If
        Catch
            Return SMSConnWorkAs.SenderEmail
        End Try
    End Function
    Private Sub WritteConnectionWorkAs(ByVal ConnectionWorkAs As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Connection2WorkAs", ConnectionWorkAs)
        MyReg.Close()
    End Sub
    ''' <summary>
    ''' Reads from the Options subkey, matching WritteAutoConnect. The early assignment to the
    ''' function name is overridden by whichever Return runs.
    ''' </summary>
    Private Function fReadAutoConnect() As Boolean
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        ' Sets the function's return value up front; both paths below return explicitly, so the
        ' result is always decided by a Return.
        fReadAutoConnect = False
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
            Dim AutoConnect As Object = MyReg.GetValue("Auto connect Conn2")
            MyReg.Close()
            ' CBool(Nothing) is False, so a missing value reads as off. The stored text "True",
            ' which SetValue writes for a Boolean, converts back to True.
            Return CBool(AutoConnect)
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' SetValue saves a Boolean as its string form, "True" or "False", which the CBool in
    ''' fReadAutoConnect converts back.
    ''' </summary>
    Private Sub WritteAutoConnect(ByVal connect As Boolean)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
        MyReg.SetValue("Auto connect Conn2", connect)
        MyReg.Close()
    End Sub
    '===================================================================
    Private Function fReadMailForwarding() As Boolean
        ' Same shape as fReadAutoConnect but under MailInfo. A missing value and a missing subkey
        ' both give False.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        fReadMailForwarding = False
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailForward As Object = MyReg.GetValue("Mail forwarding")
            MyReg.Close()
            ' CBool accepts the "True" or "False" text written by WritteMailForwarding; other text
            ' throws and is caught as False.
            Return CBool(MailForward)
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saved as "True" or "False" text under the value name "Mail forwarding".
    ''' </summary>
    Private Sub WritteMailForwarding(ByVal MailForward As Boolean)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("Mail forwarding", MailForward)
        MyReg.Close()
    End Sub
    ''' <summary>
    ''' Tests for Nothing rather than comparing with "", so a stored empty string is returned as it
    ''' is; the result is "" either way.
    ''' </summary>
    Private Function fReadMailForwardAddress() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailForwardAddress As Object = MyReg.GetValue("MailForwardAddress")
            MyReg.Close()
            ' For a value that exists, the stored string is returned unchanged; only a missing
            ' value takes the Else branch.
            If Not MailForwardAddress Is Nothing Then
                Return CStr(MailForwardAddress)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The address is written without validation under the MailForwardAddress value.
    ''' </summary>
    Private Sub WritteMailForwardAddress(ByVal address As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("MailForwardAddress", address)
        MyReg.Close()
    End Sub
    '=======================================================================
    Private Sub WritteSmscApiID(ByVal ApiID As String)
        ' The SMSC gateway uses the SMScInfo subkey. The value names UserName, Password and From
        ' repeat under SMScRouteInfo and SMScNet2SmsInfo, so the gateways are kept apart only by
        ' subkey.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
        ' The value name here is APIid, which fReadSmscApiID must match exactly.
        MyReg.SetValue("APIid", ApiID)
        MyReg.Close()
    End Sub
    Private Function fReadSmscApiID() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
            Dim ApiId As Object = MyReg.GetValue("APIid")
            MyReg.Close()
            ' Both branches give "" for an empty or missing value, because Nothing compares equal
            ' to ""; a stored "abc" returns "abc".
            If ApiId <> "" Then
                Return CStr(ApiId)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    Private Sub WritteSmscAccount(ByVal Account As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
        MyReg.SetValue("UserName", Account)
        MyReg.Close()
    End Sub
    Private Function fReadSmscAccount() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
            Dim Username As Object = MyReg.GetValue("UserName")
            MyReg.Close()
            If Username <> "" Then
                Return CStr(Username)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Only the encrypted form reaches the registry. fReadSmscPassword decrypts with
    ''' PrivateKey.Decrypt, so the two calls must stay paired if either changes.
    ''' </summary>
    Private Sub WritteSmscPassword(ByVal Password As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
        ' Encryption runs before SetValue, so an exception from PrivateKey.Encrypt leaves the
        ' stored password unchanged while the field already holds the new one.
        MyReg.SetValue("Password", PrivateKey.Encrypt(Password))
        MyReg.Close()
    End Sub
    Private Function fReadSmscPassword() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
            Dim Password As Object = MyReg.GetValue("Password")
            MyReg.Close()
            ' An empty or missing value skips Decrypt and returns "".
            If Password <> "" Then
                ' If Decrypt throws on a value it cannot handle, the Catch returns "", so an
                ' unreadable password loads as blank and does not stop the constructor.
                Return PrivateKey.Decrypt(CStr(Password))
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    '================================================================
    Private Sub WritteSmscFrom(ByVal From As String)
        ' Written under SMScInfo; the mail sender is kept in a separate From value under MailInfo.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
        MyReg.SetValue("From", From)
        MyReg.Close()
    End Sub
    Private Function fReadSmscFrom() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScInfo")
            Dim From As Object = MyReg.GetValue("From")
            MyReg.Close()
            If From <> "" Then
                Return CStr(From)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    '========================================================================
    Private Sub WritteMailFrom(ByVal From As String)
        ' Uses the MailInfo subkey, so this From value does not overwrite the SMSC From value of
        ' the same name.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("From", From)
        MyReg.Close()
    End Sub
    ''' <summary>
    ''' An empty or missing value returns "", in the same way as the SMSC strings.
    ''' </summary>
    Private Function fReadMailFrom() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailFrom As Object = MyReg.GetValue("From")
            MyReg.Close()
            If MailFrom <> "" Then
                Return CStr(MailFrom)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    Private Sub WritteMailSubject(ByVal Subject As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("Subject", Subject)
        MyReg.Close()
    End Sub
    Private Function fReadMailSubject() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailSubject As Object = MyReg.GetValue("Subject")
            MyReg.Close()
            ' Unlike the other mail strings, an empty or missing subject falls back to a fixed
            ' default subject text instead of "".
            If MailSubject <> "" Then
                Return CStr(MailSubject)
            Else
                Return "MarketSMS"
            End If
        Catch
            Return "MarketSMS"
        End Try
    End Function
    Private Sub WritteMailSmtpServer(ByVal SmtpServer As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("SmtpServer", SmtpServer)
        MyReg.Close()
    End Sub
    Private Function fReadMailSmtpServer() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailSmtpServer As Object = MyReg.GetValue("SmtpServer")
            MyReg.Close()
            If MailSmtpServer <> "" Then
                Return CStr(MailSmtpServer)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The Integer is saved as a DWORD, which CInt reads back directly.
    ''' </summary>
    Private Sub WritteMailSmtpPort(ByVal smtpPort As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("SmtpPort", smtpPort)
        MyReg.Close()
    End Sub
    Private Function fReadMailSmtpPort() As Integer
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailSmtpPort As Object = MyReg.GetValue("SmtpPort")
            MyReg.Close()
            ' A missing value compares as 0 and returns 0. The result is 25 only when the read
            ' throws, for example when the MailInfo subkey is absent; a stored 587 returns 587.
            If MailSmtpPort >= 0 Then
                Return CInt(MailSmtpPort)
            Else
                Return 25
            End If
        Catch
            Return 25
        End Try
    End Function
    Private Sub WritteMailSmtpUserName(ByVal SmtpUserName As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("SmtpUserName", SmtpUserName)
        MyReg.Close()
    End Sub
    Private Function fReadMailSmtpUserName() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailSmtpUserName As Object = MyReg.GetValue("SmtpUserName")
            MyReg.Close()
            If MailSmtpUserName <> "" Then
                Return CStr(MailSmtpUserName)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The plain password is encrypted through PrivateKey before it is written, in the same way as
    ''' the SMSC password.
    ''' </summary>
    Private Sub WritteMailSmtpPassword(ByVal SmtpPassword As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("SmtpPassword", PrivateKey.Encrypt(SmtpPassword))
        MyReg.Close()
    End Sub
    Private Function fReadMailSmtpPassword() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailSmtpPassword As Object = MyReg.GetValue("SmtpPassword")
            MyReg.Close()
            ' An empty or missing value returns "" without decrypting, and a failed Decrypt is
            ' caught as "".
            If MailSmtpPassword <> "" Then
                Return PrivateKey.Decrypt(CStr(MailSmtpPassword))
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Written as plain text under the ConnName value in MailInfo.
    ''' </summary>
    Private Sub WritteMailConnName(ByVal ConnName As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        MyReg.SetValue("ConnName", ConnName)
        MyReg.Close()
    End Sub
    Private Function fReadMailConnName() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim MailConnName As Object = MyReg.GetValue("ConnName")
            MyReg.Close()
            If MailConnName <> "" Then
                Return CStr(MailConnName)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    Private Sub WritteMailUseSSL(ByVal useSSL As Boolean)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        ' The value name useSSL2 must match fReadMailUseSSL, which reads the same name.
        MyReg.SetValue("useSSL2", useSSL)
        MyReg.Close()
    End Sub
    Private Function fReadMailUseSSL() As Boolean
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim useSSL As Object = MyReg.GetValue("useSSL2")
            MyReg.Close()
            ' Checks for Nothing before CBool, so a missing value gives False. Stored "True" gives
            ' True, and other text throws and is caught as False.
            If Not useSSL Is Nothing Then
                Return CBool(useSSL)
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function
    '================================================================
    Private Function fReadConn2PhoneAutoDelete() As Boolean
        ' An absent Connection2 subkey returns True through the Catch, while a present subkey with
        ' no PhoneAutoDelete value gives CBool(Nothing), which is False.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim PhoneAutoDelete As Object = MyReg.GetValue("PhoneAutoDelete")
            MyReg.Close()
            ' Converts the "True" or "False" text written by WritteConn2PhoneAutoDelete.
            Return CBool(PhoneAutoDelete)
        Catch
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Saved as "True" or "False" text under PhoneAutoDelete in Connection2.
    ''' </summary>
    Private Sub WritteConn2PhoneAutoDelete(ByVal delete As Boolean)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("PhoneAutoDelete", delete)
        MyReg.Close()
    End Sub

    ''' <summary>
    ''' Defaults to 10 when the value is missing or the read fails. CShort throws for values outside
    ''' the Int16 range, and the Catch maps that to 10 as well.
    ''' </summary>
    Private Function fReadConn2PhoneWaitTime() As Int16
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim PhoneWaitTime As Object = MyReg.GetValue("Phone connection wait time")
            MyReg.Close()
            If Not PhoneWaitTime Is Nothing Then
                ' CShort handles the text form that SetValue writes for an Int16; a stored "15"
                ' returns 15.
                Return CShort(PhoneWaitTime)
            Else
                Return 10
            End If
        Catch
            Return 10
        End Try
    End Function
    Private Sub WritteConn2PhoneWaitTime(ByVal time As Int16)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Phone connection wait time", time)
        MyReg.Close()
    End Sub
    ''' <summary>
    ''' Reads the timer check for the phone connection from Connection2. Unlike the other readers,
    ''' it scales the stored value before returning it.
    ''' </summary>
    Private Function fReadConn2PhoneTimerCheck() As Integer
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim PhoneTimerCheck As Object = MyReg.GetValue("Phone connection timer check")
            MyReg.Close()
            If Not PhoneTimerCheck Is Nothing Then
                ' VB's / gives a Double, and CInt then rounds half to even, so a stored 5000
                ' returns 5, 2500 returns 2 and 3500 returns 4.
                Return CInt(PhoneTimerCheck / 1000)
            Else
                Return 5 ' 5*1000
            End If
        Catch
            Return 5 ' 5*1000
        End Try
    End Function
    ''' <summary>
    ''' Stores the given Integer unchanged, without the division applied on read; for example,
    ''' writing 5000 reads back as 5.
    ''' </summary>
    Private Sub WritteConn2PhoneTimerCheck(ByVal timer As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Phone connection timer check", timer)
        MyReg.Close()
    End Sub

    '==================================================================
    Private Function fReadModemBaudRate() As String
        ' Returns the baud rate as text. The default "9600" applies only when the value is absent
        ' or the read fails, so a stored empty string stays empty.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemBaudRate As Object = MyReg.GetValue("Modem Baud Rate")
            MyReg.Close()
            ' Tests for Nothing, not for "", which keeps an explicitly stored empty string.
            If Not ModemBaudRate Is Nothing Then
                Return CStr(ModemBaudRate)
            Else
                Return "9600"
            End If
        Catch
            Return "9600"
        End Try
    End Function
    ''' <summary>
    ''' Saved as a string value, since the property is typed String.
    ''' </summary>
    Private Sub WritteModemBaudRate(ByVal rate As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Baud Rate", rate)
        MyReg.Close()
    End Sub
    '=======================================================
    Private Function fReadModemDataBits() As String
        ' Data bits default to "8" under the same Nothing test as the baud rate.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemDataBits As Object = MyReg.GetValue("Modem Data Bits")
            MyReg.Close()
            If Not ModemDataBits Is Nothing Then
                Return CStr(ModemDataBits)
            Else
                Return "8"
            End If
        Catch
            Return "8"
        End Try
    End Function
    Private Sub WritteModemDataBits(ByVal bits As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Data Bits", bits)
        MyReg.Close()
    End Sub
    '=============================================================
    Private Function fReadModemParity() As Int16
        ' Reads the parity code and defaults it to 0.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemParity As Object = MyReg.GetValue("Modem Parity")
            MyReg.Close()
            If Not ModemParity Is Nothing Then
                ' CType to Int16 converts both a numeric value and the text form SetValue writes
                ' for Int16; for example, a stored "2" returns 2.
                Return CType(ModemParity, Int16)
            Else
                Return 0
            End If
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Int16 is not Int32, so SetValue stores the parity as a string value rather than a DWORD.
    ''' </summary>
    Private Sub WritteModemParity(ByVal parity As Int16)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Parity", parity)
        MyReg.Close()
    End Sub
    '======================================================
    Private Function fReadModemStopBits() As Int16
        ' Stop bits default to 0, the same default as parity.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemStopBits As Object = MyReg.GetValue("Modem Stop Bits")
            MyReg.Close()
            If Not ModemStopBits Is Nothing Then
                Return CType(ModemStopBits, Int16)
            Else
                Return 0
            End If
        Catch
            Return 0
        End Try
    End Function
    Private Sub WritteModemStopBits(ByVal bits As Int16)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Stop Bits", bits)
        MyReg.Close()
    End Sub
    '========================================================
    Private Function fReadModemFlowControl() As Int16
        ' Flow control defaults to 1, unlike parity and stop bits, which default to 0.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemFlowControl As Object = MyReg.GetValue("Modem Flow Control")
            MyReg.Close()
            If Not ModemFlowControl Is Nothing Then
                Return CType(ModemFlowControl, Int16)
            Else
                ' This default of 1 is what a fresh installation with no stored value gets.
                Return 1
            End If
        Catch
            Return 1
        End Try
    End Function
    Private Sub WritteModemFlowControl(ByVal flow As Int16)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Flow Control", flow)
        MyReg.Close()
    End Sub
    '=====================================================
    Private Function fReadModemPIN() As String
        ' The PIN is read back as plain text and defaults to "".
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemPin As Object = MyReg.GetValue("Modem PIN")
            MyReg.Close()
            If Not ModemPin Is Nothing Then
                Return CStr(ModemPin)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The PIN is written in plain form, the same form fReadModemPIN expects.
    ''' </summary>
    Private Sub WritteModemPIN(ByVal pin As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem PIN", pin)
        MyReg.Close()
    End Sub
    '==============================================================
    Private Function fReadModemSendDelay() As Integer
        ' The send delay defaults to 1000 when absent or unreadable, and a stored Integer comes
        ' back unchanged.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemSendDelay As Object = MyReg.GetValue("Modem Send Delay")
            MyReg.Close()
            If Not ModemSendDelay Is Nothing Then
                Return CInt(ModemSendDelay)
            Else
                Return 1000
            End If
        Catch
            Return 1000
        End Try
    End Function
    Private Sub WritteModemSendDelay(ByVal delay As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Send Delay", delay)
        MyReg.Close()
    End Sub
    '==================================================================
    Private Function fReadModemTimeout() As Integer
        ' The timeout defaults to 30000. Any stored Integer, including 0, is returned as is.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemTimeout As Object = MyReg.GetValue("Modem Timeout")
            MyReg.Close()
            If Not ModemTimeout Is Nothing Then
                Return CInt(ModemTimeout)
            Else
                Return 30000
            End If
        Catch
            Return 30000
        End Try
    End Function
    Private Sub WritteModemTimeout(ByVal timeout As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Timeout", timeout)
        MyReg.Close()
    End Sub
    '============================================================
    Private Function fReadModemPreseted() As Int16
        ' Reads an Int16 code that defaults to 0, using the same CType conversion as parity.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemPreseted As Object = MyReg.GetValue("Modem Preseted")
            MyReg.Close()
            If Not ModemPreseted Is Nothing Then
                Return CType(ModemPreseted, Int16)
            Else
                Return 0
            End If
        Catch
            Return 0
        End Try
    End Function
    Private Sub WritteModemPreseted(ByVal preseted As Int16)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Preseted", preseted)
        MyReg.Close()
    End Sub
    '================================================================
    Private Function fReadModemTimerCheck() As Integer
        ' Returned exactly as stored, with a default of 5000.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemTimerCheck As Object = MyReg.GetValue("Modem connection timer check")
            MyReg.Close()
            If Not ModemTimerCheck Is Nothing Then
                Return CInt(ModemTimerCheck)
            Else
                Return 5000 '5 * 1000
            End If
        Catch
            Return 5000 '5 * 1000
        End Try
    End Function
    Private Sub WritteModemTimerCheck(ByVal check As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem connection timer check", check)
        MyReg.Close()
    End Sub
    '==================================================================
    Private Function fReadModemReadIntervalTimeout() As Integer
        ' The read-interval timeout defaults to 100 when absent or unreadable.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemReadIntervalTimeout As Object = MyReg.GetValue("Modem Read Interval Timeout")
            MyReg.Close()
            If Not ModemReadIntervalTimeout Is Nothing Then
                Return CInt(ModemReadIntervalTimeout)
            Else
                Return 100
            End If
        Catch
            Return 100
        End Try
    End Function
    Private Sub WritteModemReadIntervalTimeout(ByVal timeout As Integer)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Read Interval Timeout", timeout)
        MyReg.Close()
    End Sub

    '=====================================================================
    Private Function fReadModemInitString() As String
        ' Uses the "" comparison, like the SMSC strings, rather than the Nothing test of the other
        ' modem readers.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection2")
            Dim ModemInitString As Object = MyReg.GetValue("Modem Init String")
            MyReg.Close()
            ' A missing or empty value returns "", so no init string is applied by default.
            If ModemInitString <> "" Then
                Return CStr(ModemInitString)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    Private Sub WritteModemInitString(ByVal init As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection2")
        MyReg.SetValue("Modem Init String", init)
        MyReg.Close()
    End Sub
    '=============================================================================
    Private Sub WritteSmscRouteAccount(ByVal Account As String)
        ' The route gateway uses its own SMScRouteInfo subkey, so its UserName does not collide
        ' with the SMScInfo value of the same name.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
        MyReg.SetValue("UserName", Account)
        MyReg.Close()
    End Sub
    Private Function fReadSmscRouteAccount() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
            Dim Username As Object = MyReg.GetValue("UserName")
            MyReg.Close()
            If Username <> "" Then
                Return CStr(Username)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    '==========================================================================
    Private Sub WritteSmscRoutePassword(ByVal Password As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
        ' Encrypted through PrivateKey like the other passwords; fReadSmscRoutePassword reverses
        ' it with Decrypt.
        MyReg.SetValue("Password", PrivateKey.Encrypt(Password))
        MyReg.Close()
    End Sub
    Private Function fReadSmscRoutePassword() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
            Dim Password As Object = MyReg.GetValue("Password")
            MyReg.Close()
            ' An empty or missing value returns "", and a Decrypt failure is caught as "".
            If Password <> "" Then
                Return PrivateKey.Decrypt(CStr(Password))
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    '================================================================
    Private Sub WritteSmscRouteFrom(ByVal From As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
        MyReg.SetValue("From", From)
        MyReg.Close()
    End Sub
    Private Function fReadSmscRouteFrom() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
            Dim From As Object = MyReg.GetValue("From")
            MyReg.Close()
            If From <> "" Then
                Return CStr(From)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    '================================================================
    Private Sub WritteSmscRouteType(ByVal type As Byte)
        ' The Byte is written through SetValue as text, which CByte in fReadSmscRouteType converts
        ' back.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
        MyReg.SetValue("Type", type)
        MyReg.Close()
    End Sub
    Private Function fReadSmscRouteType() As Byte
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScRouteInfo")
            Dim type As Object = MyReg.GetValue("Type")
            MyReg.Close()
            ' CByte throws for values outside 0 to 255 or for non-numeric text. The Catch then
            ' yields 5, the same as for a missing value.
            If Not type Is Nothing Then
                Return CByte(type)
            Else
                Return 5
            End If
        Catch
            Return 5
        End Try
    End Function
    '=============================================================
    Private Sub WritteSmscNet2SmsUser(ByVal UserName As String)
        ' The Net2Sms gateway keeps its values under SMScNet2SmsInfo with the same value names as
        ' the other gateways.
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScNet2SmsInfo")
        MyReg.SetValue("UserName", UserName)
        MyReg.Close()
    End Sub
    Private Function fReadSmscNet2SmsUser() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScNet2SmsInfo")
            Dim Username As Object = MyReg.GetValue("UserName")
            MyReg.Close()
            If Username <> "" Then
                Return CStr(Username)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    Private Sub WritteSmscNet2SmsPassword(ByVal Password As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScNet2SmsInfo")
        ' The password is encrypted before it is written and is decrypted by
        ' fReadSmscNet2SmsPassword.
        MyReg.SetValue("Password", PrivateKey.Encrypt(Password))
        MyReg.Close()
    End Sub
    Private Function fReadSmscNet2SmsPassword() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScNet2SmsInfo")
            Dim Password As Object = MyReg.GetValue("Password")
            MyReg.Close()
            ' An empty or missing value skips Decrypt and returns "".
            If Password <> "" Then
                Return PrivateKey.Decrypt(CStr(Password))
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    Private Sub WritteSmscNet2SmsFrom(ByVal From As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\SMScNet2SmsInfo")
        MyReg.SetValue("From", From)
        MyReg.Close()
    End Sub
    Private Function fReadSmscNet2SmsFrom() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\SMScNet2SmsInfo")
            Dim From As Object = MyReg.GetValue("From")
            MyReg.Close()
            If From <> "" Then
                Return CStr(From)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The address is written as given, with no check that the template tokens are present.
    ''' </summary>
    Private Sub WritteHttpPostAddress(ByVal address As String)
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\HttpPostInfo")
        MyReg.SetValue("Address", address)
        MyReg.Close()
    End Sub
    Private Function fReadHttpPostAddress() As String
        Dim MyReg As RegistryKey
        MyReg = Registry.LocalMachine
        Try
            MyReg = MyReg.OpenSubKey("Software\LansaVik Co\MarketSMS\HttpPostInfo")
            Dim address As Object = MyReg.GetValue("Address")
            MyReg.Close()
            ' An empty or missing address returns the built-in template with {from}, {subject} and
            ' {content} tokens; this class does not substitute them.
            If address <> "" Then
                Return CStr(address)
            Else
                Return "http://www.someweb.web/web?from={from}&subject={subject}&content={content}"
            End If
        Catch
            Return "http://www.someweb.web/web?from={from}&subject={subject}&content={content}"
        End Try
    End Function


    ''' <summary>
    ''' Getters never reread the registry, so after construction this is the only way to pick up
    ''' stored modem values that changed outside this instance. All other cached fields keep their
    ''' current values.
    ''' </summary>
    Public Sub ReReadModemValues()
        m_ModemBaudRate = fReadModemBaudRate()
        m_ModemDataBits = fReadModemDataBits()
        m_ModemParity = fReadModemParity()
        m_ModemStopBits = fReadModemStopBits()
        m_ModemFlowControl = fReadModemFlowControl()
        m_ModemPIN = fReadModemPIN()
        m_ModemSendDelay = fReadModemSendDelay()
        m_ModemTimeout = fReadModemTimeout()
        m_ModemPreseted = fReadModemPreseted()
        m_ModemTimerCheck = fReadModemTimerCheck()
        m_ModemReadIntervalTimeout = fReadModemReadIntervalTimeout()
        m_ModemInitString = fReadModemInitString()
        ' Mail forwarding is reloaded here along with the modem values, although its value lives
        ' under MailInfo.
        m_MailForwarding = fReadMailForwarding()
    End Sub

    ''' <summary>
    ''' Loads every persisted field straight into its backing field rather than through the
    ''' properties, so construction writes nothing back to the registry. Each fRead catches its own
    ''' errors, so missing or unreadable keys produce defaults instead of a failing constructor.
    ''' </summary>
    Public Sub New()
        ' The instance always starts disconnected, whatever AutoConnect holds. This class only
        ' loads AutoConnect and never acts on it.
        m_Connected = False
        ' Reading order does not matter, because each fRead opens and closes its own subkey
        ' independently of the others.
        m_ComPort = fReadComPort()
        m_ConnectionMode = fReadConnectionMode()
        m_ConnWorkAs = fReadConnectionWorkAs()
        m_AutoConnect = fReadAutoConnect()
        m_SmscApiID = fReadSmscApiID()
        m_SmscAccount = fReadSmscAccount()
        ' Decryption happens here during construction, so a PrivateKey failure shows up as a blank
        ' password rather than an exception.
        m_SmscPassword = fReadSmscPassword()
        m_SmscFrom = fReadSmscFrom()
        m_MailFrom = fReadMailFrom()
        m_MailSubject = fReadMailSubject()
        m_MailSmtpServer = fReadMailSmtpServer()
        m_MailSmtpPort = fReadMailSmtpPort()
        m_MailSmtpUserName = fReadMailSmtpUserName()
        m_MailSmtpPassword = fReadMailSmtpPassword()
        m_MailConnName = fReadMailConnName()
        m_MailForwarding = fReadMailForwarding()
        m_MailForwardAddress = fReadMailForwardAddress()
        m_MailUseSSL = fReadMailUseSSL()
        m_ModemBaudRate = fReadModemBaudRate()
        m_ModemDataBits = fReadModemDataBits()
        m_ModemParity = fReadModemParity()
        m_ModemStopBits = fReadModemStopBits()
        m_ModemFlowControl = fReadModemFlowControl()
        m_ModemPIN = fReadModemPIN()
        m_ModemSendDelay = fReadModemSendDelay()
        m_ModemTimeout = fReadModemTimeout()
        m_ModemPreseted = fReadModemPreseted()
        m_ModemTimerCheck = fReadModemTimerCheck()
        m_ModemReadIntervalTimeout = fReadModemReadIntervalTimeout()
        m_ModemInitString = fReadModemInitString()
        m_SmscRouteAccount = fReadSmscRouteAccount()
        m_SmscRouteFrom = fReadSmscRouteFrom()
        m_SmscRoutePassword = fReadSmscRoutePassword()
        m_SmscRouteType = fReadSmscRouteType()
        m_SmscNet2SmsUser = fReadSmscNet2SmsUser()
        m_SmscNet2SmsPassword = fReadSmscNet2SmsPassword()
        m_SmscNet2SmsFrom = fReadSmscNet2SmsFrom()
        ' The three Conn2Phone settings have readers and writers in this class but are not loaded
        ' into any field here.
        m_HttpPostAddress = fReadHttpPostAddress()
    End Sub

End Class
