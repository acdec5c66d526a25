' Loads a connection's settings from the local-machine registry and writes each change back to it.
' Each private field initializer calls a matching fRead function, and these run in declaration
' order whenever an instance is built. Each reader opens its subkey on its own, reads one named
' value and returns a fixed default if the key or value is absent or cannot be converted, so
' building an instance never throws. Each property setter stores the new value in its field first
' and then calls a matching Writte routine that creates or opens the subkey and saves the value.
' ReReadModemValues reloads only the modem group, and the Connected flag is never saved.
Imports Microsoft.Win32.Registry

''' <summary>
''' Holds the settings of the first message connection. Every value is read once from the machine
''' registry when an instance is created, and every property setter writes straight back. Values
''' live under three subkeys of Software\LansaVik Co\MarketSMS: Connection1, MailInfo and Options.
''' </summary>
Public Class clsConnection1

#Region "Properites"
    ''' <summary>
    ''' Saved as a plain integer under "Connection1WorkAs" in the Connection1 subkey, because
    ''' WritteConnectionWorkAs takes an Integer. On read it is checked only against the lower bound
    ''' 0.
    ''' </summary>
    Public Enum SMSConnWorkAs
        Receiver = 0
        ReceiverSender = 1
    End Enum

    ''' <summary>
    ''' Saved as an integer under "Connection" in the Connection1 subkey, so 0 and 1 are the only
    ''' values that map to a named member.
    ''' </summary>
    Public Enum SMSConnectionMode
        Internet = 0
        ModemGSMAT = 1
    End Enum

    ''' <summary>
    ''' Kept in memory only: no reader or writer touches it, so every new instance starts
    ''' disconnected whatever the last run did.
    ''' </summary>
    Private m_Connected As Boolean = False
    ''' <summary>
    ''' Field initializers run before any constructor code, so the registry is read once per
    ''' instance, one value at a time. Each fRead call opens and closes its own key, so a full load
    ''' opens the registry about thirty times.
    ''' </summary>
    Private m_ComPort As String = fReadComPort() 'REG
    Private m_ConnectionMode As SMSConnectionMode = fReadConnectionMode() 'REG
    Private m_ConnWorkAs As SMSConnWorkAs = fReadConnectionWorkAs() 'REG
    Private m_AutoConnect As Boolean = fReadAutoConnect() 'REG
    'Mail
    Private m_MailPop3Server As String = fReadMailPop3Server() 'REG
    ''' <summary>
    ''' Integer values such as this port are passed to SetValue as Int32 and are stored as DWORD
    ''' numbers. The Short and Boolean fields below are stored as text instead, for example "3" or
    ''' "True".
    ''' </summary>
    Private m_MailPop3Port As Integer = fReadMailPop3Port() 'REG
    Private m_MailPop3UserName As String = fReadMailPop3UserName() 'REG
    ''' <summary>
    ''' Holds the password in plain text after fReadMailPop3Password has run it through
    ''' PrivateKey.Decrypt. Only the registry copy goes through PrivateKey.Encrypt.
    ''' </summary>
    Private m_MailPop3Password As String = fReadMailPop3Password() 'REG
    Private m_MailConnName As String = fReadMailConnName() 'REG
    ''' <summary>
    ''' Grouped with the mail settings, but its reader and writer use the Connection1 subkey, not
    ''' MailInfo.
    ''' </summary>
    Private m_MailTimerCheck As Integer = fReadMailTimerCheck() 'REG
    Private m_MailUseSSL As Boolean = fReadMailUseSSL() 'REG
    'Modem Options
    Private m_ModemBaudRate As String = fReadModemBaudRate() 'REG
    ''' <summary>
    ''' Baud rate and data bits are kept as strings, so they are stored and returned as text with no
    ''' numeric range check. For example, "8" comes back as "8".
    ''' </summary>
    Private m_ModemDataBits As String = fReadModemDataBits() 'REG
    ''' <summary>
    ''' Short fields are saved through SetValue as their text form, because only Int32 becomes a
    ''' DWORD. The reader converts the text back: "2" becomes 2, and text that will not convert to
    ''' Short makes the reader return its default.
    ''' </summary>
    Private m_ModemParity As Short = fReadModemParity() 'REG
    Private m_ModemStopBits As Short = fReadModemStopBits() 'REG
    Private m_ModemFlowControl As Short = fReadModemFlowControl() 'REG
    Private m_ModemPIN As String = fReadModemPIN() 'REG
    Private m_ModemSendDelay As Integer = fReadModemSendDelay() 'REG
    Private m_ModemTimeout As Integer = fReadModemTimeout() 'REG
    Private m_ModemPreseted As Short = fReadModemPreseted() 'REG
    Private m_ModemTimerCheck As Integer = fReadModemTimerCheck() 'REG
    Private m_ModemReadIntervalTimeout As Integer = fReadModemReadIntervalTimeout() 'REG
    Private m_ModemInitString As String = fReadModemInitString() 'REG
    Private m_ModemMsgMem As Short = fReadModemMsgMem() 'REG
    Private m_ModemAutoDelNewMsg As Boolean = fReadModemAutoDelNewMsg() 'REG

    ''' <summary>
    ''' These four are also backed by the Connection1 subkey even without the REG marker, but
    ''' ReReadModemValues does not refresh them.
    ''' </summary>
    Private m_Conn1PhoneAutoDelete As Boolean = fReadConn1PhoneAutoDelete()
    Private m_Conn1PhoneWaitTime As Short = fReadConn1PhoneWaitTime()
    Private m_Conn1PhoneTimerCheck As Integer = fReadConn1PhoneTimerCheck()
    Private m_Conn1PhoneParkingTimer As Integer = fReadConn1PhoneParkingTimer()

    ''' <summary>
    ''' Every setter in this class uses the same order: assign the field, then write the registry.
    ''' If the write throws, the exception reaches the caller while the field already holds the new
    ''' value, so memory and registry disagree until the next load.
    ''' </summary>
    Public Property ComPort() As String
        Get
            Return m_ComPort
        End Get
        Set(ByVal Value As String)
            m_ComPort = Value
            ' The setter does no validation: any string, including "" or Nothing, is passed
            ' straight to SetValue.
            WritteComPort(Value) 'REG
        End Set
    End Property

    Public Property ConnectionMode() As SMSConnectionMode
        Get
            Return m_ConnectionMode
        End Get
        Set(ByVal Value As SMSConnectionMode)
            m_ConnectionMode = Value
            ' The enum widens to Integer for WritteConnectionMode, so the registry gets a DWORD of
            ' 0 or 1.
            WritteConnectionMode(Value) 'REG
        End Set
    End Property

    Public Property ConnWorkAs() As SMSConnWorkAs
        Get
            Return m_ConnWorkAs
        End Get
        Set(ByVal Value As SMSConnWorkAs)
            m_ConnWorkAs = Value
            ' Saved under "Connection1WorkAs" in the Connection1 subkey, which
            ' fReadConnectionWorkAs reads back.
            WritteConnectionWorkAs(Value) 'REG
        End Set
    End Property

    Public Property AutoConnect() As Boolean
        Get
            Return m_AutoConnect
        End Get
        Set(ByVal Value As Boolean)
            m_AutoConnect = Value
            ' Saved in the Options subkey under "Auto connect Conn1" as the text "True" or
            ' "False".
            WritteAutoConnect(Value) 'REG
        End Set
    End Property
