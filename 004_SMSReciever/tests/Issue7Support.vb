Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' Issue 7: the main window working as a server over the modem stand-in's folders, and two tiny
' mail servers on 127.0.0.1 (POP3 mailbox to read from, SMTP to catch what the program sends).
Public Module Issue7Support

    ''' <summary>Starts the main window with connection 1 as a GSM modem on port, receiving and sending.</summary>
    Public Function StartServer(ByVal port As String) As frmSMSReciever
        Dim main As New frmSMSReciever()
        main.Show()
        main.cboConnectionMode.SelectedIndex = 1
        main.cboConn1WorkAs.SelectedIndex = 1
        main.cboPort1.Text = port
        main.btnConnect.PerformClick()
        Return main
    End Function

    Public Function ModemDir(ByVal port As String, ByVal box As String) As String
        Dim dir As String = Path.Combine(Folder, "Modem", port, box)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    Public Sub ClearModem(ByVal port As String)
        If Directory.Exists(Path.Combine(Folder, "Modem", port)) Then Directory.Delete(Path.Combine(Folder, "Modem", port), True)
    End Sub

    ''' <summary>Puts a message into the modem's inbox, as the stand-in's header asks (written, then renamed).</summary>
    Public Sub Receive(ByVal port As String, ByVal phone As String, ByVal text As String)
        Dim name As String = Path.Combine(ModemDir(port, "Inbox"), Date.Now.Ticks.ToString())
        File.WriteAllText(name & ".tmp", phone & vbLf & text)
        File.Move(name & ".tmp", name & ".txt")
    End Sub

    ''' <summary>What the modem sent, oldest first, each as "phone: text".</summary>
    Public Function Sent(ByVal port As String) As List(Of String)
        Dim result As New List(Of String)
        For Each f As String In Directory.GetFiles(ModemDir(port, "Outbox"), "*.txt").OrderBy(Function(x) x, StringComparer.Ordinal)
            Dim content As String = File.ReadAllText(f)
            Dim split As Integer = content.IndexOf(vbLf & vbLf)
            result.Add(content.Substring(4, content.IndexOf(vbLf) - 4) & ": " & content.Substring(split + 2))
        Next
        Return result
    End Function

    ''' <summary>Pumps the message loop until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(20)
        Loop While Date.Now < until
        Return condition()
    End Function

    Public Sub Settle(Optional ByVal seconds As Double = 1.5)
        WaitFor(Function() False, seconds)
    End Sub

    Public Sub Exec(ByVal sql As String, ParamArray values As Object())
        Query(sql, values)
    End Sub

    ''' <summary>
    ''' A POP3 mailbox on 127.0.0.1: answers what MailKit's client sends (CAPA gets -ERR, so it logs
    ''' in with USER/PASS), STAT, LIST, UIDL, RETR, DELE, NOOP, RSET and QUIT; deleted messages go at QUIT.
    ''' </summary>
    Public Class Pop3Server
        Implements IDisposable
        Public ReadOnly Messages As New List(Of String)
        Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)

        Public Sub New()
            m_Listener.Start()
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(m_Listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Private Sub Serve()
            Try
                Do
                    Using client As TcpClient = m_Listener.AcceptTcpClient(), s As NetworkStream = client.GetStream(),
                          r As New StreamReader(s), w As New StreamWriter(s) With {.NewLine = vbCrLf, .AutoFlush = True}
                        w.WriteLine("+OK ready")
                        Dim deleted As New HashSet(Of Integer)
                        Do
                            Dim line As String = r.ReadLine()
                            If line Is Nothing Then Exit Do
                            Dim cmd As String() = line.Split(" "c)
                            SyncLock Messages
                                Select Case cmd(0).ToUpperInvariant()
                                    Case "USER", "PASS", "NOOP", "RSET" : w.WriteLine("+OK")
                                    Case "STAT" : w.WriteLine("+OK " & Messages.Count & " " & Messages.Sum(Function(m) m.Length))
                                    Case "LIST", "UIDL"
                                        Dim item As Func(Of Integer, String) = Function(i) i & " " & If(cmd(0).ToUpperInvariant() = "LIST", Messages(i - 1).Length.ToString(), "m" & i)
                                        If cmd.Length > 1 Then
                                            w.WriteLine("+OK " & item(CInt(cmd(1))))
                                        Else
                                            w.WriteLine("+OK")
                                            For i As Integer = 1 To Messages.Count
                                                w.WriteLine(item(i))
                                            Next
                                            w.WriteLine(".")
                                        End If
                                    Case "RETR"
                                        w.WriteLine("+OK")
                                        For Each l As String In Messages(CInt(cmd(1)) - 1).Replace(vbCrLf, vbLf).Split(CChar(vbLf))
                                            w.WriteLine(If(l.StartsWith("."), "." & l, l))
                                        Next
                                        w.WriteLine(".")
                                    Case "DELE" : deleted.Add(CInt(cmd(1)) - 1) : w.WriteLine("+OK")
                                    Case "QUIT"
                                        For Each i As Integer In deleted.OrderByDescending(Function(x) x)
                                            Messages.RemoveAt(i)
                                        Next
                                        w.WriteLine("+OK bye")
                                        Exit Do
                                    Case Else : w.WriteLine("-ERR")
                                End Select
                            End SyncLock
                        Loop
                    End Using
                Loop
            Catch
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Listener.Stop()
        End Sub
    End Class

    ''' <summary>An SMTP server on 127.0.0.1 that keeps each message's data (any AUTH is accepted).</summary>
    Public Class SmtpServer
        Implements IDisposable
        Public ReadOnly Messages As New List(Of String)
        Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)

        Public Sub New()
            m_Listener.Start()
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(m_Listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Private Sub Serve()
            Try
                Do
                    Using client As TcpClient = m_Listener.AcceptTcpClient(), s As NetworkStream = client.GetStream(),
                          r As New StreamReader(s), w As New StreamWriter(s) With {.NewLine = vbCrLf, .AutoFlush = True}
                        w.WriteLine("220 ready")
                        Do
                            Dim line As String = r.ReadLine()
                            If line Is Nothing Then Exit Do
                            Select Case line.Split(" "c)(0).ToUpperInvariant()
                                Case "EHLO" : w.WriteLine("250-localhost") : w.WriteLine("250 AUTH PLAIN")
                                Case "AUTH" : w.WriteLine("235 ok")
                                Case "DATA"
                                    w.WriteLine("354 go on")
                                    Dim data As New Text.StringBuilder()
                                    Do
                                        line = r.ReadLine()
                                        If line Is Nothing OrElse line = "." Then Exit Do
                                        data.AppendLine(line)
                                    Loop
                                    SyncLock Messages
                                        Messages.Add(data.ToString())
                                    End SyncLock
                                    w.WriteLine("250 ok")
                                Case "QUIT" : w.WriteLine("221 bye") : Exit Do
                                Case Else : w.WriteLine("250 ok")
                            End Select
                        Loop
                    End Using
                Loop
            Catch
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Listener.Stop()
        End Sub
    End Class

End Module
