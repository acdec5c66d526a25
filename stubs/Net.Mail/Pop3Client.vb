' Stands in for the Net.Mail POP3 client library (Net.Mail.Pop3Client). It hands on to MailKit's
' POP3 client. Messages are numbered from 1 to Mailbox.NumberOfMessages, which Login reads from
' the server (0 before). A message is its raw text: its bytes read as ISO-8859-1, which
' MimeMailMessageConverter turns back into the same bytes. Messages fetched while
' DeleteMessagesAfterDownload is on are marked deleted; the server deletes them when Logout ends
' the session (QUIT), not when Disconnect drops it.
Imports System.IO

Namespace Net.Mail

    Public Class Pop3Client
        Implements IDisposable

        Private ReadOnly m_Client As New MailKit.Net.Pop3.Pop3Client()
        Private ReadOnly m_Mailbox As New Mailbox()
        Private ReadOnly m_Server As String
        Private ReadOnly m_Port As Integer
        Private ReadOnly m_UserName As String
        Private ReadOnly m_Password As String

        Public Sub New(ByVal server As String, ByVal port As Integer, ByVal userName As String, ByVal password As String)
            m_Server = server
            m_Port = port
            m_UserName = userName
            m_Password = password
        End Sub

        Public Property UseSSL As Boolean
        Public Property DeleteMessagesAfterDownload As Boolean

        Public ReadOnly Property Mailbox() As Mailbox
            Get
                Return m_Mailbox
            End Get
        End Property

        Public Sub Connect()
            m_Client.Connect(m_Server, m_Port, If(UseSSL, MailKit.Security.SecureSocketOptions.SslOnConnect, MailKit.Security.SecureSocketOptions.None))
        End Sub

        Public Sub Login()
            m_Client.Authenticate(m_UserName, m_Password)
            m_Mailbox.NumberOfMessages = m_Client.Count
        End Sub

        Public Function GetMessage(ByVal number As Integer) As String
            Using message As Stream = m_Client.GetStream(number - 1), raw As New MemoryStream()
                message.CopyTo(raw)
                If DeleteMessagesAfterDownload Then m_Client.DeleteMessage(number - 1)
                Return System.Text.Encoding.GetEncoding(28591).GetString(raw.ToArray())
            End Using
        End Function

        Public Sub Logout()
            If m_Client.IsConnected Then m_Client.Disconnect(True)
            m_Mailbox.NumberOfMessages = 0
        End Sub

        Public Sub Disconnect()
            If m_Client.IsConnected Then m_Client.Disconnect(False)
            m_Mailbox.NumberOfMessages = 0
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Client.Dispose()
        End Sub
    End Class

    Public Class Mailbox
        Private m_NumberOfMessages As Integer

        Public Property NumberOfMessages() As Integer
            Get
                Return m_NumberOfMessages
            End Get
            Friend Set(ByVal value As Integer)
                m_NumberOfMessages = value
            End Set
        End Property
    End Class

End Namespace
