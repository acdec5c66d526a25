' Holds the external database settings the wizard collects and saves selected ones to the registry
' under HKEY_LOCAL_MACHINE. The properties only store values, and nothing is written until a
' caller runs one of the three public write methods. Each of these delegates to private writers
' that open or create the same Import key, set one named value and close it. The path and password
' are saved together, while each of the two connection strings is saved on its own.
Imports Microsoft.Win32

Public Class DatabaseConnection

    Private m_ExtDatabaseName As String
    Private m_ExtDatabasePath As String
    Private m_ExtDatabasePassword As String
    Public ExtDatatableList As New ArrayList
    Private m_PNConnectionString As String
    Private m_RSConnectionString As String
    ''' <summary>
    ''' Holds one of the two IntDatatable values; this class only stores it.
    ''' </summary>
    Public eIntDatatable As IntDatatable

    Public Enum IntDatatable
        Phonebook
        ReceiveSend
    End Enum

    Public Property ExtDatabaseName() As String
        Get
            Return m_ExtDatabaseName
        End Get
        Set(ByVal Value As String)
            m_ExtDatabaseName = Value
        End Set
    End Property
    Public Property ExtDatabasePath() As String
        Get
            Return m_ExtDatabasePath
        End Get
        Set(ByVal Value As String)
            m_ExtDatabasePath = Value
        End Set
    End Property
    Public Property PNConnectionString() As String
        Get
            Return m_PNConnectionString
        End Get
        Set(ByVal Value As String)
            m_PNConnectionString = Value
        End Set
    End Property
    Public Property RSConnectionString() As String
        Get
            Return m_RSConnectionString
        End Get
        Set(ByVal Value As String)
            m_RSConnectionString = Value
        End Set
    End Property
    Public Property ExtDatabasePassword() As String
        Get
            Return m_ExtDatabasePassword
        End Get
        Set(ByVal Value As String)
            m_ExtDatabasePassword = Value
        End Set
    End Property
    Private Sub WritteRegExtDatabasePath(ByVal Path As String)
        Dim oWriteReg As RegistryKey
        ' CreateSubKey opens the key if it exists or creates it; writing under HKEY_LOCAL_MACHINE
        ' usually needs administrator rights, and a failure throws to the caller.
        oWriteReg = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\Import")
        oWriteReg.SetValue("Path", Path)
        oWriteReg.Close()
    End Sub
    Private Sub WritteRegExtDatabasePassword(ByVal Password As String)
        Dim oWriteReg As RegistryKey
        oWriteReg = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\Import")

        ' An empty password is stored as is; any other password is stored only in the form
        ' PrivateKey.Encrypt returns.
        If Password = "" Then
            oWriteReg.SetValue("Password", Password)
        Else
            oWriteReg.SetValue("Password", PrivateKey.Encrypt(Password))
        End If
        oWriteReg.Close()
    End Sub
    Private Sub WritteRegExtDatabasePNConnectionString(ByVal ConnectionString As String)
        Dim oWriteReg As RegistryKey
        oWriteReg = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\Import")
        oWriteReg.SetValue("ExtPNConnectionString", ConnectionString)
        oWriteReg.Close()
    End Sub
    Private Sub WritteRegExtDatabaseRSConnectionString(ByVal ConnectionString As String)
        Dim oWriteReg As RegistryKey
        oWriteReg = Registry.LocalMachine.CreateSubKey("Software\DORLALIA Software Co\MarketSMS\Database\Import")
        oWriteReg.SetValue("ExtRSConnectionString", ConnectionString)
        oWriteReg.Close()
    End Sub
    ''' <summary>
    ''' The path and password must be set first, since RegistryKey.SetValue rejects Nothing; VB
    ''' treats Nothing as equal to an empty string, so a Nothing password reaches the unencrypted
    ''' branch.
    ''' </summary>
    Public Sub WritteRegistryDatabaseConn()
        WritteRegExtDatabasePath(m_ExtDatabasePath)
        WritteRegExtDatabasePassword(m_ExtDatabasePassword)

    End Sub
    Public Sub WritteRegConnPN()
        WritteRegExtDatabasePNConnectionString(m_PNConnectionString)

    End Sub
    Public Sub WritteRegConnRS()
        WritteRegExtDatabaseRSConnectionString(m_RSConnectionString)
    End Sub
End Class
