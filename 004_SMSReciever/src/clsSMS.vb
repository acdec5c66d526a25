' Holds the SMS options and the current message, with most options kept in several keys under
' HKEY_LOCAL_MACHINE. The constructor loads each persisted option through its fRead function,
' which falls back to a fixed default when the key or value is missing or can't be converted.
' Setters of persisted options first store the value in the field and then write it straight to
' the registry. The message fields (addresses, text and subject), Status and TextType live only in
' memory. ReReadValues and ReReadValues2 refresh a few options after construction, and the rest
' keep the values loaded by the constructor.
Imports Microsoft.Win32
Public Class clsSMS

    Enum SMSStatus
        ReceivingSMS
        SendingSMS
        FreeToSend
    End Enum

    ''' <summary>
    ''' This enum is stored in the registry as its Integer value through WritteAction, so reordering
    ''' its members changes what the stored numbers mean.
    ''' </summary>
    Enum SMSAction
        SendTextMessage
        SendNewsFlashMessage
    End Enum

    ''' <summary>
    ''' This enum is stored as its Integer value through WritteSendType. Allways is member 0, which
    ''' is what a missing value converts to.
    ''' </summary>
    Enum SMSSendType
        Allways
        Never
        WhenDataFound
    End Enum

    ''' <summary>
    ''' The enum's underlying type is Byte. TextType holds it in memory only and never saves it.
    ''' </summary>
    Public Enum SMSTextType As Byte
        OriginalText
        DataText
    End Enum

    Private m_SCAddress As String
    Private m_SmsOtherEndAddress As String
    Private m_SmsText As String
    Private m_SmsSubject As String
    Private m_Status As SMSStatus
    Private m_Action As SMSAction
    Private m_SendType As SMSSendType
    ''' <summary>
    ''' The field is loaded as 255 when no usable value is stored (see fReadValidity).
    ''' </summary>
    Private m_Validity As Short
    Private m_AuthorizationRequired As Boolean
    Private m_CreditsRequired As Boolean
    Private m_WorkAsServer As Boolean
    Private m_Parking As Boolean
    Private m_SMSTextType As SMSTextType
    Private m_ReadSmsPhoneMemory As Boolean
    Private m_InternationalPhoneCode As String
    Private m_MailForwardAddress As String
    Private m_TypeUnicode As Boolean

    ''' <summary>
    ''' The setter writes through to the registry at once. The field is updated before the write, so
    ''' if the write throws, the value in memory and the stored value differ.
    ''' </summary>
    Public Property Action() As clsSMS.SMSAction
        Get
            Return m_Action
        End Get
        Set(ByVal value As clsSMS.SMSAction)
            m_Action = value
            WritteAction(value)
        End Set
    End Property

    ''' <summary>
    ''' Status is not persisted, and the constructor never sets it, so a new instance starts at
    ''' ReceivingSMS, the zero member.
    ''' </summary>
    Public Property Status() As clsSMS.SMSStatus
        Get
            Return m_Status
        End Get
        Set(ByVal value As clsSMS.SMSStatus)
            m_Status = value
        End Set
    End Property

    ''' <summary>
    ''' The setter writes the enum as an Integer DWORD, and fReadSendType converts that DWORD back.
    ''' </summary>
    Public Property SendType() As clsSMS.SMSSendType
        Get
            Return m_SendType
        End Get
        Set(ByVal value As clsSMS.SMSSendType)
            m_SendType = value
            WritteSendType(value)
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value through WritteValidity as text, which fReadValidity parses back
    ''' into a Short.
    ''' </summary>
    Public Property Validity() As Short
        Get
            Return m_Validity
        End Get
        Set(ByVal value As Short)
            m_Validity = value
            WritteValidity(value)
        End Set
    End Property

    Public Property AuthorizationRequired() As Boolean
        Get
            Return m_AuthorizationRequired
        End Get
        Set(ByVal value As Boolean)
            m_AuthorizationRequired = value
            WritteAuthorizationRequired(value)
        End Set
    End Property

    Public Property CreditsRequired() As Boolean
        Get
            Return m_CreditsRequired
        End Get
        Set(ByVal value As Boolean)
            m_CreditsRequired = value
            WritteCreditsRequired(value)
        End Set
    End Property

    ''' <summary>
    ''' The setter persists to the Options subkey, and a missing value there is read as True.
    ''' </summary>
    Public Property TypeUnicode() As Boolean
        Get
            Return m_TypeUnicode
        End Get
        Set(ByVal value As Boolean)
            m_TypeUnicode = value
            WritteTypeUnicode(value)
        End Set
    End Property

    ''' <summary>
    ''' SCAddress, SmsOtherEndAddress, SmsText and SmsSubject have no registry backing here and
    ''' start as Nothing.
    ''' </summary>
    Public Property SCAddress() As String
        Get
            Return m_SCAddress
        End Get
        Set(ByVal value As String)
            m_SCAddress = value
        End Set
    End Property

    Public Property SmsOtherEndAddress() As String
        Get
            Return m_SmsOtherEndAddress
        End Get
        Set(ByVal value As String)
            m_SmsOtherEndAddress = value
        End Set
    End Property

    Public Property SmsText() As String
        Get
            Return m_SmsText
        End Get
        Set(ByVal value As String)
            m_SmsText = value
        End Set
    End Property

    Public Property SmsSubject() As String
        Get
            Return m_SmsSubject
        End Get
        Set(ByVal value As String)
            m_SmsSubject = value
        End Set
    End Property

    ''' <summary>
    ''' The setter persists the value. When nothing is stored, fReadWorkAsServer reads the option as
    ''' True.
    ''' </summary>
    Public Property WorkAsServer() As Boolean
        Get
            Return m_WorkAsServer
        End Get
        Set(ByVal value As Boolean)
            m_WorkAsServer = value
            WritteWorkAsServer(value)
        End Set
    End Property

    Public Property Parking() As Boolean
        Get
            Return m_Parking
        End Get
        Set(ByVal value As Boolean)
            m_Parking = value
            WritteParking(value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike most options, TextType is not saved, and it starts as OriginalText.
    ''' </summary>
    Public Property TextType() As clsSMS.SMSTextType
        Get
            Return m_SMSTextType
        End Get
        Set(ByVal value As clsSMS.SMSTextType)
            m_SMSTextType = value
        End Set
    End Property

    ''' <summary>
    ''' ReadSmsPhoneMemory, InternationalPhoneCode and MailForwardAddress are read from and written
    ''' to a different root key than the other options. Each one's reader and writer use the same
    ''' key.
    ''' </summary>
    Public Property ReadSmsPhoneMemory() As Boolean
        Get
            Return m_ReadSmsPhoneMemory
        End Get
        Set(ByVal value As Boolean)
            m_ReadSmsPhoneMemory = value
            WritteReadSmsPhoneMemory(value)
        End Set
    End Property

    Public Property InternationalPhoneCode() As String
        Get
            Return m_InternationalPhoneCode
        End Get
        Set(ByVal value As String)
            m_InternationalPhoneCode = value
            WritteInternationalPhoneCode(value)
        End Set
    End Property

    Public Property MailForwardAddress() As String
        Get
            Return m_MailForwardAddress
        End Get
        Set(ByVal value As String)
            m_MailForwardAddress = value
            WritteMailForwardAddress(value)
        End Set
    End Property

#Region " Action "

    ''' <summary>
    ''' A missing key makes GetValue throw, which returns SendTextMessage. A missing value arrives
    ''' as Nothing and converts to 0, which is also SendTextMessage. Stored numbers are converted as
    ''' they are, so a 7 becomes SMSAction value 7 even though no member has that value.
    ''' </summary>
    Private Function fReadAction() As clsSMS.SMSAction
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS")
            Dim obj As Object = mkSMS.GetValue("Action")
            mkSMS.Close()
            Dim SMSServer As SMSAction = obj
            Return SMSServer
        Catch
            Return SMSAction.SendTextMessage
        End Try
    End Function

    ''' <summary>
    ''' Uses the same conversion as fReadAction. A missing key and a missing value both give
    ''' Allways, because it is member 0.
    ''' </summary>
    Private Function fReadSendType() As clsSMS.SMSSendType
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS")
            Dim obj As Object = mkSMS.GetValue("SendType")
            mkSMS.Close()
            Dim SMSServer As SMSSendType = obj
            Return SMSServer
        Catch
            Return SMSSendType.Allways
        End Try
    End Function

    ''' <summary>
    ''' The enum is taken as an Integer so that SetValue stores a DWORD, which fReadAction converts
    ''' back.
    ''' </summary>
    Private Sub WritteAction(ByVal Action As Integer)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS")
        mkSMS.SetValue("Action", Action)
        mkSMS.Close()
    End Sub

    Private Sub WritteSendType(ByVal SendType As Integer)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS")
        mkSMS.SetValue("SendType", SendType)
        mkSMS.Close()
    End Sub

#End Region

#Region " AuthorizationRequired "

    ''' <summary>
    ''' A Boolean isn't one of the types SetValue maps to a DWORD, so SetValue stores it as the text
    ''' "True" or "False". The implicit conversion here turns that text back into a Boolean. A
    ''' missing value converts from Nothing to False.
    ''' </summary>
    Private Function fReadAuthorizationRequired() As Boolean
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS")
            Dim obj As Object = mkSMS.GetValue("Authorization")
            mkSMS.Close()
            Dim b As Boolean = obj
            Return b
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes under the value name "Authorization", which is the same name
    ''' fReadAuthorizationRequired reads.
    ''' </summary>
    Private Sub WritteAuthorizationRequired(ByVal AuthorizationRequired As Boolean)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS")
        mkSMS.SetValue("Authorization", AuthorizationRequired)
        mkSMS.Close()
    End Sub

#End Region

#Region " CreditsRequired "

    ''' <summary>
    ''' Reads the value named "Credits", the name WritteCreditsRequired writes. Nothing and any
    ''' failure both give False.
    ''' </summary>
    Private Function fReadCreditsRequired() As Boolean
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS")
            Dim obj As Object = mkSMS.GetValue("Credits")
            mkSMS.Close()
            Dim b As Boolean = obj
            Return b
        Catch
            Return False
        End Try
    End Function

    Private Sub WritteCreditsRequired(ByVal CreditsRequired As Boolean)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS")
        mkSMS.SetValue("Credits", CreditsRequired)
        mkSMS.Close()
    End Sub

#End Region

#Region " Validity "

    ''' <summary>
    ''' Unlike the Boolean readers above, this checks for Nothing, so an absent value gives 255
    ''' instead of converting to 0. WritteValidity passes a Short, which SetValue stores as text
    ''' such as "144", and the conversion here parses it back. Text that doesn't fit a Short throws
    ''' and also gives 255.
    ''' </summary>
    Private Function fReadValidity() As Short
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS")
            Dim obj As Object = mkSMS.GetValue("Validity")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim s As Short = obj
                Return s
            Else
                Return 255
            End If
        Catch
            Return 255
        End Try
    End Function

    Private Sub WritteValidity(ByVal Validity As Short)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS")
        mkSMS.SetValue("Validity", Validity)
        mkSMS.Close()
    End Sub

#End Region

#Region " WorkAsServer "

    ''' <summary>
    ''' Returns True when the value is absent and on any error, so an empty key reads as working as
    ''' a server.
    ''' </summary>
    Private Function fReadWorkAsServer() As Boolean
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS")
            Dim obj As Object = mkSMS.GetValue("WorkAsServer")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim b As Boolean = obj
                Return b
            Else
                Return True
            End If
        Catch
            Return True
        End Try
    End Function

    Private Sub WritteWorkAsServer(ByVal WorkAsServer As Boolean)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS")
        mkSMS.SetValue("WorkAsServer", WorkAsServer)
        mkSMS.Close()
    End Sub

#End Region

#Region " Parking "

    ''' <summary>
    ''' Reads the value named "SmsParking", the name WritteParking writes. Absence and errors both
    ''' give False.
    ''' </summary>
    Private Function fReadParking() As Boolean
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS")
            Dim obj As Object = mkSMS.GetValue("SmsParking")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim b As Boolean = obj
                Return b
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    Private Sub WritteParking(ByVal Parking As Boolean)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS")
        mkSMS.SetValue("SmsParking", Parking)
        mkSMS.Close()
    End Sub

#End Region

#Region " ReadSmsPhoneMemory "

    ''' <summary>
    ''' Reads from the Options subkey of the separate root key, the same place
    ''' WritteReadSmsPhoneMemory writes to. Absence and errors both give False.
    ''' </summary>
    Private Function fReadReadSmsPhoneMemory() As Boolean
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
            Dim obj As Object = mkSMS.GetValue("ReadSmsPhoneMemory")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim b As Boolean = obj
                Return b
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    Private Sub WritteReadSmsPhoneMemory(ByVal ReadSmsPhoneMemory As Boolean)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
        mkSMS.SetValue("ReadSmsPhoneMemory", ReadSmsPhoneMemory)
        mkSMS.Close()
    End Sub

#End Region

#Region " InternationalPhoneCode "

    ''' <summary>
    ''' An absent or unreadable value becomes an empty string rather than Nothing, so the field
    ''' always holds a string after loading.
    ''' </summary>
    Private Function fReadInternationalPhoneCode() As String
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\LansaVik Co\MarketSMS\Options")
            Dim obj As Object = mkSMS.GetValue("InternationalPhoneCode")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim s As String = obj
                Return s
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function

    Private Sub WritteInternationalPhoneCode(ByVal InternationalPhoneCode As String)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\Options")
        mkSMS.SetValue("InternationalPhoneCode", InternationalPhoneCode)
        mkSMS.Close()
    End Sub

#End Region

#Region " InternetTimerCheck "

    Private Function fReadInternetTimerCheck() As Integer
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Options")
            Dim obj As Object = mkSMS.GetValue("Internet connection timer check")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim i As Integer = obj
                Return i
            Else
                Return 10000
            End If
        Catch
            Return 10000
        End Try
    End Function

#End Region

#Region " MailForwardAddress "

    ''' <summary>
    ''' Reads from the MailInfo subkey of the separate root key, where WritteMailForwardAddress
    ''' writes. An absent or unreadable value becomes an empty string.
    ''' </summary>
    Private Function fReadMailForwardAddress() As String
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
            Dim obj As Object = mkSMS.GetValue("MailForwardAddress")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim s As String = obj
                Return s
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function

    Private Sub WritteMailForwardAddress(ByVal MailForwardAddress As String)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\LansaVik Co\MarketSMS\MailInfo")
        mkSMS.SetValue("MailForwardAddress", MailForwardAddress)
        mkSMS.Close()
    End Sub

#End Region

#Region " TypeUnicode "

    ''' <summary>
    ''' Returns True both when the value is absent and on any failure, matching the WorkAsServer
    ''' default and not the other Boolean options.
    ''' </summary>
    Private Function fReadTypeUnicode() As Boolean
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Options")
            Dim obj As Object = mkSMS.GetValue("TypeUnicode")
            mkSMS.Close()
            If Not obj Is Nothing Then
                Dim b As Boolean = obj
                Return (b)
            Else
                Return True
            End If
        Catch
            Return True
        End Try
    End Function

    Private Sub WritteTypeUnicode(ByVal TypeUnicode As Boolean)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Options")
        mkSMS.SetValue("TypeUnicode", TypeUnicode)
        mkSMS.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Loads every persisted option from the registry. Each reader catches its own failures, so a
    ''' missing key or a bad value doesn't stop construction. Status, TextType and the message
    ''' fields keep their type defaults.
    ''' </summary>
    Public Sub New()
        m_Action = fReadAction()
        m_SendType = fReadSendType()
        m_Validity = fReadValidity()
        m_AuthorizationRequired = fReadAuthorizationRequired()
        m_CreditsRequired = fReadCreditsRequired()
        m_WorkAsServer = fReadWorkAsServer()
        m_Parking = fReadParking()
        m_ReadSmsPhoneMemory = fReadReadSmsPhoneMemory()
        m_InternationalPhoneCode = fReadInternationalPhoneCode()
        m_MailForwardAddress = fReadMailForwardAddress()
        m_TypeUnicode = fReadTypeUnicode()
    End Sub

    ''' <summary>
    ''' Refreshes only the two phone options and the mail forward address. Other fields keep the
    ''' values from construction even if the registry changed since.
    ''' </summary>
    Public Sub ReReadValues()
        m_ReadSmsPhoneMemory = fReadReadSmsPhoneMemory()
        m_InternationalPhoneCode = fReadInternationalPhoneCode()
        m_MailForwardAddress = fReadMailForwardAddress()
    End Sub

    ''' <summary>
    ''' Refreshes only TypeUnicode, apart from ReReadValues, so a caller can reload it without also
    ''' reloading the three options that ReReadValues reads.
    ''' </summary>
    Public Sub ReReadValues2()
        m_TypeUnicode = fReadTypeUnicode()
    End Sub

End Class
