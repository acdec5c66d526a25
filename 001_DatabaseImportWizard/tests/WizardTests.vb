Imports System.Diagnostics
Imports System.Reflection
Imports Microsoft.Win32

Public Class WizardTests
    Implements IDisposable
    ''' <summary>
    ''' Folder of the test assembly; Ext.mdb is created here, and Database.sql, the script for the
    ''' local database, is read from here.
    ''' </summary>
    Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Shared ReadOnly Ext As String = IO.Path.Combine(Dir, "Ext.mdb")
    ' Finish opens <StartupPath>\Database.mdb; under the test host StartupPath is the SDK's folder.
    Shared ReadOnly Local As String = IO.Path.Combine(Application.StartupPath, "Database.mdb")

    Shared Sub New()
        ' Mono keeps its registry in the folder this variable names, and a new GUID-named temp
        ' folder per run makes the values Finish writes start from an empty store; setting it in
        ' the shared constructor puts it in place before any test touches the registry.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", IO.Path.Combine(IO.Path.GetTempPath(), "reg001-" & Guid.NewGuid().ToString("N")))
    End Sub

    Public Sub New()
        ' xUnit builds a new instance for each test, so each test starts from new files;
        ' File.Delete does nothing when a file is absent.
        IO.File.Delete(Ext) : IO.File.Delete(Local)
        ' Contacts IDs 1 and 2 match Phone Numbers CIDs 1 and 2, so the join gives one number per
        ' contact; the table name with a space must be bracketed in SQL.
        Sql(Ext, "CREATE TABLE Contacts (ID INTEGER, First TEXT, Last TEXT); CREATE TABLE [Phone Numbers] (CID INTEGER, Number TEXT); CREATE TABLE Replies (Keyword TEXT, Answer TEXT);" &
            "INSERT INTO Contacts VALUES (1,'Ann','Lee'),(2,'Bob','Ray'); INSERT INTO [Phone Numbers] VALUES (1,'111'),(2,'222'); INSERT INTO Replies VALUES ('PRICE','Ten'),('OPEN','9-17');")
        Sql(Local, IO.File.ReadAllText(IO.Path.Combine(Dir, "Database.sql")))
        ' A new DataConn per test stops lists such as ExtDatatableList from carrying entries over
        ' from an earlier test.
        DataConn = New DatabaseConnection With {.ExtDatabasePath = Ext, .ExtDatabasePassword = ""}
        ' A step that wrongly opens another dialog would wait for ever: close every form after a while.
        AddHandler Watchdog.Tick, Sub() Array.ForEach(Application.OpenForms.Cast(Of Form).ToArray(), Sub(f) f.Close())
        Watchdog.Start()
    End Sub

    ''' <summary>
    ''' A Forms timer ticks from the message loop, so it still fires inside a modal dialog's loop
    ''' and can close that dialog after 15 seconds.
    ''' </summary>
    ReadOnly Watchdog As New Timer With {.Interval = 15000}

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the timer after each test stops a late tick from closing another test's forms.
        Watchdog.Dispose()
    End Sub

    Shared Function Sql(db As String, script As String) As String
        ' The script goes to the sqlite3 shell on standard input; the quotes keep a path with
        ' spaces as one argument.
        Dim p = Process.Start(New ProcessStartInfo("sqlite3", """" & db & """") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        p.StandardInput.Write(script) : p.StandardInput.Close()
        ' Output is read to the end before waiting, so a full pipe cannot stall the child; cells
        ' come back split by "|" and line feeds become ";", so two rows give "111|Ann;222|Bob".
        Dim out = p.StandardOutput.ReadToEnd() : p.WaitForExit()
        Return out.Trim().Replace(vbLf, ";")
    End Function

    ' Each step shows the next with ShowDialog, which waits: act on the shown form of type T once its loop idles.
    Shared Sub OnShown(Of T As Form)(act As Action(Of T), Optional typeName As String = Nothing)
        ' Declared before the lambda so the lambda can name itself when it removes itself.
        Dim h As EventHandler = Nothing
        h = Sub(s, e)
                ' typeName picks one exact class where T alone would also match its subclasses.
                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (typeName Is Nothing OrElse x.GetType().Name = typeName))
                ' Idle fires again and again; until the form is visible the handler waits for the
                ' next idle.
                If f Is Nothing Then Return
                ' Removed before act runs, because act may open another modal dialog whose loop
                ' raises Idle again.
                RemoveHandler Application.Idle, h
                act(f)
            End Sub
        AddHandler Application.Idle, h
    End Sub

    Shared Sub Raise(c As Control, method As String, args As EventArgs)
        ' The On... methods are protected, so reflection raises these events from outside, as with
        ' "OnClick" or "OnDragDrop".
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {args})
    End Sub

    Shared Sub Drop(box As Control, text As String)
        ' A drop of plain text with Copy as both the allowed and the chosen effect, as if a column
        ' name were dragged onto the box.
        Raise(box, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, text), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    Shared Function Rows(lv As ListView) As String()
        ' One string per row, made from the cells from the third on joined by "|"; a row with
        ' cells a, b, 111, Ann gives "111|Ann".
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(2).Select(Function(s) s.Text))).ToArray()
    End Function

    <Fact>
    Public Sub FromWelcomeTheExternalTablesAreListed()
        Dim tables As String() = Nothing
        ' Handlers are queued in step order, and each fires only once its form shows, driven by
        ' the ShowDialog below.
        OnShown(Of Welcome)(Sub(f) f.btnNext.PerformClick())
        OnShown(Of OpenDatabase)(Sub(f)
                                     f.txtDatabasePath.Text = Ext
                                     f.btnNext.PerformClick()
                                 End Sub)
        OnShown(Of SelectIntTable)(Sub(f)
                                       f.rbReceiveSend.Checked = True
                                       f.btnNext.PerformClick()
                                   End Sub)
        OnShown(Of SelectDatatables)(Sub(f)
                                         tables = f.lstDatatables.Items.Cast(Of String).ToArray()
                                         f.btnCancel.PerformClick()
                                     End Sub)
        ' Blocks until Cancel on the last step closes it and each earlier step's ShowDialog
        ' returns in turn.
        Call New Welcome().ShowDialog()
        ' The list shows "Phone Numbers" without brackets; they are added only when a table is
        ' picked, as TableNamesWithSpacesAreBracketed checks.
        Assert.Equal({"Contacts", "Phone Numbers", "Replies"}, tables)
        Assert.Equal(DatabaseConnection.IntDatatable.ReceiveSend, DataConn.eIntDatatable)
    End Sub

    <Fact>
    Public Sub PhoneBookDropsAndJoinBuildTheQueryThatTestShows()
        ' Names as SelectDatatables stores them, bracketed where they hold a space.
        DataConn.ExtDatatableList.AddRange({"Contacts", "[Phone Numbers]"})
        Dim f As New SelectDataColumns
        ' Show rather than ShowDialog, so the test can go on acting on the form.
        f.Show()
        ' Contacts fills items 0 to 2 and Phone Numbers CID fills item 3, so Number is item 4; its
        ' second cell holds the .NET type name.
        Assert.Equal("[Phone Numbers].Number System.String", f.lvwDataColumns.Items(4).Text & " " & f.lvwDataColumns.Items(4).SubItems(1).Text)
        Drop(f.txtPhone, "[Phone Numbers].Number")
        Drop(f.txtName, "Contacts.First")
        Drop(f.txtName, "Contacts.Last")
        f.cboCombo1.Text = "Contacts.ID"
        f.cboCombo2.Text = "[Phone Numbers].CID"
        f.btnAddPN.PerformClick()
        Dim shown As String() = Nothing
        ' Registered before the click because btnTestPN opens CheckDatabase modally, and the click
        ' returns only after this handler closes it.
        OnShown(Of CheckDatabase)(Sub(c)
                                      shown = Rows(c.lvwSMSPN)
                                      c.Close()
                                  End Sub)
        f.btnTestPN.PerformClick()
        f.Close()
        ' The name field joins its columns with the delimiter as a Jet string expression.
        Assert.Equal("SELECT [Phone Numbers].Number,Contacts.First + ',' + Contacts.Last,'','',0,False,False,0 FROM (Contacts INNER JOIN [Phone Numbers] ON Contacts.ID = [Phone Numbers].CID)", DataConn.PNConnectionString)
        ' Each joined row appears in the CheckDatabase list as the number, the joined name, then
        ' the constant columns.
        Assert.Equal({"111|Ann,Lee|||0|False|False|0", "222|Bob,Ray|||0|False|False|0"}, shown)
    End Sub

    <Fact>
    Public Sub ReceiveSendDropsBuildTheQueryThatTestShows()
        DataConn.ExtDatatableList.Add("Replies")
        Dim f As New SelectDataColumns2
        f.Show()
        Drop(f.txtReceive, "Replies.Keyword")
        Drop(f.txtSend, "Replies.Answer")
        Dim shown As String() = Nothing
        OnShown(Of CheckDatabase2)(Sub(c)
                                       shown = Rows(c.lvwSMSRS)
                                       c.Close()
                                   End Sub)
        f.btnTestRS.PerformClick()
        f.Close()
        Assert.Equal("SELECT Replies.Keyword,Replies.Answer FROM Replies", DataConn.RSConnectionString)
        Assert.Equal({"PRICE|Ten", "OPEN|9-17"}, shown)
    End Sub

    <Fact>
    Public Sub FinishImportsRowsAndWritesTheQueriesToTheRegistry()
        ' A non-empty password shows whether Finish stores it encoded.
        DataConn.ExtDatabasePassword = "pw"
        DataConn.PNConnectionString = "SELECT [Phone Numbers].Number,Contacts.First,'','',0,True,False,3 FROM (Contacts INNER JOIN [Phone Numbers] ON Contacts.ID = [Phone Numbers].CID)"
        DataConn.RSConnectionString = "SELECT Keyword,Answer FROM Replies"
        Dim f As New Finish
        f.Show()
        f.btnAcceptPN.PerformClick()
        f.btnAcceptRS.PerformClick()
        f.btnWrittePN.PerformClick()
        f.Close()
        ' The fifth to eighth query values fill Group, Authorized, SMS2Meny and Credits, with True
        ' stored as 1.
        Assert.Equal("111|Ann|0|1|0|3;222|Bob|0|1|0|3", Sql(Local, "SELECT TelNo,Name,[Group],Authorized,SMS2Meny,Credits FROM tblSMSTelNo;"))
        Assert.Equal("PRICE|Ten;OPEN|9-17", Sql(Local, "SELECT SMSRecieve,SMSSend FROM tblSMSRS;"))
        Dim k = Registry.LocalMachine.OpenSubKey("Software\DORLALIA Software Co\MarketSMS\Database\Import")
        Assert.Equal(DataConn.PNConnectionString, k.GetValue("ExtPNConnectionString"))
        Assert.Equal(DataConn.RSConnectionString, k.GetValue("ExtRSConnectionString"))
        Assert.Equal(Ext, k.GetValue("Path"))
        ' The stored password is the PrivateKey encoding, which Decrypt must turn back into "pw".
        Assert.NotEqual("pw", k.GetValue("Password"))
        Assert.Equal("pw", PrivateKey.Decrypt(k.GetValue("Password")))
    End Sub

    <Fact>
    Public Sub AnImportInsertsItsRowsOnceAndAFailedOneLeavesTheNextWorking()
        DataConn.RSConnectionString = "SELECT Keyword,Answer FROM Replies"
        Dim f As New Finish
        f.Show()
        f.btnAcceptRS.PerformClick()
        ' Two accepts insert the rows twice, because nothing removes earlier imports.
        f.btnAcceptRS.PerformClick()
        Assert.Equal("PRICE|Ten;OPEN|9-17;PRICE|Ten;OPEN|9-17", Sql(Local, "SELECT SMSRecieve,SMSSend FROM tblSMSRS;"))
        DataConn.RSConnectionString = "SELECT Keyword,Answer FROM Missing"
        ' A query on a missing table throws, and the last assertion shows it inserted nothing.
        Assert.ThrowsAny(Of Exception)(Sub() f.btnAcceptRS.PerformClick())
        DataConn.RSConnectionString = "SELECT Keyword,Answer FROM Replies WHERE Keyword = 'OPEN'"
        ' The same form then imports again, this time only the OPEN row.
        f.btnAcceptRS.PerformClick()
        f.Close()
        Assert.Equal("PRICE|Ten;OPEN|9-17;PRICE|Ten;OPEN|9-17;OPEN|9-17", Sql(Local, "SELECT SMSRecieve,SMSSend FROM tblSMSRS;"))
    End Sub

    <Fact>
    Public Sub CheckShowsAnEmptyCellForANullNumberAndKeepsTheColumns()
        ' NULL in the fifth and eighth columns checks how empty cells are shown.
        DataConn.PNConnectionString = "SELECT Number,'Ann','','',NULL,True,False,NULL FROM [Phone Numbers] WHERE CID = 1"
        Dim c As New CheckDatabase
        c.Show()
        ' The NULLs show as empty cells while all eight columns stay, which keeps later values in
        ' their places.
        Assert.Equal({"111|Ann||||True|False|"}, Rows(c.lvwSMSPN))
        c.Close()
    End Sub

    <Fact>
    Public Sub TableNamesWithSpacesAreBracketed()
        DataConn.eIntDatatable = DatabaseConnection.IntDatatable.Phonebook
        Dim f As New SelectDatatables
        f.Show()
        f.lstDatatables.SetSelected(0, True)
        f.lstDatatables.SetSelected(1, True)
        ' SetSelected raises no Click, and the form reads the selection on Click, so the click is
        ' raised by hand.
        Raise(f.lstDatatables, "OnClick", EventArgs.Empty)
        ' Next opens SelectDataColumns modally, and closing it lets the click return.
        OnShown(Of SelectDataColumns)(Sub(c) c.Close())
        f.btnNext.PerformClick()
        Assert.Equal({"Contacts", "[Phone Numbers]"}, DataConn.ExtDatatableList.Cast(Of String))
    End Sub

    <Fact>
    Public Sub WithoutAJoinTheTablesAreListedInFrom()
        DataConn.ExtDatatableList.AddRange({"Contacts", "[Phone Numbers]"})
        Dim f As New SelectDataColumns
        f.Show()
        Drop(f.txtPhone, "[Phone Numbers].Number")
        Dim query As String = Nothing
        OnShown(Of Finish)(Sub(n)
                               query = n.txtPNConnectionString.Text
                               n.Close()
                           End Sub)
        f.btnNext.PerformClick()
        ' With no join columns chosen, the FROM part lists the tables separated by commas.
        Assert.EndsWith(" FROM Contacts,[Phone Numbers]", query)
    End Sub
End Class
