' Stands in for SMS_COMAPILib, the SMS-centre (Clickatell) client COM library: class SMSClass.
'
' The SMS centre is not reached. Authenticate opens a session when the API id, user and password
' are all non-empty. The account's credit starts at MARKETSMS_SMSC_CREDITS (default 100) and
' each sent part costs one (smsCONCAT: one, two or three parts). SendMsg writes the message as one
' UTF-8 file <yyyyMMdd-HHmmss-fff>-<n>.txt into MARKETSMS_SMSC_OUTBOX (default
' <StartupPath>/SMSC/Outbox): header lines, a blank line and the text as the centre got it (hex
' from EncodeToUnicode when Unicode):
'   To: <phone>
'   From: <smsFROM>
'   Unicode: True | False
'   MsgType: eNormalSMS | eFlashSMS
'   Concat: efd_40CharactersPerSMS | efd_Concat2SMS | efd_Concat3SMS
'   ID: <message id>
' Replies are the centre's: "OK: ...", "ID: ...", a number (balance) or "ERR: <code>, <text>",
' with smsERROR and smsERROR_DESC set on an error.
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace SMS_COMAPILib

    Public Enum eSMSMsgType
        eNormalSMS = 0
        eFlashSMS = 1
    End Enum

    Public Enum eSMSConcatType
        efd_40CharactersPerSMS = 1
        efd_Concat2SMS = 2
        efd_Concat3SMS = 3
    End Enum

    Public Class SMSClass
        Private Shared s_Sent As Integer

        Private m_SessionID As String
        Private m_Credits As Integer = -1

        Public Property smsFROM As String = ""
        Public Property smsUNICODE As Boolean
        Public Property smsMSG_TYPE As eSMSMsgType = eSMSMsgType.eNormalSMS
        Public Property smsCONCAT As eSMSConcatType = eSMSConcatType.efd_40CharactersPerSMS
        Public Property smsERROR As Integer
        Public Property smsERROR_DESC As String = ""

        Public Function Authenticate(ByVal apiID As String, ByVal user As String, ByVal password As String, ByVal keepSession As Boolean) As String
            If String.IsNullOrEmpty(apiID) OrElse String.IsNullOrEmpty(user) OrElse String.IsNullOrEmpty(password) Then
                m_SessionID = Nothing
                Return Failed(1, "Authentication failed")
            End If
            m_SessionID = Guid.NewGuid().ToString("N")
            If m_Credits < 0 Then
                Dim credits As String = Environment.GetEnvironmentVariable("MARKETSMS_SMSC_CREDITS")
                m_Credits = If(String.IsNullOrEmpty(credits), 100, CInt(credits))
            End If
            Return Succeeded("OK: " & m_SessionID)
        End Function

        Public Function Ping() As String
            If m_SessionID Is Nothing Then Return Failed(3, "Session ID expired")
            Return Succeeded("OK: " & m_SessionID)
        End Function

        Public Function QueryBalance() As String
            If m_SessionID Is Nothing Then Return Failed(3, "Session ID expired")
            Return Succeeded(CStr(m_Credits))
        End Function

        Public Function SendMsg(ByVal returnID As Boolean, ByVal text As String, ByVal phone As String) As String
            If m_SessionID Is Nothing Then Return Failed(3, "Session ID expired")
            Dim parts As Integer = If(smsMSG_TYPE = eSMSMsgType.eFlashSMS, 1, CInt(smsCONCAT))
            If m_Credits < parts Then Return Failed(301, "No credit left")

            Dim folder As String = Environment.GetEnvironmentVariable("MARKETSMS_SMSC_OUTBOX")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Application.StartupPath, "SMSC", "Outbox")
            Directory.CreateDirectory(folder)
            Dim id As String = Guid.NewGuid().ToString("N")
            Dim name As String = Path.Combine(folder, Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" &
                                              System.Threading.Interlocked.Increment(s_Sent))
            File.WriteAllText(name & ".tmp",
                              "To: " & phone & vbLf &
                              "From: " & smsFROM & vbLf &
                              "Unicode: " & smsUNICODE.ToString() & vbLf &
                              "MsgType: " & smsMSG_TYPE.ToString() & vbLf &
                              "Concat: " & smsCONCAT.ToString() & vbLf &
                              "ID: " & id & vbLf &
                              vbLf & text, Encoding.UTF8)
            File.Move(name & ".tmp", name & ".txt")
            m_Credits -= parts
            Return Succeeded(If(returnID, "ID: " & id, "OK"))
        End Function

        ''' <summary>The text as the hex of its UTF-16 big-endian code units, as the centre takes Unicode text.</summary>
        Public Function EncodeToUnicode(ByVal text As String) As String
            Dim hex As New StringBuilder()
            For Each c As Char In text
                hex.Append(AscW(c).ToString("X4"))
            Next
            Return hex.ToString()
        End Function

        Private Function Succeeded(ByVal reply As String) As String
            smsERROR = 0
            smsERROR_DESC = ""
            Return reply
        End Function

        Private Function Failed(ByVal code As Integer, ByVal description As String) As String
            smsERROR = code
            smsERROR_DESC = description
            Return "ERR: " & code.ToString("000") & ", " & description
        End Function
    End Class

End Namespace
