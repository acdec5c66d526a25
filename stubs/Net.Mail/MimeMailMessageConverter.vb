' Stands in for the Net.Mail message converter (IMailMessageConverter, MimeMailMessageConverter,
' IMailMessage): a raw message from Pop3Client.GetMessage, parsed by Net.Mime.RegexMimeParser,
' as sender address, subject and plain-text body. The body's closing line break, which ends the
' message's last line, is not part of it.
Imports System.Linq

Namespace Net.Mail

    Public Interface IMailMessage
        ReadOnly Property From() As MailAddress
        ReadOnly Property Subject() As String
        ReadOnly Property Body() As String
    End Interface

    Public Interface IMailMessageConverter
        Function ConvertFrom(ByVal message As String) As IMailMessage
    End Interface

    Public Class MailAddress
        Private ReadOnly m_Address As String

        Public Sub New(ByVal address As String)
            m_Address = address
        End Sub

        Public ReadOnly Property Address() As String
            Get
                Return m_Address
            End Get
        End Property
    End Class

    Public Class MimeMailMessageConverter
        Implements IMailMessageConverter

        Private ReadOnly m_Parser As Net.Mime.RegexMimeParser

        Public Sub New(ByVal parser As Net.Mime.RegexMimeParser)
            m_Parser = parser
        End Sub

        Public Function ConvertFrom(ByVal message As String) As IMailMessage Implements IMailMessageConverter.ConvertFrom
            Dim mime As MimeKit.MimeMessage = m_Parser.Parse(message)
            Dim sender As MimeKit.MailboxAddress = mime.From.Mailboxes.FirstOrDefault()
            Return New ReceivedMail(If(sender Is Nothing, Nothing, New MailAddress(sender.Address)),
                                    mime.Subject, If(mime.TextBody, "").TrimEnd(ChrW(13), ChrW(10)))
        End Function

        Private Class ReceivedMail
            Implements IMailMessage

            Private ReadOnly m_From As MailAddress
            Private ReadOnly m_Subject As String
            Private ReadOnly m_Body As String

            Public Sub New(ByVal from As MailAddress, ByVal subject As String, ByVal body As String)
                m_From = from
                m_Subject = subject
                m_Body = body
            End Sub

            Public ReadOnly Property From() As MailAddress Implements IMailMessage.From
                Get
                    Return m_From
                End Get
            End Property

            Public ReadOnly Property Subject() As String Implements IMailMessage.Subject
                Get
                    Return m_Subject
                End Get
            End Property

            Public ReadOnly Property Body() As String Implements IMailMessage.Body
                Get
                    Return m_Body
                End Get
            End Property
        End Class
    End Class

End Namespace