#End Region

#Region "Mail Properties"
    Public Property MailPop3Server() As String
        Get
            Return m_MailPop3Server
        End Get
        Set(ByVal Value As String)
            m_MailPop3Server = Value
            ' Saved as given. On the next load an empty string reads back as "".
            WritteMailPop3Server(Value) 'REG
        End Set
    End Property

    Public Property MailPop3Port() As Integer
        Get
            Return m_MailPop3Port
        End Get
        Set(ByVal Value As Integer)
            m_MailPop3Port = Value
            ' Saved as a DWORD. A negative value is written unchanged, but the next load turns it
            ' into 110.
            WritteMailPop3Port(Value) 'REG
        End Set
    End Property

    Public Property MailPop3UserName() As String
        Get
            Return m_MailPop3UserName
        End Get
        Set(ByVal Value As String)
            m_MailPop3UserName = Value
            WritteMailPop3UserName(Value) 'REG
        End Set
    End Property

    Public Property MailPop3Password() As String
        Get
            Return m_MailPop3Password
        End Get
        Set(ByVal Value As String)
            m_MailPop3Password = Value
            ' The writer encrypts the value before storing it. The field here keeps the plain text
            ' the caller passed.
            WritteMailPop3Password(Value) 'REG
        End Set
    End Property

    Public Property MailConnName() As String
        Get
            Return m_MailConnName
        End Get
        Set(ByVal Value As String)
            m_MailConnName = Value
            ' Unlike the server and user name, this value is read back with only a Nothing check,
            ' so an empty string survives a reload unchanged.
            WritteMailConnName(Value) 'REG
        End Set
    End Property

    Public Property MailTimerCheck() As Integer
        Get
            Return m_MailTimerCheck
        End Get
        Set(ByVal Value As Integer)
            m_MailTimerCheck = Value
            ' Written to the Connection1 subkey under "Mail timer check", matching where
            ' fReadMailTimerCheck reads it.
            WritteMailTimerCheck(Value) 'REG
        End Set
    End Property

    Public Property MailUseSSL() As Boolean
        Get
            Return m_MailUseSSL
        End Get
        Set(ByVal useSSL As Boolean)
            m_MailUseSSL = useSSL
            ' Saved as the text "True" or "False" under "useSSL" in MailInfo.
            WritteMailUseSSL(useSSL) 'REG
        End Set
    End Property

