' Stands in for the Net.Mime MIME parser (Net.Mime.RegexMimeParser) of the Net.Mail POP3 library.
' It hands on to MimeKit: the raw text (bytes read as ISO-8859-1, see Pop3Client) becomes those
' bytes again and MimeKit parses them.
Imports System.IO

Namespace Net.Mime

    Public Class RegexMimeParser
        Public Function Parse(ByVal message As String) As MimeKit.MimeMessage
            Using raw As New MemoryStream(System.Text.Encoding.GetEncoding(28591).GetBytes(message))
                Return MimeKit.MimeMessage.Load(raw)
            End Using
        End Function
    End Class

End Namespace
