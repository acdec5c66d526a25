' Loads the message database settings (a database file path, a connection string setting whose
' default is a SELECT query, a receive column name, a numeric type and a password) from the
' DataReceiveSend key under HKEY_LOCAL_MACHINE and exposes them as read-only properties. The
' constructor calls ReadAllData, which fills every field through its own fRead function; each
' reader falls back to a built-in value when the key can't be opened or the stored value can't be
' converted. SetDefaultValues writes the built-in values to the registry and then rereads them
' into the fields. ReceiveStringType is derived last, from the receive string that was just
' loaded.
Imports Microsoft.Win32
Public Class DatabaseConnection

    Private m_Path As String
    Private m_ConnectionString As String
    Private m_ReceiveString As String
    Private m_Type As Integer
    Private m_Password As String
    ''' <summary>
    ''' Holds either "Integer" or "String"; only ReadReceiveStringType assigns it.
    ''' </summary>
    Private m_ReceiveStringType As String

    Public ReadOnly Property Path() As String
        Get
            Return m_Path
        End Get
    End Property

    Public ReadOnly Property ConnectionString() As String
        Get
            Return m_ConnectionString
        End Get
    End Property

    Public ReadOnly Property ReceiveString() As String
        Get
            Return m_ReceiveString
        End Get
    End Property

    Public ReadOnly Property Type() As Integer
        Get
            Return m_Type
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return m_Password
        End Get
    End Property

    Public ReadOnly Property ReceiveStringType() As String
        Get
            Return m_ReceiveStringType
        End Get
    End Property

    ''' <summary>
    ''' Mid is 1-based, so this compares characters 8 to 11. For "SELECT STR(x)", the seven
    ''' characters of "SELECT " come first, "STR(" matches and the result is "Integer". The default
    ''' "SMSRecieve" has only ten characters, so Mid yields "eve" and the result is "String". Any
    ''' exception also gives "String".
    ''' </summary>
    Private Sub ReadReceiveStringType()
        Try
            If Mid(m_ReceiveString, 8, 4) = "STR(" Then
                m_ReceiveStringType = "Integer"
            Else
                m_ReceiveStringType = "String"
            End If
        Catch
            m_ReceiveStringType = "String"
        End Try
    End Sub

    ''' <summary>
    ''' If the key is missing, OpenSubKey returns Nothing and the GetValue call throws, so control
    ''' goes to the default database file beside the executable. If the key exists but has no Path
    ''' value, GetValue returns Nothing and that is returned as is, without the fallback.
    ''' </summary>
    Private Function fReadPath() As String
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
            Dim obj As Object = mkSMS.GetValue("Path")
            mkSMS.Close()
            Dim str As String = obj
            Return str

        Catch
            Return Application.StartupPath & "\Database.mdb"
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as fReadPath. The fallback matches the query that
    ''' WritteRegistryDataDefault stores, which aliases the receive and send columns of tblSMSRS.
    ''' </summary>
    Private Function fReadConnectionString() As String
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\" & "Database\DataReceiveSend")
            Dim obj As Object = mkSMS.GetValue("ConnectionString")
            mkSMS.Close()
            Dim str As String = obj
            Return (str)

        Catch
            Return "SELECT SMSRecieve AS Receive,SMSSend AS Send FROM tblSMSRS"
        End Try
    End Function

    Private Function fReadReceiveString() As String
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\" & "Database\DataReceiveSend")
            Dim obj As Object = mkSMS.GetValue("ReceiveString")
            mkSMS.Close()
            Dim str As String = obj
            Return (str)

        Catch
            Return "SMSRecieve"
        End Try
    End Function

    ''' <summary>
    ''' A stored DWORD converts straight to Integer. An absent value arrives as Nothing and converts
    ''' to 0, the same as the fallback. Text that isn't numeric fails the conversion and also ends
    ''' up as 0.
    ''' </summary>
    Private Function fReadType() As Integer
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
            Dim obj As Object = mkSMS.GetValue("Type")
            mkSMS.Close()
            Dim n As Integer = obj
            Return n

        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The stored text passes through PrivateKey.Decrypt before it is returned, and
    ''' WritteRegPassword stores it after PrivateKey.Encrypt. A failure while opening, reading or
    ''' decrypting yields an empty string.
    ''' </summary>
    Private Function fReadPassword() As String
        Dim mkSMS As RegistryKey = Registry.LocalMachine
        Try
            mkSMS = mkSMS.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
            Dim obj As String = mkSMS.GetValue("Password")
            mkSMS.Close()
            Return (PrivateKey.Decrypt(obj))

        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The writers open or create the key with CreateSubKey and have no Try, so a failed write
    ''' under HKEY_LOCAL_MACHINE, such as one made without sufficient rights, reaches the caller.
    ''' Passing an Integer makes SetValue store a DWORD, which fReadType reads back.
    ''' </summary>
    Private Sub WritteRegType(ByVal Type As Integer)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
        mkSMS.SetValue("Type", Type)
        mkSMS.Close()
    End Sub

    Private Sub WritteRegPath(ByVal Path As String)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
        mkSMS.SetValue("Path", Path)
        mkSMS.Close()
    End Sub

    Private Sub WritteRegPassword(ByVal Password As String)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
        mkSMS.SetValue("Password", PrivateKey.Encrypt(Password))
        mkSMS.Close()
    End Sub

    Private Sub WritteRegConnectionString(ByVal ConnectionString As String)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
        mkSMS.SetValue("ConnectionString", ConnectionString)
        mkSMS.Close()
    End Sub

    Private Sub WritteRegReceiveString(ByVal ReceiveString As String)
        Dim mkSMS As RegistryKey
        mkSMS = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\DataReceiveSend")
        mkSMS.SetValue("ReceiveString", ReceiveString)
        mkSMS.Close()
    End Sub

    ''' <summary>
    ''' Writes each built-in value and then calls ReadAllData, so the fields, including
    ''' ReceiveStringType, reflect the new registry contents. If any write throws, the writes after
    ''' it and the reread do not happen.
    ''' </summary>
    Private Sub WritteRegistryDataDefault()
        WritteRegType(0)
        WritteRegPath(Application.StartupPath & "\Database.mdb")
        WritteRegPassword("PASSWORD_PLACEHOLDER")
        WritteRegConnectionString("SELECT SMSRecieve AS Receive,SMSSend AS Send FROM tblSMSRS")
        WritteRegReceiveString("SMSRecieve")
        ReadAllData()
    End Sub

    ''' <summary>
    ''' The registry is read here, and within this class it is read again only through
    ''' SetDefaultValues.
    ''' </summary>
    Public Sub New()
        ReadAllData()
    End Sub

    ''' <summary>
    ''' ReadReceiveStringType must run after m_ReceiveString is loaded, because it inspects that
    ''' field.
    ''' </summary>
    Private Sub ReadAllData()
        m_Path = fReadPath()
        m_ConnectionString = fReadConnectionString()
        m_ReceiveString = fReadReceiveString()
        m_Type = fReadType()
        m_Password = fReadPassword()
        ReadReceiveStringType()
    End Sub

    Public Sub SetDefaultValues()
        WritteRegistryDataDefault()
    End Sub

End Class