#End Region

#Region "Modem GSM AT Properites"

    'Modem Options
    Public Property ModemBaudRate() As String
        Get
            Return m_ModemBaudRate
        End Get
        Set(ByVal Value As String)
            m_ModemBaudRate = Value
            ' Stored as a string value. fReadModemBaudRate returns whatever text is there, with no
            ' check that it is a number.
            WritteModemBaudRate(Value) 'REG
        End Set
    End Property
    Public Property ModemDataBits() As String
        Get
            Return m_ModemDataBits
        End Get
        Set(ByVal Value As String)
            m_ModemDataBits = Value
            ' Stored as text under "Modem Data Bits". The default is "8" when nothing is stored.
            WritteModemDataBits(Value) 'REG
        End Set
    End Property
    Public Property ModemParity() As Short
        Get
            Return m_ModemParity
        End Get
        Set(ByVal Value As Short)
            m_ModemParity = Value
            ' Stored as text because the value is a Short. For example, 2 becomes "2" and is
            ' converted back to 2 on load.
            WritteModemParity(Value) 'REG
        End Set
    End Property
    Public Property ModemStopBits() As Short
        Get
            Return m_ModemStopBits
        End Get
        Set(ByVal Value As Short)
            m_ModemStopBits = Value
            ' Stored as text. When absent it reads back as 0.
            WritteModemStopBits(Value) 'REG
        End Set
    End Property
    Public Property ModemFlowControl() As Short
        Get
            Return m_ModemFlowControl
        End Get
        Set(ByVal Value As Short)
            m_ModemFlowControl = Value
            ' Stored as text. When absent it reads back as 1, unlike parity and stop bits, whose
            ' default is 0.
            WritteModemFlowControl(Value) 'REG
        End Set
    End Property
    Public Property ModemPIN() As String
        Get
            Return m_ModemPIN
        End Get
        Set(ByVal Value As String)
            m_ModemPIN = Value
            ' Written with SetValue as given, with no PrivateKey step, unlike the mail password.
            WritteModemPIN(Value) 'REG
        End Set
    End Property
    Public Property ModemSendDelay() As Integer
        Get
            Return m_ModemSendDelay
        End Get
        Set(ByVal Value As Integer)
            m_ModemSendDelay = Value
            ' An Integer, so it is stored as a DWORD. When absent it reads back as 1000.
            WritteModemSendDelay(Value) 'REG
        End Set
    End Property
    Public Property ModemTimeout() As Integer
        Get
            Return m_ModemTimeout
        End Get
        Set(ByVal Value As Integer)
            m_ModemTimeout = Value
            ' Stored as a DWORD under "Modem Timeout". When absent it reads back as 15000.
            WritteModemTimeout(Value) 'REG
        End Set
    End Property
    Public Property ModemPreseted() As Short
        Get
            Return m_ModemPreseted
        End Get
        Set(ByVal Value As Short)
            m_ModemPreseted = Value
            ' Stored as text. When absent it reads back as 0.
            WritteModemPreseted(Value) 'REG
        End Set
    End Property
    Public Property ModemTimerCheck() As Integer
        Get
            Return m_ModemTimerCheck
        End Get
        Set(ByVal Value As Integer)
            m_ModemTimerCheck = Value
            ' Stored under "Modem connection timer check", which is a different value name from
            ' the phone timer "Phone connection timer check", though both default to 5000.
            WritteModemTimerCheck(Value) 'REG
        End Set
    End Property
    Public Property ModemReadIntervalTimeout() As Integer
        Get
            Return m_ModemReadIntervalTimeout
        End Get
        Set(ByVal Value As Integer)
            m_ModemReadIntervalTimeout = Value
            ' Stored as a DWORD. When absent it reads back as 100.
            WritteModemReadIntervalTimeout(Value) 'REG
        End Set
    End Property
    Public Property ModemInitString() As String
        Get
            Return m_ModemInitString
        End Get
        Set(ByVal Value As String)
            m_ModemInitString = Value
            ' Saved as given. On reload an empty string and a missing value both come back as "".
            WritteModemInitString(Value) 'REG
        End Set
    End Property

    Public Property ModemMsgMem() As Short
        Get
            Return m_ModemMsgMem
        End Get
        Set(ByVal Value As Short)
            m_ModemMsgMem = Value
            ' Stored as text because the value is a Short. The reader goes through Integer first,
            ' so a stored number above 32767 fails the narrowing and reads back as 0.
            WritteModemMsgMem(Value) 'REG
        End Set
    End Property
    Public Property ModemAutoDelNewMsg() As Boolean
        Get
            Return m_ModemAutoDelNewMsg
        End Get
        Set(ByVal Value As Boolean)
            m_ModemAutoDelNewMsg = Value
            ' Stored as text "True" or "False". When absent it reads back as False.
            WritteModemAutoDelNewMsg(Value) 'REG
        End Set
    End Property


    Public Property Conn1PhoneAutoDelete() As Boolean
        Get
            Return m_Conn1PhoneAutoDelete
        End Get
        Set(ByVal Value As Boolean)
            m_Conn1PhoneAutoDelete = Value
            ' Stored as "True" or "False". On load, a missing Connection1 key gives True but a
            ' missing value in an existing key gives False.
            WritteConn1PhoneAutoDelete(Value)
        End Set
    End Property
    Public Property Conn1PhoneWaitTime() As Short
        Get
            Return m_Conn1PhoneWaitTime
        End Get
        Set(ByVal Value As Short)
            m_Conn1PhoneWaitTime = Value
            ' Stored as text because the value is a Short. For example, 15 becomes "15". A stored
            ' "40000" would not fit a Short and would reload as 10.
            WritteConn1PhoneWaitTime(Value)
        End Set
    End Property
    Public Property Conn1PhoneTimerCheck() As Integer
        Get
            Return m_Conn1PhoneTimerCheck
        End Get
        Set(ByVal Value As Integer)
            m_Conn1PhoneTimerCheck = Value
            ' Stored as a DWORD under "Phone connection timer check".
            WritteConn1PhoneTimerCheck(Value)
        End Set
    End Property
    Public Property Conn1PhoneParkingTimer() As Integer
        Get
            Return m_Conn1PhoneParkingTimer
        End Get
        Set(ByVal Value As Integer)
            m_Conn1PhoneParkingTimer = Value
            ' Stored as a DWORD under "SMS Parking timer".
            WritteConn1PhoneParkingTimer(Value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Only sets the flag: it opens no COM port and no mail session, and it reads none of the
    ''' settings above.
    ''' </summary>
    Public Sub Connect()
        m_Connected = True
    End Sub

    Public Sub Disconnect()
        m_Connected = False
    End Sub

    ''' <summary>
    ''' Setting this property has the same effect as Connect or Disconnect. Nothing here writes it
    ''' to the registry.
    ''' </summary>
    Public Property Connected() As Boolean
        Get
            Return m_Connected
        End Get
        Set(ByVal Value As Boolean)
            m_Connected = Value
        End Set
    End Property

#Region "Common properties and methods"

#Region "ComPort"
    ''' <summary>
    ''' Returns "COM1" in three cases: the Connection1 key is missing, because OpenSubKey returns
    ''' Nothing and GetValue then throws, which the Catch handles; the value is missing, because
    ''' late-bound Nothing compares equal to ""; or the value is empty.
    ''' </summary>
    Private Function fReadComPort() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            ' OpenSubKey with one argument opens the key read-only, which is enough here. The
            ' writers use CreateSubKey to get write access.
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("COM port")
            RegKey.Close()
            ' value is an Object, so this comparison is late-bound. A stored DWORD such as 3 makes
            ' the comparison try to turn "" into a number, which throws and falls through to
            ' "COM1".
            If value <> "" Then
                Return value
            Else
                Return "COM1"
            End If
        Catch
            Return "COM1"
        End Try
    End Function

    ''' <summary>
    ''' CreateSubKey opens the key for writing and creates it first if it does not exist. Nothing
    ''' here catches a failure, such as lacking write access to the local-machine hive, so the
    ''' exception surfaces in the ComPort setter.
    ''' </summary>
    Private Sub WritteComPort(ByVal ComPort As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("COM port", ComPort)
        RegKey.Close()
    End Sub
#End Region

#Region "Connection mode"
    ''' <summary>
    ''' Falls back to ModemGSMAT when the key cannot be opened or the stored number is negative.
    ''' </summary>
    Private Function fReadConnectionMode() As SMSConnectionMode
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Connection")
            RegKey.Close()
            ' There is only a lower-bound check, so a stored 1 returns ModemGSMAT and a stored -1
            ' takes the default branch. Any larger number is returned as an enum value with no
            ' named member.
            If value >= SMSConnectionMode.Internet Then
                Return value
            Else
                Return SMSConnectionMode.ModemGSMAT
            End If
        Catch
            Return SMSConnectionMode.ModemGSMAT
        End Try
    End Function

    ''' <summary>
    ''' Takes an Integer so that SetValue gets an Int32 and stores a DWORD rather than the enum's
    ''' name as text.
    ''' </summary>
    Private Sub WritteConnectionMode(ByVal ConnectionMode As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Connection", ConnectionMode)
        RegKey.Close()
    End Sub
#End Region

#Region "Connection workas"
    ''' <summary>
    ''' Mirrors fReadConnectionMode: a missing key or a negative number gives ReceiverSender.
    ''' </summary>
    Private Function fReadConnectionWorkAs() As SMSConnWorkAs
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Connection1WorkAs")
            RegKey.Close()
            ' A stored 0 passes the check and becomes Receiver. A stored 1 becomes ReceiverSender.
            If value >= SMSConnWorkAs.Receiver Then
                Return value
            Else
                Return SMSConnWorkAs.ReceiverSender
            End If
        Catch
            Return SMSConnWorkAs.ReceiverSender
        End Try
    End Function

    Private Sub WritteConnectionWorkAs(ByVal ConnectionWorkAs As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Connection1WorkAs", ConnectionWorkAs)
        RegKey.Close()
    End Sub
#End Region

#Region "Auto connect"
    ''' <summary>
    ''' Reads from the Options subkey, not Connection1. A missing key lands in the Catch and returns
    ''' False.
    ''' </summary>
    Private Function fReadAutoConnect() As Boolean
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        fReadAutoConnect = False
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
            Dim value
            value = RegKey.GetValue("Auto connect Conn1")
            RegKey.Close()
            ' The stored text "True" or "False" converts to Boolean on return, and a missing value
            ' (Nothing) converts to False. Text that is not a Boolean throws and is caught.
            Return value
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes "True" or "False" into Options, creating that key if needed.
    ''' </summary>
    Private Sub WritteAutoConnect(ByVal connect As Boolean)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
        RegKey.SetValue("Auto connect Conn1", connect)
        RegKey.Close()
    End Sub
#End Region

#End Region

#Region "Mail Pop3 server info"
    ''' <summary>
    ''' Stores the server name as given in the MailInfo subkey.
    ''' </summary>
    Private Sub WritteMailPop3Server(ByVal Pop3Server As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        RegKey.SetValue("Pop3Server", Pop3Server)
        RegKey.Close()
    End Sub
    ''' <summary>
    ''' Returns "" when MailInfo is missing, the value is missing or the value is empty. Any other
    ''' text is returned unchanged.
    ''' </summary>
    Private Function fReadMailPop3Server() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim value
            value = RegKey.GetValue("Pop3Server")
            RegKey.Close()
            If value <> "" Then
                Return value
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Passes an Int32, so the port is stored as a DWORD that fReadMailPop3Port can compare
    ''' numerically.
    ''' </summary>
    Private Sub WritteMailPop3Port(ByVal Pop3Port As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        RegKey.SetValue("Pop3Port", Pop3Port)
        RegKey.Close()
    End Sub
    Private Function fReadMailPop3Port() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim value
            value = RegKey.GetValue("Pop3Port")
            RegKey.Close()
            ' A missing value, a missing MailInfo key or a negative stored number gives port
            ' 110.
            If Not value Is Nothing AndAlso value >= 0 Then
                Return value
            Else
                Return 110
            End If
        Catch
            Return 110
        End Try
    End Function

    ''' <summary>
    ''' Stores the user name as given in MailInfo.
    ''' </summary>
    Private Sub WritteMailPop3UserName(ByVal Pop3UserName As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        RegKey.SetValue("Pop3UserName", Pop3UserName)
        RegKey.Close()
    End Sub
    ''' <summary>
    ''' Works the same way as fReadMailPop3Server: a missing key, a missing value and "" all give
    ''' "".
    ''' </summary>
    Private Function fReadMailPop3UserName() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim value
            value = RegKey.GetValue("Pop3UserName")
            RegKey.Close()
            If value <> "" Then
                Return value
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The plain text goes through PrivateKey.Encrypt, and only its result reaches the registry. If
    ''' Encrypt throws, nothing is written and the setter throws.
    ''' </summary>
    Private Sub WritteMailPop3Password(ByVal Pop3Password As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        RegKey.SetValue("Pop3Password", PrivateKey.Encrypt(Pop3Password))
        RegKey.Close()
    End Sub
    ''' <summary>
    ''' An empty or missing value returns "" without calling Decrypt. Any other stored text must be
    ''' what Decrypt accepts, because an exception from Decrypt is caught here and also turns into
    ''' "".
    ''' </summary>
    Private Function fReadMailPop3Password() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim value
            value = RegKey.GetValue("Pop3Password")
            RegKey.Close()
            If value <> "" Then
                Return PrivateKey.Decrypt(value)
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Stores the name as given in MailInfo.
    ''' </summary>
    Private Sub WritteMailConnName(ByVal ConnName As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        RegKey.SetValue("ConnName", ConnName)
        RegKey.Close()
    End Sub
    ''' <summary>
    ''' Checks only for Nothing, so an empty stored string is returned as "" through the first
    ''' branch, with the same result as a missing value.
    ''' </summary>
    Private Function fReadMailConnName() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim value
            value = RegKey.GetValue("ConnName")
            RegKey.Close()
            If Not value Is Nothing Then
                Return value
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Writes "True" or "False" under "useSSL".
    ''' </summary>
    Private Sub WritteMailUseSSL(ByVal useSSL As Boolean)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        RegKey.SetValue("useSSL", useSSL)
        RegKey.Close()
    End Sub
    ''' <summary>
    ''' A missing MailInfo key is caught and gives False, and so does a missing value.
    ''' </summary>
    Private Function fReadMailUseSSL() As Boolean
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim value
            value = RegKey.GetValue("useSSL")
            RegKey.Close()
            If Not value Is Nothing Then
                ' The stored text converts on return: "True" gives True. Any text that is not a
                ' Boolean throws and is caught as False.
                Return value
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function
#End Region

#Region "Conn1 Phone delete and wait time"
    ''' <summary>
    ''' Returns True only when the Connection1 key cannot be opened or the stored text cannot be
    ''' converted.
    ''' </summary>
    Private Function fReadConn1PhoneAutoDelete() As Boolean
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("PhoneAutoDelete")
            RegKey.Close()
            ' CType of Nothing to Boolean is False, so an existing key without this value gives
            ' False, not the Catch default True.
            Return CType(value, Boolean)
        Catch
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Saved as "True" or "False" under "PhoneAutoDelete".
    ''' </summary>
    Private Sub WritteConn1PhoneAutoDelete(ByVal [delete] As Boolean)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("PhoneAutoDelete", [delete])
        RegKey.Close()
    End Sub

    ''' <summary>
    ''' Returns 10 when the key or value is missing.
    ''' </summary>
    Private Function fReadConn1PhoneWaitTime() As Short
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Phone connection wait time")
            RegKey.Close()
            If value Is Nothing Then
                Return 10
            Else
                ' The stored text is narrowed to Short on return. For example, "12" gives 12,
                ' while "40000" overflows, is caught and gives 10.
                Return value
            End If
        Catch
            Return 10
        End Try
    End Function

    ''' <summary>
    ''' A Short, so SetValue stores the text form, for example "10".
    ''' </summary>
    Private Sub WritteConn1PhoneWaitTime(ByVal time As Short)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Phone connection wait time", time)
        RegKey.Close()
    End Sub

    ''' <summary>
    ''' Returns 5000 when the key or value is missing, or when the stored value will not convert to
    ''' Integer.
    ''' </summary>
    Private Function fReadConn1PhoneTimerCheck() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Phone connection timer check")
            RegKey.Close()
            If value Is Nothing Then
                Return 5000
            Else
                Return value
            End If
        Catch
            Return 5000
        End Try
    End Function

    ''' <summary>
    ''' Stored as a DWORD under "Phone connection timer check".
    ''' </summary>
    Private Sub WritteConn1PhoneTimerCheck(ByVal timer As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Phone connection timer check", timer)
        RegKey.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as the phone timer check, with the same default of 5000, but under "SMS Parking
    ''' timer".
    ''' </summary>
    Private Function fReadConn1PhoneParkingTimer() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("SMS Parking timer")
            RegKey.Close()
            If value Is Nothing Then
                Return 5000
            Else
                Return value
            End If
        Catch
            Return 5000
        End Try
    End Function

    ''' <summary>
    ''' Stored as a DWORD under "SMS Parking timer".
    ''' </summary>
    Private Sub WritteConn1PhoneParkingTimer(ByVal timer As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("SMS Parking timer", timer)
        RegKey.Close()
    End Sub
#End Region

#Region "Mail timer check"
    ''' <summary>
    ''' Reads from Connection1, not MailInfo. Returns 60000 when the key or value is missing.
    ''' </summary>
    Private Function fReadMailTimerCheck() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Mail timer check")
            RegKey.Close()
            If value Is Nothing Then
                Return 60000
            Else
                Return value
            End If
        Catch
            Return 60000
        End Try
    End Function

    ''' <summary>
    ''' Writes to Connection1, so this mail setting does not sit with the other MailInfo values.
    ''' </summary>
    Private Sub WritteMailTimerCheck(ByVal timer As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Mail timer check", timer)
        RegKey.Close()
    End Sub
#End Region

#Region "Modem properites"
#Region "Baud Rate"
    ''' <summary>
    ''' Returns "9600" when the key or value is missing. Otherwise it returns the stored value
    ''' converted to String, so a DWORD 19200 would come back as "19200".
    ''' </summary>
    Private Function fReadModemBaudRate() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Baud Rate")
            RegKey.Close()
            If value Is Nothing Then
                Return "9600"
            Else
                Return value
            End If
        Catch
            Return "9600"
        End Try
    End Function

    ''' <summary>
    ''' Stored as a string value.
    ''' </summary>
    Private Sub WritteModemBaudRate(ByVal rate As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Baud Rate", rate)
        RegKey.Close()
    End Sub
#End Region

#Region "Data bits"
    ''' <summary>
    ''' Returns "8" when the key or value is missing.
    ''' </summary>
    Private Function fReadModemDataBits() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Data Bits")
            RegKey.Close()
            If value Is Nothing Then
                Return "8"
            Else
                Return value
            End If
        Catch
            Return "8"
        End Try
    End Function

    ''' <summary>
    ''' Stored as a string value under "Modem Data Bits".
    ''' </summary>
    Private Sub WritteModemDataBits(ByVal bits As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Data Bits", bits)
        RegKey.Close()
    End Sub
#End Region

#Region "Parity"
    ''' <summary>
    ''' Returns 0 when missing. A stored value is narrowed to Short, and a failed conversion also
    ''' gives 0 through the Catch.
    ''' </summary>
    Private Function fReadModemParity() As Short
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Parity")
            RegKey.Close()
            If value Is Nothing Then
                Return 0
            Else
                Return value
            End If
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Stored as text because the value is a Short.
    ''' </summary>
    Private Sub WritteModemParity(ByVal parity As Short)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Parity", parity)
        RegKey.Close()
    End Sub
#End Region

#Region "stop bits"
    ''' <summary>
    ''' Same pattern as parity, with a default of 0.
    ''' </summary>
    Private Function fReadModemStopBits() As Short
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Stop Bits")
            RegKey.Close()
            If value Is Nothing Then
                Return 0
            Else
                Return value
            End If
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Stored as text because the value is a Short.
    ''' </summary>
    Private Sub WritteModemStopBits(ByVal bits As Short)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Stop Bits", bits)
        RegKey.Close()
    End Sub
#End Region

#Region "flow control"
    ''' <summary>
    ''' Defaults to 1 when missing or unreadable, not 0 as parity and stop bits do.
    ''' </summary>
    Private Function fReadModemFlowControl() As Short
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Flow Control")
            RegKey.Close()
            If value Is Nothing Then
                Return 1
            Else
                Return value
            End If
        Catch
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Stored as text because the value is a Short.
    ''' </summary>
    Private Sub WritteModemFlowControl(ByVal flow As Short)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Flow Control", flow)
        RegKey.Close()
    End Sub
#End Region

#Region "PIN"
    ''' <summary>
    ''' Checks only for Nothing, so a stored empty string is returned as "" through the else branch.
    ''' </summary>
    Private Function fReadModemPIN() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem PIN")
            RegKey.Close()
            If value Is Nothing Then
                Return ""
            Else
                Return value
            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Stored as given under "Modem PIN".
    ''' </summary>
    Private Sub WritteModemPIN(ByVal pin As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem PIN", pin)
        RegKey.Close()
    End Sub
#End Region

#Region "Send Delay"
    ''' <summary>
    ''' Returns 1000 when the key or value is missing.
    ''' </summary>
    Private Function fReadModemSendDelay() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Send Delay")
            RegKey.Close()
            If value Is Nothing Then
                Return 1000
            Else
                Return value
            End If
        Catch
            Return 1000
        End Try
    End Function

    ''' <summary>
    ''' Stored as a DWORD.
    ''' </summary>
    Private Sub WritteModemSendDelay(ByVal delay As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Send Delay", delay)
        RegKey.Close()
    End Sub
#End Region

#Region "Timeout"
    ''' <summary>
    ''' Returns 15000 when the key or value is missing.
    ''' </summary>
    Private Function fReadModemTimeout() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Timeout")
            RegKey.Close()
            If value Is Nothing Then
                Return 15000
            Else
                Return value
            End If
        Catch
            Return 15000
        End Try
    End Function

    ''' <summary>
    ''' Stored as a DWORD under "Modem Timeout".
    ''' </summary>
    Private Sub WritteModemTimeout(ByVal timeout As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Timeout", timeout)
        RegKey.Close()
    End Sub
#End Region

#Region "Preseted"
    ''' <summary>
    ''' Returns 0 when missing or unreadable. Stored text is narrowed to Short.
    ''' </summary>
    Private Function fReadModemPreseted() As Short
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Preseted")
            RegKey.Close()
            If value Is Nothing Then
                Return 0
            Else
                Return value
            End If
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Stored as text because the value is a Short.
    ''' </summary>
    Private Sub WritteModemPreseted(ByVal preseted As Short)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Preseted", preseted)
        RegKey.Close()
    End Sub
#End Region

#Region "Timer check"
    ''' <summary>
    ''' Returns 5000 when the key or value is missing.
    ''' </summary>
    Private Function fReadModemTimerCheck() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem connection timer check")
            RegKey.Close()
            If value Is Nothing Then
                Return 5000
            Else
                Return value
            End If
        Catch
            Return 5000
        End Try
    End Function

    ''' <summary>
    ''' Stored as a DWORD under "Modem connection timer check".
    ''' </summary>
    Private Sub WritteModemTimerCheck(ByVal check As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem connection timer check", check)
        RegKey.Close()
    End Sub
#End Region

#Region "Read Interval Timeout"
    ''' <summary>
    ''' Returns 100 when the key or value is missing.
    ''' </summary>
    Private Function fReadModemReadIntervalTimeout() As Integer
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Read Interval Timeout")
            RegKey.Close()
            If value Is Nothing Then
                Return 100
            Else
                Return value
            End If
        Catch
            Return 100
        End Try
    End Function

    ''' <summary>
    ''' Stored as a DWORD.
    ''' </summary>
    Private Sub WritteModemReadIntervalTimeout(ByVal timeout As Integer)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Read Interval Timeout", timeout)
        RegKey.Close()
    End Sub
#End Region

#Region "Init string"
    ''' <summary>
    ''' Uses the empty-string check, like the COM port reader, so missing, empty and non-text values
    ''' all give "".
    ''' </summary>
    Private Function fReadModemInitString() As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem Init String")
            RegKey.Close()
            ' A DWORD stored here would make the late-bound comparison throw, and the Catch would
            ' return "".
            If value <> "" Then
                Return value
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Stored as given under "Modem Init String".
    ''' </summary>
    Private Sub WritteModemInitString(ByVal init As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem Init String", init)
        RegKey.Close()
    End Sub
#End Region

#Region "MsgMem"
    ''' <summary>
    ''' Returns 0 when the key or value is missing.
    ''' </summary>
    Private Function fReadModemMsgMem() As Short
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem message memory")
            RegKey.Close()
            If value Is Nothing Then
                Return 0
            Else
                ' Converts to Integer first and then narrows to Short on return. For example, "5"
                ' gives 5, while "70000" converts to Integer but overflows Short and is caught as
                ' 0.
                Return CType(value, Integer)
            End If
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Stored as text because the value is a Short.
    ''' </summary>
    Private Sub WritteModemMsgMem(ByVal mem As Short)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem message memory", mem)
        RegKey.Close()
    End Sub
#End Region

#Region "Modem auto delete new message"
    ''' <summary>
    ''' A missing key is caught as False, and a missing value converts from Nothing to False.
    ''' </summary>
    Private Function fReadModemAutoDelNewMsg() As Boolean
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        Try
            RegKey = RegKey.OpenSubKey("Software\LansaVik Co\MarketSMS\Connection1")
            Dim value
            value = RegKey.GetValue("Modem auto delete new message")
            RegKey.Close()
            ' Converts the stored "True" or "False" text on return. Anything that is not a Boolean
            ' throws and is caught.
            Return value
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Written as "True" or "False" under "Modem auto delete new message".
    ''' </summary>
    Private Sub WritteModemAutoDelNewMsg(ByVal delete As Boolean)
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Connection1")
        RegKey.SetValue("Modem auto delete new message", delete)
        RegKey.Close()
    End Sub
#End Region

#End Region

#Region "New Methods"
    ''' <summary>
    ''' Reloads the modem fields in the same order as their initializers, so changes another
    ''' instance or process made in the registry show up here. It bypasses the setters, so nothing
    ''' is written back. The connection, mail and Conn1Phone fields keep the values they were loaded
    ''' with.
    ''' </summary>
    Public Sub ReReadModemValues()
        m_ModemBaudRate = fReadModemBaudRate() 'REG
        m_ModemDataBits = fReadModemDataBits() 'REG
        m_ModemParity = fReadModemParity() 'REG
        m_ModemStopBits = fReadModemStopBits() 'REG
        m_ModemFlowControl = fReadModemFlowControl() 'REG
        m_ModemPIN = fReadModemPIN() 'REG
        m_ModemSendDelay = fReadModemSendDelay() 'REG
        m_ModemTimeout = fReadModemTimeout() 'REG
        m_ModemPreseted = fReadModemPreseted() 'REG
        m_ModemTimerCheck = fReadModemTimerCheck() 'REG
        m_ModemReadIntervalTimeout = fReadModemReadIntervalTimeout() 'REG
        m_ModemInitString = fReadModemInitString() 'REG
        m_ModemMsgMem = fReadModemMsgMem() 'REG
        m_ModemAutoDelNewMsg = fReadModemAutoDelNewMsg() 'REG
    End Sub
#End Region

End Class
