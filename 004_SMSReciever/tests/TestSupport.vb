Imports System.Net
Imports System.Net.Sockets
Imports Mono.Data.Sqlite

' Tests run the program's forms in the test process. Its start-up folder (where the program keeps
' Database.mdb) is the test host's: Database.mdb is made there, and the registry, fresh each test.
<CollectionDefinition("Program", DisableParallelization:=True)>
Public Class ProgramCollection
End Class

''' <summary>
''' What the job tests share: a fresh database and registry, answers to the program's dialogs, the
''' modem stand-in's folders, and small servers on 127.0.0.1 (HTTP, POP3, SMTP).
''' </summary>
Public Module TestSupport

    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Db As String = Path.Combine(Folder, "Database.mdb")
    Public Const Prefix As String = "C2012 LansaVik Co -"
    Private Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Public Sub FreshStart()
        ' Options keeps the password protection under .NETFramework\PP.
        For Each key As String In {"Software\LansaVik Co", "Software\DORLALIA Software Co", "Software\Microsoft\.NETFramework\PP"}
            Registry.LocalMachine.DeleteSubKeyTree(key, False)
            Registry.CurrentUser.DeleteSubKeyTree(key, False)
        Next
        SqliteConnection.ClearAllPools()
        File.Delete(Db)
        Using cn As New SqliteConnection("Data Source=" & Db)
            cn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Using cn As New SqliteConnection("Data Source=" & Db & ";FailIfMissing=True")
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Dim table As New DataTable()
                table.Load(cmd.ExecuteReader())
                Return table
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Answers each dialog the program opens while the returned timer runs: the handler gets the
    ''' dialog (a form, or Mono's message box form) and closes it, or leaves it for the next tick.
    ''' </summary>
    Public Function AnswerDialogs(ByVal handler As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Modal OrElse f.GetType().Name = "MessageBoxForm" Then handler(f)
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Captions and texts of the message boxes AnswerMessages answered, oldest first.</summary>
    Public ReadOnly Captions As New List(Of String), Texts As New List(Of String)

    ''' <summary>
    ''' Answers every message box with Yes (OK where it has no Yes) while the returned timer runs,
    ''' keeping its caption and text (the lists start empty); other dialogs go to the handler.
    ''' </summary>
    Public Function AnswerMessages(Optional ByVal other As Action(Of Form) = Nothing) As Timer
        Captions.Clear()
        Texts.Clear()
        Return AnswerDialogs(Sub(f)
                                 If f.GetType().Name <> "MessageBoxForm" Then
                                     If other IsNot Nothing Then other(f)
                                     Return
                                 End If
                                 Captions.Add(f.Text)
                                 Texts.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                                 Dim buttons As MessageBoxButtons = CType(f.GetType().GetField("msgbox_buttons", Hidden).GetValue(f), MessageBoxButtons)
                                 f.DialogResult = If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
                             End Sub)
    End Function

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, Hidden).GetValue(target)
    End Function

    ''' <summary>
    ''' Runs a hidden method: a control's On... raiser, as a click, key or header click would, or a
    ''' form's own event handler (the tray icon's).
    ''' </summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ParamArray args As Object())
        target.GetType().GetMethod(method, Hidden).Invoke(target, args)
    End Sub

    ''' <summary>
    ''' A key released on a control, as Windows delivers it: the form sees it first when its
    ''' KeyPreview is on, then the control.
    ''' </summary>
    Public Sub KeyUp(ByVal target As Control, ByVal key As Keys)
        Dim m As Message = Message.Create(target.Handle, &H101, New IntPtr(CInt(key)), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", Hidden).Invoke(target, {m})
    End Sub

    ''' <summary>A control of a form by its name (the admin and user control windows share names).</summary>
    Public Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Every control of a form, nested ones too.</summary>
    Public Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Public Function Column(ByVal list As ListView, ByVal subItem As Integer) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(subItem).Text).ToArray()
    End Function

    ''' <summary>Saves Options as the user does, after setting its boxes.</summary>
    Public Sub SaveOptions(ByVal setBoxes As Action(Of frmDataOptions))
        Using options As New frmDataOptions()
            options.Show()
            setBoxes(options)
            options.btnSave.PerformClick()
            options.Close()
        End Using
    End Sub

    ''' <summary>The text of the report windows open now, closing them.</summary>
    Public Function TakeReports() As String()
        Dim reports = Application.OpenForms.OfType(Of frmReport)().ToList()
        For Each r In reports : r.Close() : Next
        Return reports.Select(Function(r) r.Text & vbLf & r.CrystalReportViewer1.Text).ToArray()
    End Function

    ''' <summary>Types the message into the window and presses Send.</summary>
    Public Sub SendFromWindow(ByVal main As frmSMSReciever, ByVal toAddress As String, ByVal text As String)
        main.txtOtherEndAddress.Text = toAddress
        main.txtTekst.Text = text
        main.btnSendSMS.PerformClick()
    End Sub

    ''' <summary>One blue row in the server monitor, one type 2 row in tblSMSdata, Sent at 1.</summary>
    Public Sub AssertSent(ByVal main As frmSMSReciever, ByVal text As String)
        Assert.Equal(1, main.lvwServerMonitor.Items.Count)
        Assert.Equal(Color.Blue, main.lvwServerMonitor.Items(0).SubItems(3).ForeColor)
        Assert.Equal(Prefix & text, main.lvwServerMonitor.Items(0).SubItems(3).Text)
        Dim rows As DataTable = Query("SELECT MessageType, MessageText FROM tblSMSdata")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("2", rows.Rows(0)(0).ToString())
        Assert.Equal(Prefix & text, rows.Rows(0)(1))
        Assert.Equal("1", main.sbpSent.Text)
    End Sub

    ''' <summary>The newest file of an outbox folder.</summary>
    Public Function LastFile(ByVal folder As String) As String
        Return File.ReadAllText(Directory.GetFiles(folder, "*.txt").OrderBy(Function(f) f).Last())
    End Function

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
            Threading.Thread.Sleep(20)
        Loop While Date.Now < until
        Return condition()
    End Function

    Public Sub Settle(Optional ByVal seconds As Double = 1.5)
        WaitFor(Function() False, seconds)
    End Sub

    ''' <summary>A port on 127.0.0.1 that nothing listens on.</summary>
    Public Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>An HTTP listener on a port of this machine, for any host name (so it also serves as a proxy),
    ''' answering one request with the reply text; hands back the request's query.</summary>
    Public Function StartHttp(ByRef address As String, Optional ByVal reply As String = "OK") As Func(Of String)
        address = "http://127.0.0.1:" & FreePort() & "/"
        Dim listener As New HttpListener()
        listener.Prefixes.Add(address.Replace("127.0.0.1", "*"))
        listener.Start()
        Dim request As String = Nothing
        Dim done As New Threading.ManualResetEvent(False)
        Dim serve As New Threading.Thread(Sub()
                                              Dim context As HttpListenerContext = listener.GetContext()
                                              request = Uri.UnescapeDataString(context.Request.Url.Query)
                                              Dim answer As Byte() = Text.Encoding.ASCII.GetBytes(reply)
                                              context.Response.OutputStream.Write(answer, 0, answer.Length)
                                              context.Response.Close()
                                              done.Set()
                                          End Sub) With {.IsBackground = True}
        serve.Start()
        Return Function()
                   done.WaitOne(5000)
                   listener.Stop()
                   Return request
               End Function
    End Function

    ''' <summary>
    ''' A POP3 mailbox on 127.0.0.1: answers what MailKit's client sends (CAPA gets -ERR, so it logs
    ''' in with USER/PASS), STAT, LIST, UIDL, RETR, DELE, NOOP, RSET and QUIT; deleted messages go at QUIT.
    ''' </summary>
    Public Class Pop3Server
        Implements IDisposable
        Public ReadOnly Messages As New List(Of String)
        ''' <summary>While set, every password is refused.</summary>
        Public Refuse As Boolean
        Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)

        Public Sub New()
            m_Listener.Start()
            Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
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
                                    Case "USER", "NOOP", "RSET" : w.WriteLine("+OK")
                                    Case "PASS" : w.WriteLine(If(Refuse, "-ERR", "+OK"))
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
            Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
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
