' Stands in for mCore, the GSM modem library (class SMS and its enums) that Market SMS drives
' through objATmodem (connection 1, receiver) and objATmodem2 (connection 2, sender).
'
' No device is driven: each modem is a folder named after its Port under MARKETSMS_MODEM_DIR
' (default <StartupPath>/Modem), e.g. Modem/COM1/Inbox and Modem/COM1/Outbox.
'
' Inbox (the phone's message memory): each *.txt file is one received message, UTF-8, first line
' the sender's phone number, the rest the text (a final line break is not part of it). Write a
' file under another name and rename it to .txt when it is complete. Files present at Connect are
' already in memory; each file that appears while connected is new: it is raised as
' NewMessageReceived on the thread that called Connect (a WinForms timer, every 500 ms) when
' NewMessageIndication is on, and deleted then when AutoDeleteNewMessage is on. Inbox.Refresh
' lists every file still there; Message.Delete removes it.
'
' Outbox (what the modem sent): SendSMSToQueue queues; while Queue.Enabled the queue is sent at
' once, each message as one UTF-8 file <yyyyMMdd-HHmmss-fff>-<n>.txt of header lines, a blank
' line and the text:
'   To: <phone>
'   Encoding: GSM_Default_7Bit | ANSI_8Bit | Unicode_16Bit
'   LongMessage: Truncate | Concatenate
'   Flash: True | False
'   Priority: Low | Normal | High
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

