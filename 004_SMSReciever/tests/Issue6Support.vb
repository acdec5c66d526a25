Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' A server on 127.0.0.1 for connection 2's HTTP POST route, taking one request on a background
''' thread, and the checks every sent message shares.
''' </summary>
Public Module Issue6Support

    Public Const Prefix As String = "C2012 LansaVik Co -"

    ''' <summary>An HTTP listener answering one request with "OK"; hands back the request's URL.</summary>
    Public Function StartHttp(ByRef address As String) As Func(Of String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        address = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add(address)
        listener.Start()
        Dim request As String = Nothing
        Dim done As New ManualResetEvent(False)
        Dim serve As New Thread(Sub()
                                    Dim context As HttpListenerContext = listener.GetContext()
                                    request = Uri.UnescapeDataString(context.Request.Url.Query)
                                    Dim answer As Byte() = Text.Encoding.ASCII.GetBytes("OK")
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

End Module