Namespace mCore

    Public Enum BaudRate
        BaudRate_110 = 110
        BaudRate_300 = 300
        BaudRate_1200 = 1200
        BaudRate_2400 = 2400
        BaudRate_4800 = 4800
        BaudRate_9600 = 9600
        BaudRate_14400 = 14400
        BaudRate_19200 = 19200
        BaudRate_38400 = 38400
        BaudRate_57600 = 57600
        BaudRate_115200 = 115200
        BaudRate_230400 = 230400
        BaudRate_460800 = 460800
    End Enum

    Public Enum DataBits
        Four = 4
        Five = 5
        Six = 6
        Seven = 7
        Eight = 8
    End Enum

    Public Enum Parity
        None = 0
        Odd = 1
        Even = 2
        Mark = 3
        Space = 4
    End Enum

    ' The program stores the stop-bits list index (1, 2, 1.5) and adds one.
    Public Enum StopBits
        One = 1
        Two = 2
        OnePointFive = 3
    End Enum

    Public Enum FlowControl
        None = 0
        Hardware = 1
        XonXoff = 2
    End Enum

    Public Enum Encoding
        GSM_Default_7Bit = 0
        ANSI_8Bit = 1
        Unicode_16Bit = 2
    End Enum

    Public Enum LongMessage
        Truncate = 0
        Concatenate = 1
    End Enum

    Public Enum QueuePriority
        Low = 0
        Normal = 1
        High = 2
    End Enum

    Public Class NewMessageReceivedEventArgs
        Inherits EventArgs

        Private ReadOnly m_Phone As String
        Private ReadOnly m_TextMessage As String

        Public Sub New(ByVal phone As String, ByVal textMessage As String)
            m_Phone = phone
            m_TextMessage = textMessage
        End Sub

        Public ReadOnly Property Phone() As String
            Get
                Return m_Phone
            End Get
        End Property

        Public ReadOnly Property TextMessage() As String
            Get
                Return m_TextMessage
            End Get
        End Property
    End Class

    ''' <summary>A message in the phone's memory: one file of the inbox folder.</summary>
    Public Class Message
        Private ReadOnly m_File As String
        Private ReadOnly m_Phone As String
        Private ReadOnly m_Text As String

        Friend Sub New(ByVal fileName As String)
            m_File = fileName
            Dim content As String = File.ReadAllText(fileName, Global.System.Text.Encoding.UTF8)
            Dim lineEnd As Integer = content.IndexOf(vbLf)
            If lineEnd < 0 Then lineEnd = content.Length
            m_Phone = content.Substring(0, lineEnd).TrimEnd(ChrW(13))
            m_Text = content.Substring(Math.Min(lineEnd + 1, content.Length)).TrimEnd(ChrW(13), ChrW(10))
        End Sub

        Public ReadOnly Property Phone() As String
            Get
                Return m_Phone
            End Get
        End Property

        Public ReadOnly Property Text() As String
            Get
                Return m_Text
            End Get
        End Property

        Public Sub Delete()
            File.Delete(m_File)
        End Sub
    End Class

    ''' <summary>The messages in the phone's memory as last read by Refresh.</summary>
    Public Class SMSInbox
        Implements IEnumerable

        Private ReadOnly m_Modem As SMS
        Private ReadOnly m_Messages As New List(Of Message)

        Friend Sub New(ByVal modem As SMS)
            m_Modem = modem
        End Sub

        Public Sub Refresh()
            If Not m_Modem.IsConnected Then Throw New InvalidOperationException("The modem is not connected.")
            m_Messages.Clear()
            For Each file As String In m_Modem.InboxFiles()
                m_Messages.Add(New Message(file))
            Next
        End Sub

        Public ReadOnly Property HasMessages() As Boolean
            Get
                Return m_Messages.Count > 0
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Messages.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>Messages waiting to be sent; they go out while Enabled.</summary>
    Public Class SMSQueue
        Private ReadOnly m_Modem As SMS
        Private m_Enabled As Boolean

        Friend Sub New(ByVal modem As SMS)
            m_Modem = modem
        End Sub

        Public Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                If value Then m_Modem.SendQueued()
            End Set
        End Property
    End Class

    Public Class SMS
        Private Structure QueuedSMS
            Dim Phone As String
            Dim Text As String
            Dim Priority As QueuePriority
            Dim Flash As Boolean
            Dim Encoding As Encoding
            Dim LongMessage As LongMessage
        End Structure

        Private Shared s_Sent As Integer

        Private ReadOnly m_Pending As New List(Of QueuedSMS)
        Private m_Known As HashSet(Of String)
        Private m_Folder As String
        Private WithEvents m_Poll As Timer
        Private m_IsConnected As Boolean
        Private m_ErrorCode As Integer

        Public Event NewMessageReceived(ByVal sender As Object, ByVal e As NewMessageReceivedEventArgs)

        Public Sub New()
            Inbox = New SMSInbox(Me)
            Queue = New SMSQueue(Me)
        End Sub

        Public Property Port As String = ""
        Public Property BaudRate As BaudRate = BaudRate.BaudRate_9600
        Public Property DataBits As DataBits = DataBits.Eight
        Public Property Parity As Parity = Parity.None
        Public Property StopBits As StopBits = StopBits.One
        Public Property FlowControl As FlowControl = FlowControl.Hardware
        Public Property PIN As String = ""
        Public Property ModemInitString As String = ""
        Public Property MessageMemory As Integer
        Public Property NewMessageIndication As Boolean
        Public Property NewMessageConcatenate As Boolean
        Public Property AutoDeleteNewMessage As Boolean
        Public Property SendDelay As Integer
        Public Property Timeout As Integer
        Public Property ReadIntervalTimeout As Integer
        Public Property Encoding As Encoding = Encoding.GSM_Default_7Bit
        Public Property LongMessage As LongMessage = LongMessage.Truncate
        Public ReadOnly Property Inbox As SMSInbox
        Public ReadOnly Property Queue As SMSQueue

        Public ReadOnly Property Manufacturer() As String
            Get
                Return "Stand-in"
            End Get
        End Property

        Public ReadOnly Property Model() As String
            Get
                Return "Stand-in file modem"
            End Get
        End Property

        Public ReadOnly Property SMSC() As String
            Get
                Return "Stand-in"
            End Get
        End Property

        ' A folder has no radio and no battery: both read full.
        Public ReadOnly Property SignalStrength() As Integer
            Get
                Return 100
            End Get
        End Property

        Public ReadOnly Property BatteryLevel() As Integer
            Get
                Return 100
            End Get
        End Property

        Public ReadOnly Property IsConnected() As Boolean
            Get
                Return m_IsConnected
            End Get
        End Property

        ''' <summary>0 when the last Connect worked; 12 (port does not exist) when Port is empty.</summary>
        Public ReadOnly Property ErrorCode() As Integer
            Get
                Return m_ErrorCode
            End Get
        End Property

        Public Function Connect() As Boolean
            If m_IsConnected Then Return True
            If Port = "" Then
                m_ErrorCode = 12
                Return False
            End If
            Dim root As String = Environment.GetEnvironmentVariable("MARKETSMS_MODEM_DIR")
            If String.IsNullOrEmpty(root) Then root = Path.Combine(Application.StartupPath, "Modem")
            m_Folder = Path.Combine(root, Path.GetFileName(Port))
            Directory.CreateDirectory(Path.Combine(m_Folder, "Inbox"))
            Directory.CreateDirectory(Path.Combine(m_Folder, "Outbox"))
            m_Known = New HashSet(Of String)(InboxFiles())
            m_Poll = New Timer With {.Interval = 500}
            m_Poll.Start()
            m_ErrorCode = 0
            m_IsConnected = True
            Return True
        End Function

        Public Sub Disconnect()
            If Not m_IsConnected Then Exit Sub
            m_Poll.Stop()
            m_Poll.Dispose()
            m_Poll = Nothing
            m_IsConnected = False
        End Sub

        Public Sub SendSMSToQueue(ByVal phone As String, ByVal text As String, ByVal priority As QueuePriority, Optional ByVal flash As Boolean = False)
            If Not m_IsConnected Then Throw New InvalidOperationException("The modem is not connected.")
            m_Pending.Add(New QueuedSMS With {.Phone = phone, .Text = text, .Priority = priority, .Flash = flash,
                                              .Encoding = Encoding, .LongMessage = LongMessage})
            If Queue.Enabled Then SendQueued()
        End Sub

        Friend Sub SendQueued()
            If Not m_IsConnected Then Exit Sub
            Dim outbox As String = Path.Combine(m_Folder, "Outbox")
            For Each m As QueuedSMS In m_Pending.OrderByDescending(Function(q) q.Priority).ToList()
                Dim name As String = Path.Combine(outbox, Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" &
                                                  System.Threading.Interlocked.Increment(s_Sent))
                File.WriteAllText(name & ".tmp",
                                  "To: " & m.Phone & vbLf &
                                  "Encoding: " & m.Encoding.ToString() & vbLf &
                                  "LongMessage: " & m.LongMessage.ToString() & vbLf &
                                  "Flash: " & m.Flash.ToString() & vbLf &
                                  "Priority: " & m.Priority.ToString() & vbLf &
                                  vbLf & m.Text, Global.System.Text.Encoding.UTF8)
                File.Move(name & ".tmp", name & ".txt")
                m_Pending.Remove(m)
            Next
        End Sub

        Friend Function InboxFiles() As String()
            Dim files As String() = Directory.GetFiles(Path.Combine(m_Folder, "Inbox"), "*.txt")
            Array.Sort(files, StringComparer.Ordinal)
            Return files
        End Function

        Private Sub m_Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Poll.Tick
            m_Poll.Stop()
            For Each file As String In InboxFiles()
                If Not m_Known.Add(file) OrElse Not NewMessageIndication Then Continue For
                Dim received As New Message(file)
                If AutoDeleteNewMessage Then received.Delete()
                RaiseEvent NewMessageReceived(Me, New NewMessageReceivedEventArgs(received.Phone, received.Text))
                If Not m_IsConnected Then Exit Sub
            Next
            m_Poll.Start()
        End Sub
    End Class

End Namespace
