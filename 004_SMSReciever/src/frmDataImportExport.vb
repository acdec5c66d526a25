' Moves the SMS program's data between its database tables and flat files: pipe-separated text or
' DataSet XML in the Data folder, plus a fixed backup set in Data\Backup. On load the form fills
' one DataSet per table through its paired OleDbDataAdapter. Exports and backups write those
' in-memory snapshots, while imports parse a file and insert its rows through parameterised INSERT
' commands on the shared sqlConn. Each routine picks a table from a filename suffix such as _PN,
' _LOG or _CRDT, so writer and reader must agree on suffixes and field order. Restore relies on
' EmptyData running first.
Imports System.Data.OleDb
Imports System.IO

Public Class frmDataImportExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-style constructor; InitializeComponent must run before any handler touches the
    ''' checkboxes, list box or progress bar used throughout the form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Variables"
    '#########################################################################################
    '##################################   VARIABLES   ########################################
    '#########################################################################################
    Dim strAppPath As String = Application.StartupPath
    ''' <summary>
    ''' Every export, import and file listing works against this folder, and Load creates it and its
    ''' Backup subfolder if they are missing. Export names are built as folder, the typed name, then
    ''' a suffix. For example, the name jan with phone numbers ticked gives Data\jan_PN.txt and
    ''' Data\jan_PNG.txt.
    ''' </summary>
    Dim strAppDataDir As String = strAppPath & "\Data"
    ''' <summary>
    ''' Each table has a DataSet and adapter pair. Load gives the adapter a SelectCommand and fills
    ''' the DataSet, and exports and Backup write the DataSet. The XML import and Restore give the
    ''' same adapter an InsertCommand and call Update, which inserts only rows in the Added state.
    ''' </summary>
    Dim dsTelNo As New DataSet
    Dim adapterTelNo As New Data.OleDb.OleDbDataAdapter
    Dim dsTelNoGroup As New DataSet
    Dim aTelNoGroup As New Data.OleDb.OleDbDataAdapter
    Dim dsSMSRS As New DataSet
    Dim adapterSMSRS As New Data.OleDb.OleDbDataAdapter
    Dim dsSMSdata As New DataSet
    Dim adapterSMSdata As New Data.OleDb.OleDbDataAdapter
    Dim dsAdminCtrl As New DataSet
    Dim aAdminCtrl As New Data.OleDb.OleDbDataAdapter
    Dim dsUsersCtrl As New DataSet
    Dim aUsersCtrl As New Data.OleDb.OleDbDataAdapter
    Dim dsSmsTimer As New DataSet
    Dim aSmsTimer As New Data.OleDb.OleDbDataAdapter
    Dim dsPresetMsg As New DataSet
    Dim aPresetMsg As New Data.OleDb.OleDbDataAdapter
    Dim dsCreditsTrans As New DataSet
    Dim aCreditsTrans As New Data.OleDb.OleDbDataAdapter
    Dim dsLogos As New DataSet
    Dim aLogos As New Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Supplies the database type, path and password used by Load. Its Type decides whether the
    ''' receive/send table is read, imported, restored or emptied, and whether its delete box is
    ''' enabled.
    ''' </summary>
    Dim DatabaseConnection As New DatabaseConnection
    ''' <summary>
    ''' Points at Database.mdb in the executable's folder, opened read-write. Every select, insert
    ''' and delete in this form goes through sqlConn on this string, except the non-Access
    ''' receive/send read.
    ''' </summary>
    Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strAppPath & "\Database.mdb;;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Mode=ReadWrite"
    ''' <summary>
    ''' One connection object is shared by all helpers. Each helper opens it at the start and closes
    ''' it in Finally. OleDbConnection.Open throws when the connection is already open, so the
    ''' helpers must not call one another while one of them holds it open.
    ''' </summary>
    Dim sqlConn As New OleDb.OleDbConnection(strConn)
    ''' <summary>
    ''' Built in Load from DatabaseConnection.Path and Password, so it can name a different database
    ''' from strConn. Only the non-Access receive/send select runs on sqlConn2.
    ''' </summary>
    Dim strConn2 As String
    Dim sqlConn2 As OleDb.OleDbConnection

#End Region '---- Variables ----

#Region " Functions & Sub "
    '#########################################################################################
    '################################   FUNCTIONS & SUB   ####################################
    '#########################################################################################
    Private Sub ExportAsText() 'export to txt
        '#################################################################################
        '///////////////////////////       INIT       //////////////////////////////////////
        '#################################################################################
        If txtExportFileName.Text = "" Then
            ' An empty name would produce files named only by their suffix, such as _PN.txt, so
            ' the export stops here and returns focus to the name box.
            MsgBox("Type file name!", MsgBoxStyle.Information)
            txtExportFileName.Focus()
            Exit Sub
        End If

        ' At least one of the nine data checkboxes must be ticked before any file is created.
        ' Otherwise the user is told and nothing is written.
        If chkILog.Checked = False And _
        chkIPhoneNumbers.Checked = False And _
        chkIReceiveSend.Checked = False And _
        chkIAdminCtrl.Checked = False And _
        chkIUserCtrl.Checked = False And _
        chkISmsTimer.Checked = False And _
        chkIPresetMsg.Checked = False And _
        chkICreditsTrans.Checked = False And _
        chkIMisc.Checked = False Then
            MsgBox("Choose at least one data!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' File.CreateText below overwrites an existing file without warning. So if a file with any
        ' of these suffixes already exists for the typed name, the whole export stops before
        ' writing, even when that suffix's box is unticked.
        If File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_PN.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_RS.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_LOG.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_ACTRL.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_UCTRL.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_SMST.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_PSET.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_CRDT.txt") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_MISC.txt") = True Then
            MsgBox("File with this name already exists! Choose another name.", MsgBoxStyle.Information)
            txtExportFileName.Focus()
            Exit Sub
        End If

        '#################################################################################
        '///////////////////////////       EXPORT       //////////////////////////////////
        '#################################################################################
        Try
            ' Each ticked group goes to its own file as one unbroken stream. Every field is
            ' followed by "|" and no line breaks separate records, so ImportText finds record
            ' boundaries purely by counting fields. Values must not contain "|", because the
            ' reader treats every "|" as the end of a field. A ticked group whose DataSet is empty
            ' still produces an empty file.
            Dim SW As StreamWriter
            Dim i, ii, iii, iiii, v, vi, vii, viii, ix As Integer

            If chkIPhoneNumbers.Checked = True Then
                ' Phone numbers produce two files: _PN holds the number rows and _PNG holds the
                ' group table.
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_PN.txt")
                With ProgressBar1
                    .Value = 0
                    ' The maximum is the row count and each row calls PerformStep. The bar
                    ' therefore advances by ProgressBar1.Step per row, not by one.
                    .Maximum = dsTelNo.Tables(0).Rows.Count
                    .Visible = True
                End With

                For i = 0 To dsTelNo.Tables(0).Rows.Count - 1
                    ' Column positions are written in the order 0,1,5,7,2,3,4,6. ImportText reads
                    ' the eight values back as phone number, name, email, fax, group, authorized,
                    ' SMS2Many and credits, so this order and the reader's sequence must change
                    ' together.
                    SW.Write(dsTelNo.Tables(0).Rows(i).Item(0).ToString & "|" & _
                            dsTelNo.Tables(0).Rows(i).Item(1).ToString & "|" & _
                            dsTelNo.Tables(0).Rows(i).Item(5).ToString & "|" & _
                            dsTelNo.Tables(0).Rows(i).Item(7).ToString & "|" & _
                            dsTelNo.Tables(0).Rows(i).Item(2).ToString & "|" & _
                            dsTelNo.Tables(0).Rows(i).Item(3).ToString & "|" & _
                            dsTelNo.Tables(0).Rows(i).Item(4).ToString & "|" & _
                            dsTelNo.Tables(0).Rows(i).Item(6).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()

                ' The group table is written with two fields per row. This matches the index and
                ' group name that the _PNG reader expects.
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_PNG.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsTelNoGroup.Tables(0).Rows.Count
                    .Visible = True
                End With

                ' Separate loop counters per group are independent; the value of one never affects
                ' another group's loop.
                For ix = 0 To dsTelNoGroup.Tables(0).Rows.Count - 1
                    SW.Write(dsTelNoGroup.Tables(0).Rows(ix).Item(0).ToString & "|" & _
                             dsTelNoGroup.Tables(0).Rows(ix).Item(1).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()
                ProgressBar1.Visible = False
            End If

            If chkIReceiveSend.Checked = True Then
                ' Two fields per row. The DataSet's columns come from Load's select, which renames
                ' them Receive and Send.
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_RS.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsSMSRS.Tables(0).Rows.Count
                    .Visible = True
                End With

                For i = 0 To dsSMSRS.Tables(0).Rows.Count - 1
                    SW.Write(dsSMSRS.Tables(0).Rows(i).Item(0).ToString & "|" & _
                            dsSMSRS.Tables(0).Rows(i).Item(1).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()
                ProgressBar1.Visible = False
            End If


            If chkILog.Checked = True Then
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_LOG.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsSMSdata.Tables(0).Rows.Count
                    .Visible = True
                End With

                For ii = 0 To dsSMSdata.Tables(0).Rows.Count - 1
                    ' Load's select for this table lists exactly MessageDateTime, MessageType,
                    ' MessageFromTo and MessageText. Those are the four values the _LOG reader
                    ' parses, in that order, and no index column is written.
                    SW.Write(dsSMSdata.Tables(0).Rows(ii).Item(0).ToString & "|" & _
                            dsSMSdata.Tables(0).Rows(ii).Item(1).ToString & "|" & _
                            dsSMSdata.Tables(0).Rows(ii).Item(2).ToString & "|" & _
                            dsSMSdata.Tables(0).Rows(ii).Item(3).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()
                ProgressBar1.Visible = False
            End If

            If chkIAdminCtrl.Checked = True Then
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_ACTRL.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsAdminCtrl.Tables(0).Rows.Count
                    .Visible = True
                End With

                For iii = 0 To dsAdminCtrl.Tables(0).Rows.Count - 1
                    ' Admin and user control rows both carry two fields, start text then action.
                    ' This is the order the _ACTRL and _UCTRL readers parse.
                    SW.Write(dsAdminCtrl.Tables(0).Rows(iii).Item(0).ToString & "|" & _
                             dsAdminCtrl.Tables(0).Rows(iii).Item(1).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()
                ProgressBar1.Visible = False
            End If

            If chkIUserCtrl.Checked = True Then
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_UCTRL.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsUsersCtrl.Tables(0).Rows.Count
                    .Visible = True
                End With

                For iiii = 0 To dsUsersCtrl.Tables(0).Rows.Count - 1
                    SW.Write(dsUsersCtrl.Tables(0).Rows(iiii).Item(0).ToString & "|" & _
                             dsUsersCtrl.Tables(0).Rows(iiii).Item(1).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()
                ProgressBar1.Visible = False
            End If

            If chkISmsTimer.Checked = True Then
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_SMST.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsSmsTimer.Tables(0).Rows.Count
                    .Visible = True
                End With

                For v = 0 To dsSmsTimer.Tables(0).Rows.Count - 1
                    ' Timer rows carry date/time, phone number, text and the send-original value.
                    ' The date goes out through ToString in the current culture, and the reader
                    ' converts it back with the current culture too. A file therefore reads back
                    ' as written only under the same date settings.
                    SW.Write(dsSmsTimer.Tables(0).Rows(v).Item(0).ToString & "|" & _
                             dsSmsTimer.Tables(0).Rows(v).Item(1).ToString & "|" & _
                             dsSmsTimer.Tables(0).Rows(v).Item(2).ToString & "|" & _
                             dsSmsTimer.Tables(0).Rows(v).Item(3).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()
                ProgressBar1.Visible = False
            End If

            If chkIPresetMsg.Checked = True Then
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_PSET.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsPresetMsg.Tables(0).Rows.Count
                    .Visible = True
                End With

                For vii = 0 To dsPresetMsg.Tables(0).Rows.Count - 1
                    ' Preset messages are one field each, so every "|" in the file ends one
                    ' message.
                    SW.Write(dsPresetMsg.Tables(0).Rows(vii).Item(0).ToString & "|")
                    ProgressBar1.PerformStep()
                Next

                SW.Close()
                ProgressBar1.Visible = False
            End If

            If chkICreditsTrans.Checked = True Then
                SW = File.CreateText(strAppDataDir & "\" & txtExportFileName.Text & "_CRDT.txt")
                With ProgressBar1
                    .Value = 0
                    .Maximum = dsCreditsTrans.Tables(0).Rows.Count
                    .Visible = True
                End With

                For viii = 0 To dsCreditsTrans.Tables(0).Rows.Count - 1
                    ' Credit rows carry phone number, date/time, credits and price. This matches
                    ' both Load's select column order and the _CRDT reader.
                    SW.Write(dsCreditsTrans.Tables(0).Rows(viii).Item(0).ToString & "|" & _
                             dsCreditsTrans.Tables(0).Rows(viii).Item(1).ToString & "|" & _
                             dsCreditsTrans.Tables(0).Rows(viii).Item(2).ToString & "|" & _
                             dsCreditsTrans.Tables(0).Rows(viii).Item(3).ToString & "|")
                    ProgressBar1.PerformStep()
                Next
                SW.Close()
                ProgressBar1.Visible = False
            End If

        Catch
            ' A failure ends the export at the group being written. Later groups are not
            ' attempted, and files already closed stay on disk.
            ErrorLogger("frmDataImportExport_ExportAsText", Err)
        End Try

    End Sub

    ''' <summary>
    ''' Parses one pipe-separated file written by ExportAsText and inserts each record through the
    ''' matching Update...TXT helper, one INSERT per record. The suffix found in strFilePath picks
    ''' the block that runs; for example, jan_LOG.txt runs only the _LOG block. Inserted rows go
    ''' straight to the database and the form's DataSets are not touched. A later export in the same
    ''' session therefore does not include them.
    ''' </summary>
    Private Sub ImportText(ByVal strFilePath As String) 'import from txt
        ' The reader is opened once and shared by all blocks. Each block that runs consumes the
        ' whole file with ReadToEnd.
        Dim SR As StreamReader = File.OpenText(strFilePath)
        Dim N, S, Q, t, u, v As Integer
        ' The field variables outlive a single record, so a field that fails to convert can keep
        ' the previous record's value.
        Dim strPhoneNumber, strName, strEmail, strFax, sGroup, _
        sSMSRS, strData, strAdminCtrl, strUsersCtrl, strSmsTimer, _
        strPresetMsg, strCreditsTrans As String
        Dim strSeparator As String = "|"

        ' With On Error Resume Next, a statement that raises is skipped and parsing continues with
        ' the next statement instead of abandoning the file. Examples are a non-numeric field
        ' converted to Integer, or Mid given a negative length.
        On Error Resume Next

        '#################################################################################
        '///////////////////////////       IMPORT       //////////////////////////////////
        '#################################################################################
        'PHONE BOOK
        If InStr(strFilePath, "_PN.txt") > 0 Then
            ' The whole file is one line of fields, so it is read in a single call.
            strData = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = strData.Length
                .Visible = True
            End With

            ' N holds the 1-based position of the last separator consumed, matching InStr and Mid.
            ' Each field runs from just after that separator up to the next one. Trace with the
            ' two-field text "ab|cd|": N=0 so iStart=1, InStr finds 3 and the field is "ab". Then
            ' iStart=4, InStr finds 6 and the field is "cd". Now N=6 equals the length, so the
            ' loop stops after this record.
            Do While N < strData.Length
                Dim iStart As Integer = N + 1
                ' InStr returns 0 when no "|" remains after iStart. The N = 0 check below relies
                ' on that.
                N = InStr(iStart, strData, strSeparator)
                strPhoneNumber = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                strName = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                strEmail = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                strFax = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                sGroup = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                ' Flags are read back from the "True"/"False" text that ToString produced during
                ' export.
                Dim boolAuthorized As Boolean = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                Dim boolSMS2Many As Boolean = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                Dim lngCredits As Long = Mid(strData, iStart, N - iStart)
                ' The check comes after all eight fields are read. A record is inserted only when
                ' its last separator was found, so a trailing partial record is dropped rather
                ' than written.
                If N = 0 Then Exit Do
                ' sGroup is text passed to an Integer parameter, so the group field must hold a
                ' number.
                UpdatePhoneNumbersTXT(strPhoneNumber, strName, strEmail, strFax, sGroup, boolAuthorized, boolSMS2Many, lngCredits)
                ' The maximum is the text length, so setting Value to the last separator position
                ' shows the fraction of characters consumed. For example, a record ending at 150
                ' in a 600-character file shows a quarter.
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
        End If

        ' N is this block's cursor into its own text and must start at 0, or the first field would
        ' be cut from the wrong position.
        Q = 0 : N = 0
        ' The _PN test above cannot match this file, because "_PNG.txt" does not contain
        ' "_PN.txt". Each group file is therefore parsed by exactly one block.
        If InStr(strFilePath, "_PNG.txt") > 0 Then
            Dim str As String = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = str.Length
                .Visible = True
            End With

            Do While N < str.Length
                Dim iStart As Integer = N + 1
                N = InStr(iStart, str, strSeparator)
                ' The index field must be numeric text; it is converted to Integer before the
                ' insert.
                Dim index As Integer = Mid(str, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, str, strSeparator)
                sGroup = Mid(str, iStart, N - iStart)
                If N = 0 Then Exit Do
                UpdatePhoneNumberGroupsTXT(index, sGroup)
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
        End If

        Q = 0 : N = 0
        'SMS R/S
        If InStr(strFilePath, "_RS.txt") > 0 Then
            ' Receive/send records are imported only when the configured type is MsAccess. For any
            ' other type this file is left unread.
            If DatabaseConnection.Type = DatabaseType.MsAccess Then
                sSMSRS = SR.ReadToEnd
                With ProgressBar1
                    .Value = 0
                    .Maximum = sSMSRS.Length
                    .Visible = True
                End With

                ' Same cursor scheme as above, with two fields per record: receive text, then send
                ' text.
                Do While N < sSMSRS.Length
                    Dim iStart As Integer = N + 1
                    N = InStr(iStart, sSMSRS, strSeparator)
                    Dim strSMSRecieve, strSMSSend As String
                    strSMSRecieve = Mid(sSMSRS, iStart, N - iStart)
                    iStart = N + 1
                    N = InStr(iStart, sSMSRS, strSeparator)
                    strSMSSend = Mid(sSMSRS, iStart, N - iStart)
                    If N = 0 Then Exit Do
                    UpdateSMSRSTXT(strSMSRecieve, strSMSSend)
                    ProgressBar1.Value = N
                Loop
                ProgressBar1.Visible = False
            End If
        End If

        'LOG
        Q = 0 : N = 0
        ' Log records have four fields: date/time text, numeric type, from/to and message text.
        If InStr(strFilePath, "_LOG.txt") > 0 Then
            strData = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = strData.Length
                .Visible = True
            End With

            Do While N < strData.Length
                Dim iStart As Integer = N + 1
                N = InStr(iStart, strData, strSeparator)
                Dim strMessageDateTime As String = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                ' MessageType must convert to Integer. MessageDateTime stays a string and is
                ' passed through unchanged.
                Dim iMessageType As Integer = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                Dim strMessageFromTo As String = Mid(strData, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strData, strSeparator)
                Dim strMessageText As String = Mid(strData, iStart, N - iStart)
                If N = 0 Then Exit Do
                UpdateLogTXT(strMessageDateTime, iMessageType, strMessageFromTo, strMessageText)
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
            ' Closing here is harmless to the Close at the end of the method; closing an already
            ' closed StreamReader does not raise.
            SR.Close()
        End If

        'ADMIN CONTROL
        Q = 0 : N = 0
        ' Admin control records: start text, then an action converted to Short.
        If InStr(strFilePath, "_ACTRL.txt") > 0 Then
            strAdminCtrl = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = strAdminCtrl.Length
                .Visible = True
            End With

            Do While N < strAdminCtrl.Length
                Dim iStart As Integer = N + 1
                N = InStr(iStart, strAdminCtrl, strSeparator)
                Dim strAdminSmsStartText As String = Mid(strAdminCtrl, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strAdminCtrl, strSeparator)
                Dim iAdminAction As Short = Mid(strAdminCtrl, iStart, N - iStart)
                If N = 0 Then Exit Do
                UpdateAdminCtrlTXT(strAdminSmsStartText, iAdminAction)
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
        End If

        'USERS CONTROL
        Q = 0 : N = 0
        ' User control records use the same two-field layout as admin control, but go to their own
        ' table.
        If InStr(strFilePath, "_UCTRL.txt") > 0 Then
            strUsersCtrl = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = strUsersCtrl.Length
                .Visible = True
            End With

            Do While N < strUsersCtrl.Length
                Dim iStart As Integer = N + 1
                N = InStr(iStart, strUsersCtrl, strSeparator)
                Dim strUsersSmsStartText As String = Mid(strUsersCtrl, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strUsersCtrl, strSeparator)
                Dim iUsersAction As Short = Mid(strUsersCtrl, iStart, N - iStart)
                If N = 0 Then Exit Do
                UpdateUsersCtrlTXT(strUsersSmsStartText, iUsersAction)
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
        End If

        'SMS TIMER
        Q = 0 : N = 0
        ' Timer records have four fields. The date field is converted to Date here, before the
        ' insert.
        If InStr(strFilePath, "_SMST.txt") > 0 Then
            strSmsTimer = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = strSmsTimer.Length
                .Visible = True
            End With

            Do While N < strSmsTimer.Length
                Dim iStart As Integer = N + 1
                N = InStr(iStart, strSmsTimer, strSeparator)
                ' The conversion uses the current culture's date format, the same format ToString
                ' used on export.
                Dim dtDateTime As Date = Mid(strSmsTimer, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strSmsTimer, strSeparator)
                strPhoneNumber = Mid(strSmsTimer, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strSmsTimer, strSeparator)
                Dim strSmsText As String = Mid(strSmsTimer, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strSmsTimer, strSeparator)
                Dim iSendOriginalText As Short = Mid(strSmsTimer, iStart, N - iStart)
                If N = 0 Then Exit Do
                UpdateSmsTimerTXT(dtDateTime, strPhoneNumber, strSmsText, iSendOriginalText)
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
            SR.Close()
        End If

        'PRESET
        Q = 0 : N = 0
        ' Preset records are a single field each.
        If InStr(strFilePath, "_PSET.txt") > 0 Then
            strPresetMsg = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = strPresetMsg.Length
                .Visible = True
            End With

            Do While N < strPresetMsg.Length
                Dim iStart As Integer = N + 1
                N = InStr(iStart, strPresetMsg, strSeparator)
                ' Two adjacent separators yield an empty string, and that still inserts an empty
                ' message.
                Dim strMessage As String = Mid(strPresetMsg, iStart, N - iStart)
                If N = 0 Then Exit Do
                UpdatePresetMsgTXT(strMessage)
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
        End If

        'CREDITS TRANSACTIONS
        Q = 0 : N = 0
        ' Credit records: phone number, date/time, credits and price, all kept as text.
        If InStr(strFilePath, "_CRDT.txt") > 0 Then
            strCreditsTrans = SR.ReadToEnd
            With ProgressBar1
                .Value = 0
                .Maximum = strCreditsTrans.Length
                .Visible = True
            End With

            Do While N < strCreditsTrans.Length
                Dim iStart As Integer = N + 1
                N = InStr(iStart, strCreditsTrans, strSeparator)
                Dim strTelNo As String = Mid(strCreditsTrans, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strCreditsTrans, strSeparator)
                ' None of the four fields is converted here. The values go to the insert as
                ' strings and the database converts them to its column types.
                Dim datDateTime As String = Mid(strCreditsTrans, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strCreditsTrans, strSeparator)
                Dim strCredits As String = Mid(strCreditsTrans, iStart, N - iStart)
                iStart = N + 1
                N = InStr(iStart, strCreditsTrans, strSeparator)
                Dim strPrice As String = Mid(strCreditsTrans, iStart, N - iStart)
                If N = 0 Then Exit Do
                UpdateCreditsTransTXT(strTelNo, datDateTime, strCredits, strPrice)
                ProgressBar1.Value = N
            Loop
            ProgressBar1.Visible = False
        End If

        ' The reader is released for every suffix, including files whose name matched no block.
        SR.Close()

    End Sub

    ''' <summary>
    ''' Inserts one phone book row. OleDb parameters are positional, so the AddWithValue calls must
    ''' follow the order of the ? marks; the names are only labels. The connection opens and closes
    ''' on every call, so 500 records open it 500 times. A failed insert is logged and later records
    ''' still go in.
    ''' </summary>
    Private Sub UpdatePhoneNumbersTXT(ByVal strTelNo As String, _
                                    ByVal strName As String, _
                                    ByVal strEmail As String, _
                                    ByVal strFax As String, _
                                    ByVal intGroup As Integer, _
                                    ByVal boolAuthorized As Boolean, _
                                    ByVal boolSMS2Many As Boolean, _
                                    ByVal lngCredits As Long)
        ' Apostrophes in the name become spaces before binding. The other fields are inserted as
        ' read.
        Dim s As String = ReplaceIfCharExists(strName)
        Try
            sqlConn.Open()
            ' [Group] is bracketed because GROUP is an SQL reserved word. The other bracketed
            ' names in these inserts are quoted the same way.
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSTelNo (TelNo,Name,Email,Fax,[Group],Authorized,SMS2Meny,Credits) VALUES (?,?,?,?,?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("TelNo", strTelNo)
            comm.Parameters.AddWithValue("Name", s)
            comm.Parameters.AddWithValue("Email", strEmail)
            comm.Parameters.AddWithValue("Fax", strFax)
            comm.Parameters.AddWithValue("Group", intGroup)
            comm.Parameters.AddWithValue("Authorized", boolAuthorized)
            comm.Parameters.AddWithValue("SMS2Meny", boolSMS2Many)
            comm.Parameters.AddWithValue("Credits", lngCredits)
            comm.ExecuteNonQuery()
        Catch x As Exception
            ErrorLogger("frmDataImportExport_UpdatePhoneNumbersTXT", Err)
        Finally
            ' Closing in Finally leaves the shared connection closed for the next record even when
            ' the insert failed.
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one group row: the numeric index, and the group name with apostrophes replaced.
    ''' </summary>
    Private Sub UpdatePhoneNumberGroupsTXT(ByVal index As Integer, ByVal sGroup As String)
        Dim s As String = ReplaceIfCharExists(sGroup)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSTelNoGroup ([index],[Group]) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("index", index)
            comm.Parameters.AddWithValue("Group", s)
            comm.ExecuteNonQuery()
        Catch x As Exception
            ErrorLogger("frmDataImportExport_UpdatePhoneNumberGroupsTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Both texts get apostrophe replacement. The columns here are the table's SMSRecieve and
    ''' SMSSend, not the Receive and Send names the DataSet uses.
    ''' </summary>
    Private Sub UpdateSMSRSTXT(ByVal strSMSRecieve As String, ByVal strSMSSend As String)
        Dim s, x As String
        s = ReplaceIfCharExists(strSMSRecieve)
        x = ReplaceIfCharExists(strSMSSend)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSRS (SMSRecieve,SMSSend) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("SMSRecieve", s)
            comm.Parameters.AddWithValue("SMSSend", x)
            comm.ExecuteNonQuery()
        Catch w As Exception
            ErrorLogger("frmDataImportExport_UpdateSMSRSTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only the message text is cleaned. The date/time is bound as the raw string from the file.
    ''' </summary>
    Private Sub UpdateLogTXT(ByVal strMessageDateTime As String, _
                            ByVal iMessageType As Integer, _
                            ByVal strMessageFromTo As String, _
                            ByVal strMessageText As String)
        Dim s As String = ReplaceIfCharExists(strMessageText)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSdata (MessageDateTime,MessageType, MessageFromTo, MessageText) VALUES (?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("MessageDateTime", strMessageDateTime)
            comm.Parameters.AddWithValue("MessageType", iMessageType)
            comm.Parameters.AddWithValue("MessageFromTo", strMessageFromTo)
            comm.Parameters.AddWithValue("MessageText", s)
            comm.ExecuteNonQuery()
        Catch w As Exception
            ErrorLogger("frmDataImportExport_UpdateLogTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Admin and user control inserts differ only in the table name. The start text is cleaned of
    ''' apostrophes and the action is bound as Short.
    ''' </summary>
    Private Sub UpdateAdminCtrlTXT(ByVal strAdminSmsStartText As String, _
                                    ByVal iAdminAction As Short)
        Dim s As String = ReplaceIfCharExists(strAdminSmsStartText)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblAdminControl (SmsStartText,[Action]) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("SmsStartText", s)
            comm.Parameters.AddWithValue("Action", iAdminAction)
            comm.ExecuteNonQuery()
        Catch w As Exception
            ErrorLogger("frmDataImportExport_UpdateAdminCtrlTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as UpdateAdminCtrlTXT, but writes to tblUsersControl.
    ''' </summary>
    Private Sub UpdateUsersCtrlTXT(ByVal strUsersSmsStartText As String, _
                                    ByVal iUsersAction As Short)
        Dim s As String = ReplaceIfCharExists(strUsersSmsStartText)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblUsersControl (SmsStartText,[Action]) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("SmsStartText", s)
            comm.Parameters.AddWithValue("Action", iUsersAction)
            comm.ExecuteNonQuery()
        Catch w As Exception
            ErrorLogger("frmDataImportExport_UpdateUsersCtrlTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The date parameter is declared with an explicit OleDbType.Date rather than a type inferred
    ''' by AddWithValue. The text is cleaned of apostrophes before binding.
    ''' </summary>
    Private Sub UpdateSmsTimerTXT(ByVal dtDateTime As Date, _
                                    ByVal strPhoneNumber As String, _
                                    ByVal strSmsText As String, _
                                    ByVal iSendOriginalText As Short)
        Dim s As String = ReplaceIfCharExists(strSmsText)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSTimer ([DateTime],PhoneNumber, SmsText, SendOriginalText) VALUES (?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.Add("DateTime", OleDbType.Date).Value = dtDateTime
            comm.Parameters.AddWithValue("PhoneNumber", strPhoneNumber)
            comm.Parameters.AddWithValue("SmsText", s)
            comm.Parameters.AddWithValue("SendOriginalText", iSendOriginalText)
            comm.ExecuteNonQuery()
        Catch w As Exception
            ErrorLogger("frmDataImportExport_UpdateSmsTimerTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one preset message after apostrophe replacement.
    ''' </summary>
    Private Sub UpdatePresetMsgTXT(ByVal strPresetMsg As String)
        Dim s As String = ReplaceIfCharExists(strPresetMsg)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblPresetSMS (Message) VALUES (?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("Message", s)
            comm.ExecuteNonQuery()
        Catch x As Exception
            ErrorLogger("frmDataImportExport_UpdatePresetMsgTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other TXT helpers, no apostrophe replacement is applied. All four values are
    ''' bound as strings.
    ''' </summary>
    Private Sub UpdateCreditsTransTXT(ByVal strTelNo As String, _
                                    ByVal strDateTime As String, _
                                    ByVal strCredits As String, _
                                    ByVal strPrice As String)
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblCreditsTrans (PhoneNumber,[DateTime],Credits,Price) VALUES (?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("PhoneNumber", strTelNo)
            comm.Parameters.AddWithValue("DateTime", strDateTime)
            comm.Parameters.AddWithValue("Credits", strCredits)
            comm.Parameters.AddWithValue("Price", strPrice)
            comm.ExecuteNonQuery()
        Catch w As Exception
            ErrorLogger("frmDataImportExport_UpdateCreditsTransTXT", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Returns the text with every apostrophe replaced by a space, so the length is unchanged; for
    ''' example "Ann's" becomes "Ann s". All text-import helpers except the credits one pass their
    ''' free-text fields through here.
    ''' </summary>
    Private Function ReplaceIfCharExists(ByVal strString As String) As String
        Dim strSeparator As Char = "'"
        Dim strSpace As Char = " "
        Dim s As String
        s = strString.Replace(strSeparator, strSpace)
        Return s
    End Function

    ''' <summary>
    ''' Uses the same name, selection and existence checks as ExportAsText. Each ticked DataSet is
    ''' then saved with WriteXml, which keeps column names so ImportXml can match values by name
    ''' rather than by position. The bar moves in fixed steps of 11 per group whether or not that
    ''' group was ticked. It is set to 100 and hidden at the end, even after an error.
    ''' </summary>
    Private Sub ExportAsXml() 'export to xml
        If txtExportFileName.Text = "" Then
            MsgBox("Type file name!", MsgBoxStyle.Information)
            txtExportFileName.Focus()
            Exit Sub
        End If

        If chkILog.Checked = False And _
        chkIPhoneNumbers.Checked = False And _
        chkIReceiveSend.Checked = False And _
        chkIAdminCtrl.Checked = False And _
        chkIUserCtrl.Checked = False And _
        chkISmsTimer.Checked = False And _
        chkIPresetMsg.Checked = False And _
        chkICreditsTrans.Checked = False And _
        chkIMisc.Checked = False Then
            MsgBox("Choose at least one data!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_PN.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_RS.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_LOG.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_ACTRL.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_UCTRL.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_SMST.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_PSET.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_CRDT.xml") = True Or _
        File.Exists(strAppDataDir & "\" & txtExportFileName.Text & "_MISC.xml") = True Then
            MsgBox("File with this name already exists! Choose another name.", MsgBoxStyle.Information)
            txtExportFileName.Focus()
            Exit Sub
        End If

        With ProgressBar1
            .Value = 0
            .Maximum = 100
            .Visible = True
        End With

        Try
            If chkIPhoneNumbers.Checked = True Then
                ' Phone numbers again produce two files, _PN.xml and _PNG.xml.
                dsTelNo.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_PN.xml")
                dsTelNoGroup.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_PNG.xml")
            End If
            ProgressBar1.Value = 11
            If chkIReceiveSend.Checked = True Then dsSMSRS.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_RS.xml")
            ProgressBar1.Value = 22
            If chkILog.Checked = True Then dsSMSdata.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_LOG.xml")
            ProgressBar1.Value = 33
            If chkIAdminCtrl.Checked = True Then dsAdminCtrl.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_ACTRL.xml")
            ProgressBar1.Value = 44
            If chkIUserCtrl.Checked = True Then dsUsersCtrl.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_UCTRL.xml")
            ProgressBar1.Value = 55
            If chkISmsTimer.Checked = True Then dsSmsTimer.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_SMST.xml")
            ProgressBar1.Value = 66
            If chkIPresetMsg.Checked = True Then dsPresetMsg.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_PSET.xml")
            ProgressBar1.Value = 77
            If chkICreditsTrans.Checked = True Then dsCreditsTrans.WriteXml(strAppDataDir & "\" & txtExportFileName.Text & "_CRDT.xml")
            ProgressBar1.Value = 88
            If chkIMisc.Checked = True Then
            End If
        Catch
            ErrorLogger("frmDataImportExport_ExportAsXml", Err)
        End Try
        With ProgressBar1
            .Value = 100
            .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Reads one exported XML file into the matching DataSet and inserts the new rows through that
    ''' table's Update...XML helper. ReadXml appends to the table filled at Load. Those existing
    ''' rows are Unchanged, while the rows read from the file are Added, so the adapter's Update
    ''' inserts only the file's rows. On Error Resume Next means a file that fails to read adds no
    ''' rows for Update to insert.
    ''' </summary>
    Private Sub ImportXml(ByVal strFilePath As String)
        With ProgressBar1
            .Value = 0
            .Maximum = 100
            .Visible = True
        End With

        On Error Resume Next


        If InStr(strFilePath, "_PN.xml") > 0 Then
            dsTelNo.ReadXml(strFilePath)
            UpdatePhoneNumbersXML()
        End If

        If InStr(strFilePath, "_PNG.xml") > 0 Then
            dsTelNoGroup.ReadXml(strFilePath)
            UpdatePhoneNumberGroupsXML()
        End If
        ProgressBar1.Value = 11

        If InStr(strFilePath, "_RS.xml") > 0 Then
            ' Receive/send XML is applied only for MsAccess, matching the text import.
            If DatabaseConnection.Type = DatabaseType.MsAccess Then
                dsSMSRS.ReadXml(strFilePath)
                UpdateSMSRSXML()
            End If
        End If
        ProgressBar1.Value = 22

        If InStr(strFilePath, "_LOG.xml") > 0 Then
            dsSMSdata.ReadXml(strFilePath)
            UpdateLogXML()
        End If
        ProgressBar1.Value = 33

        If InStr(strFilePath, "_ACTRL.xml") > 0 Then
            dsAdminCtrl.ReadXml(strFilePath)
            UpdateAdminCtrlXML()
        End If
        ProgressBar1.Value = 44

        If InStr(strFilePath, "_UCTRL.xml") > 0 Then
            dsUsersCtrl.ReadXml(strFilePath)
            UpdateUsersCtrlXML()
        End If
        ProgressBar1.Value = 55

        If InStr(strFilePath, "_SMST.xml") > 0 Then
            dsSmsTimer.ReadXml(strFilePath)
            UpdateSmsTimerXML()
        End If
        ProgressBar1.Value = 66

        If InStr(strFilePath, "_PSET.xml") > 0 Then
            dsPresetMsg.ReadXml(strFilePath)
            UpdatePresetMsgXML()
        End If
        ProgressBar1.Value = 77

        If InStr(strFilePath, "_CRDT.xml") > 0 Then
            dsCreditsTrans.ReadXml(strFilePath)
            UpdateCreditsTransXML()
        End If
        ProgressBar1.Value = 88

        If InStr(strFilePath, "_MISC.xml") > 0 Then
        End If


        With ProgressBar1
            .Value = 100
            .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Gives adapterTelNo an INSERT command and lets Update run it once per Added row of dsTelNo.
    ''' Each parameter's source column names the DataRow column that feeds it, using the current
    ''' version. After a successful Update the adapter accepts the changes, so calling it again does
    ''' not insert the same rows twice. A failing row stops the rest, and rows before it stay
    ''' inserted.
    ''' </summary>
    Private Sub UpdatePhoneNumbersXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSTelNo (TelNo,Name,Email,Fax,[Group],Authorized,SMS2Meny,Credits) VALUES (?,?,?,?,?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            adapterTelNo.InsertCommand = comm
            ' Constructor arguments are, in order: name, type, size, direction, nullable,
            ' precision, scale, source column, row version and value. For VarWChar the size caps
            ' how many characters are sent. The Add calls must follow the ? order because OleDb
            ' binds by position.
            Dim ppTelNo As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("TelNo", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TelNo", DataRowVersion.Current, Nothing))
            Dim ppName As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("Name", OleDbType.VarWChar, 255, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Name", DataRowVersion.Current, Nothing))
            Dim ppEmail As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("Email", OleDbType.VarWChar, 255, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Email", DataRowVersion.Current, Nothing))
            Dim ppFax As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("Fax", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Fax", DataRowVersion.Current, Nothing))
            Dim ppGroup As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("Group", OleDbType.Integer, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Group", DataRowVersion.Current, Nothing))
            Dim ppAuthorized As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("Authorized", OleDbType.Boolean, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Authorized", DataRowVersion.Current, Nothing))
            Dim ppSMS2Meny As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("SMS2Meny", OleDbType.Boolean, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "SMS2Meny", DataRowVersion.Current, Nothing))
            Dim ppCredits As OleDbParameter = adapterTelNo.InsertCommand.Parameters.Add _
            (New OleDbParameter("Credits", OleDbType.BigInt, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Credits", DataRowVersion.Current, Nothing))
            ' Update issues only INSERTs, since it has no update or delete command. Rows in any
            ' state other than Added are not written.
            adapterTelNo.Update(dsTelNo)
        Catch
            ErrorLogger("frmDataImportExport_UpdatePhoneNumbersXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Group rows are bound by the index and Group column names, with index sent as BigInt.
    ''' </summary>
    Private Sub UpdatePhoneNumberGroupsXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSTelNoGroup ([index], [Group]) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            aTelNoGroup.InsertCommand = comm
            Dim ppIndex As OleDbParameter = aTelNoGroup.InsertCommand.Parameters.Add _
            (New OleDbParameter("index", OleDbType.BigInt, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "index", DataRowVersion.Current, Nothing))
            Dim ppGroup As OleDbParameter = aTelNoGroup.InsertCommand.Parameters.Add _
            (New OleDbParameter("Group", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Group", DataRowVersion.Current, Nothing))
            aTelNoGroup.Update(dsTelNoGroup)
        Catch
            ErrorLogger("frmDataImportExport_UpdatePhoneNumberGroupsXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The source columns are Receive and Send because Load's select renames SMSRecieve and SMSSend
    ''' that way. Both the filled DataSet and any XML exported from it use those names.
    ''' </summary>
    Private Sub UpdateSMSRSXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSRS (SMSRecieve,SMSSend) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            adapterSMSRS.InsertCommand = comm
            Dim ppRecieve As OleDbParameter = adapterSMSRS.InsertCommand.Parameters.Add _
            (New OleDbParameter("Receive", OleDbType.VarWChar, 255, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Receive", DataRowVersion.Current, Nothing))
            Dim ppSend As OleDbParameter = adapterSMSRS.InsertCommand.Parameters.Add _
            (New OleDbParameter("Send", OleDbType.VarWChar, 255, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Send", DataRowVersion.Current, Nothing))
            adapterSMSRS.Update(dsSMSRS)
        Catch
            ErrorLogger("frmDataImportExport_UpdateSMSRSXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The four parameters match the four columns Load selects for the log, so XML exported from
    ''' this form binds one-to-one.
    ''' </summary>
    Private Sub UpdateLogXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSdata (MessageDateTime,MessageType, MessageFromTo, MessageText) VALUES (?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            adapterSMSdata.InsertCommand = comm
            Dim ppMessageDateTime As OleDbParameter = adapterSMSdata.InsertCommand.Parameters.Add _
            (New OleDbParameter("MessageDateTime", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "MessageDateTime", DataRowVersion.Current, Nothing))
            Dim ppMessageType As OleDbParameter = adapterSMSdata.InsertCommand.Parameters.Add _
            (New OleDbParameter("MessageType", OleDbType.Integer, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "MessageType", DataRowVersion.Current, Nothing))
            Dim ppMessageFromTo As OleDbParameter = adapterSMSdata.InsertCommand.Parameters.Add _
            (New OleDbParameter("MessageFromTo", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "MessageFromTo", DataRowVersion.Current, Nothing))
            Dim ppMessageText As OleDbParameter = adapterSMSdata.InsertCommand.Parameters.Add _
            (New OleDbParameter("MessageText", OleDbType.VarWChar, 255, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "MessageText", DataRowVersion.Current, Nothing))
            adapterSMSdata.Update(dsSMSdata)
        Catch
            ErrorLogger("frmDataImportExport_UpdateLogXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' SmsStartText's parameter size is 9. A start text longer than nine characters is cut to its
    ''' first nine when sent.
    ''' </summary>
    Private Sub UpdateAdminCtrlXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblAdminControl (SmsStartText,[Action]) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            aAdminCtrl.InsertCommand = comm
            Dim ppSmsStartText As OleDbParameter = aAdminCtrl.InsertCommand.Parameters.Add _
            (New OleDbParameter("SmsStartText", OleDbType.VarWChar, 9, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "SmsStartText", DataRowVersion.Current, Nothing))
            Dim ppAction As OleDbParameter = aAdminCtrl.InsertCommand.Parameters.Add _
            (New OleDbParameter("Action", OleDbType.Integer, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Action", DataRowVersion.Current, Nothing))
            aAdminCtrl.Update(dsAdminCtrl)
        Catch
            ErrorLogger("frmDataImportExport_UpdateAdminCtrlXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same binding as admin control, including the nine-character limit on start text, but targets
    ''' tblUsersControl.
    ''' </summary>
    Private Sub UpdateUsersCtrlXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblUsersControl (SmsStartText,[Action]) VALUES (?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            aUsersCtrl.InsertCommand = comm
            Dim ppSmsStartText As OleDbParameter = aUsersCtrl.InsertCommand.Parameters.Add _
            (New OleDbParameter("SmsStartText", OleDbType.VarWChar, 9, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "SmsStartText", DataRowVersion.Current, Nothing))
            Dim ppAction As OleDbParameter = aUsersCtrl.InsertCommand.Parameters.Add _
            (New OleDbParameter("Action", OleDbType.Integer, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Action", DataRowVersion.Current, Nothing))
            aUsersCtrl.Update(dsUsersCtrl)
        Catch
            ErrorLogger("frmDataImportExport_UpdateUsersCtrlXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' DateTime is bound as OleDbType.Date from the DataRow value. The SmsText parameter sends at
    ''' most 210 characters.
    ''' </summary>
    Private Sub UpdateSmsTimerXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblSMSTimer ([DateTime],PhoneNumber, SmsText, SendOriginalText) VALUES (?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            aSmsTimer.InsertCommand = comm
            Dim ppDateTime As OleDbParameter = aSmsTimer.InsertCommand.Parameters.Add _
            (New OleDbParameter("DateTime", OleDbType.Date, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DateTime", DataRowVersion.Current, Nothing))
            Dim ppPhoneNumber As OleDbParameter = aSmsTimer.InsertCommand.Parameters.Add _
            (New OleDbParameter("PhoneNumber", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PhoneNumber", DataRowVersion.Current, Nothing))
            Dim ppSmsText As OleDbParameter = aSmsTimer.InsertCommand.Parameters.Add _
            (New OleDbParameter("SmsText", OleDbType.VarWChar, 210, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "SmsText", DataRowVersion.Current, Nothing))
            Dim ppSendOriginalText As OleDbParameter = aSmsTimer.InsertCommand.Parameters.Add _
            (New OleDbParameter("SendOriginalText", OleDbType.Integer, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "SendOriginalText", DataRowVersion.Current, Nothing))
            aSmsTimer.Update(dsSmsTimer)
        Catch
            ErrorLogger("frmDataImportExport_UpdateSmsTimerXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One VarWChar parameter fed from the Message column, which is the only column Load selects
    ''' for presets.
    ''' </summary>
    Private Sub UpdatePresetMsgXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblPresetSMS (Message) VALUES (?)", sqlConn)
            comm.CommandType = CommandType.Text
            aPresetMsg.InsertCommand = comm
            Dim ppMessage As OleDbParameter = aPresetMsg.InsertCommand.Parameters.Add _
            (New OleDbParameter("Message", OleDbType.VarWChar, 255, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Message", DataRowVersion.Current, Nothing))
            aPresetMsg.Update(dsPresetMsg)
        Catch
            ErrorLogger("frmDataImportExport_UpdatePresetMsg", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' All four credit values are bound as VarWChar text of up to 50 characters, whatever their
    ''' type in the DataSet.
    ''' </summary>
    Private Sub UpdateCreditsTransXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblCreditsTrans (PhoneNumber,[DateTime],Credits,Price) VALUES (?,?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            aCreditsTrans.InsertCommand = comm
            Dim ppPhoneNumber As OleDbParameter = aCreditsTrans.InsertCommand.Parameters.Add _
            (New OleDbParameter("PhoneNumber", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PhoneNumber", DataRowVersion.Current, Nothing))
            Dim ppDateTime As OleDbParameter = aCreditsTrans.InsertCommand.Parameters.Add _
            (New OleDbParameter("DateTime", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DateTime", DataRowVersion.Current, Nothing))
            Dim ppCredits As OleDbParameter = aCreditsTrans.InsertCommand.Parameters.Add _
            (New OleDbParameter("Credits", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Credits", DataRowVersion.Current, Nothing))
            Dim ppPrice As OleDbParameter = aCreditsTrans.InsertCommand.Parameters.Add _
            (New OleDbParameter("Price", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Price", DataRowVersion.Current, Nothing))
            aCreditsTrans.Update(dsCreditsTrans)
        Catch
            ErrorLogger("frmDataImportExport_UpdateCreditsTransXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Called only by Restore. Inserts logo rows with the picture bound as binary from the oPicture
    ''' column.
    ''' </summary>
    Private Sub UpdateLogosXML()
        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("INSERT INTO tblLogos (Type,sFilePath,oPicture) VALUES (?,?,?)", sqlConn)
            comm.CommandType = CommandType.Text
            aLogos.InsertCommand = comm
            Dim ppType As OleDbParameter = aLogos.InsertCommand.Parameters.Add _
            (New OleDbParameter("Type", OleDbType.VarWChar, 50, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Type", DataRowVersion.Current, Nothing))
            Dim ppFilePath As OleDbParameter = aLogos.InsertCommand.Parameters.Add _
            (New OleDbParameter("sFilePath", OleDbType.VarWChar, 255, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "sFilePath", DataRowVersion.Current, Nothing))
            Dim ppPicture As OleDbParameter = aLogos.InsertCommand.Parameters.Add _
            (New OleDbParameter("oPicture", OleDbType.Binary, 0, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "oPicture", DataRowVersion.Current, Nothing))
            aLogos.Update(dsLogos)
        Catch
            ErrorLogger("frmDataImportExport_UpdateLogosXML", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes every table's DataSet to a fixed Backup_&lt;suffix&gt;.xml in Data\Backup, replacing
    ''' the previous set. It then saves logo bytes through ObtainPhoto and copies Database.mdb and
    ''' FAXCOVERPAGE.COV beside them. The DataSets hold what Load read, plus rows added by XML
    ''' imports in this session. A failure at any step skips the steps after it.
    ''' </summary>
    Private Sub Backup()
        With ProgressBar1
            .Value = 0
            .Maximum = 100
            .Visible = True
        End With

        Try
            dsTelNo.WriteXml(strAppDataDir & "\Backup\Backup_PN.xml")
            dsTelNoGroup.WriteXml(strAppDataDir & "\Backup\Backup_PNG.xml")
            ProgressBar1.Value = 11
            dsSMSRS.WriteXml(strAppDataDir & "\Backup\Backup_RS.xml")
            ProgressBar1.Value = 22
            dsSMSdata.WriteXml(strAppDataDir & "\Backup\Backup_LOG.xml")
            ProgressBar1.Value = 33
            dsAdminCtrl.WriteXml(strAppDataDir & "\Backup\Backup_ACTRL.xml")
            ProgressBar1.Value = 44
            dsUsersCtrl.WriteXml(strAppDataDir & "\Backup\Backup_UCTRL.xml")
            ProgressBar1.Value = 55
            dsSmsTimer.WriteXml(strAppDataDir & "\Backup\Backup_SMST.xml")
            ProgressBar1.Value = 66
            dsPresetMsg.WriteXml(strAppDataDir & "\Backup\Backup_PSET.xml")
            ProgressBar1.Value = 77
            dsCreditsTrans.WriteXml(strAppDataDir & "\Backup\Backup_CRDT.xml")
            ProgressBar1.Value = 88
            dsLogos.WriteXml(strAppDataDir & "\Backup\Backup_LOGO.xml")

            ' ObtainPhoto opens sqlConn itself. That works because nothing in Backup holds the
            ' connection open.
            ObtainPhoto()

            ' The true argument lets each copy overwrite the file from the previous backup.
            File.Copy(strAppPath & "\Database.mdb", strAppDataDir & "\Backup\Database.mdb", True)
            File.Copy(strAppPath & "\FAXCOVERPAGE.COV", strAppDataDir & "\Backup\FAXCOVERPAGE.COV", True)
        Catch
            ErrorLogger("frmDataImportExport_Backup", Err)
        End Try

        With ProgressBar1
            .Value = 100
            .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Re-inserts each backup file that exists through the XML update helpers. It expects the
    ''' tables and DataSets to have been emptied first. Once the DataSets are cleared, every row
    ''' ReadXml loads is Added and therefore inserted; without that step the restored rows would sit
    ''' alongside existing ones. Database.mdb is not copied back; only the fax cover page is.
    ''' </summary>
    Private Sub Restore()
        With ProgressBar1
            .Value = 0
            .Maximum = 100
            .Visible = True
        End With

        Try
            ' A missing file just skips its table, so a partial backup set restores what it has.
            If File.Exists(strAppDataDir & "\Backup\Backup_PN.xml") = True Then
                dsTelNo.ReadXml(strAppDataDir & "\Backup\Backup_PN.xml")
                UpdatePhoneNumbersXML()
            End If
            If File.Exists(strAppDataDir & "\Backup\Backup_PNG.xml") = True Then
                dsTelNoGroup.ReadXml(strAppDataDir & "\Backup\Backup_PNG.xml")
                UpdatePhoneNumberGroupsXML()
            End If
            ProgressBar1.Value = 11
            If File.Exists(strAppDataDir & "\Backup\Backup_RS.xml") = True Then
                If DatabaseConnection.Type = DatabaseType.MsAccess Then
                    dsSMSRS.ReadXml(strAppDataDir & "\Backup\Backup_RS.xml")
                    UpdateSMSRSXML()
                End If
            End If
            ProgressBar1.Value = 22
            If File.Exists(strAppDataDir & "\Backup\Backup_LOG.xml") = True Then
                dsSMSdata.ReadXml(strAppDataDir & "\Backup\Backup_LOG.xml")
                UpdateLogXML()
            End If
            ProgressBar1.Value = 33
            If File.Exists(strAppDataDir & "\Backup\Backup_ACTRL.xml") = True Then
                dsAdminCtrl.ReadXml(strAppDataDir & "\Backup\Backup_ACTRL.xml")
                UpdateAdminCtrlXML()
            End If
            ProgressBar1.Value = 44
            If File.Exists(strAppDataDir & "\Backup\Backup_UCTRL.xml") = True Then
                dsUsersCtrl.ReadXml(strAppDataDir & "\Backup\Backup_UCTRL.xml")
                UpdateUsersCtrlXML()
            End If
            ProgressBar1.Value = 55
            If File.Exists(strAppDataDir & "\Backup\Backup_SMST.xml") = True Then
                dsSmsTimer.ReadXml(strAppDataDir & "\Backup\Backup_SMST.xml")
                UpdateSmsTimerXML()
            End If
            ProgressBar1.Value = 66
            If File.Exists(strAppDataDir & "\Backup\Backup_PSET.xml") = True Then
                dsPresetMsg.ReadXml(strAppDataDir & "\Backup\Backup_PSET.xml")
                UpdatePresetMsgXML()
            End If
            ProgressBar1.Value = 77
            If File.Exists(strAppDataDir & "\Backup\Backup_CRDT.xml") = True Then
                dsCreditsTrans.ReadXml(strAppDataDir & "\Backup\Backup_CRDT.xml")
                UpdateCreditsTransXML()
            End If
            ProgressBar1.Value = 88
            If File.Exists(strAppDataDir & "\Backup\Backup_LOGO.xml") = True Then
                dsLogos.ReadXml(strAppDataDir & "\Backup\Backup_LOGO.xml")
                UpdateLogosXML()
            End If

            ' Overwrites the application's cover page with the backed-up copy.
            File.Copy(strAppDataDir & "\Backup\FAXCOVERPAGE.COV", strAppPath & "\FAXCOVERPAGE.COV", True)
        Catch
            ErrorLogger("frmDataImportExport_Restore", Err)
        End Try

        With ProgressBar1
            .Value = 100
            .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' For each flag that is true, deletes every row of the matching table over one open
    ''' connection, then clears the matching DataSet so it stays in step. Receive/send is emptied
    ''' only for MsAccess. The Misc flag empties the logos table. The bar jumps to a group's fixed
    ''' value only when that group runs, and the first failing DELETE skips all later groups.
    ''' </summary>
    Private Sub EmptyData(ByVal boolPhoneNumbers As Boolean, ByVal boolReceiveSend As Boolean, _
    ByVal boolSMSlog As Boolean, ByVal boolAdminCtrl As Boolean, ByVal boolUserCtrl As Boolean, _
    ByVal boolSMSTimer As Boolean, ByVal boolPresetMsg As Boolean, ByVal boolCreditsTrans As Boolean, _
    ByVal boolMisc As Boolean)
        With ProgressBar1
            .Value = 0
            .Maximum = 100
            .Visible = True
        End With

        Try
            sqlConn.Open()
            If boolPhoneNumbers = True Then
                ' DELETE * FROM is the Jet form for removing every row. Phone numbers and their
                ' groups are always emptied together.
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblSMSTelNo", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                ' Clearing the DataSet matters for Restore: it leaves ReadXml as the only source
                ' of rows, so Update inserts all of them.
                dsTelNo.Clear()

                Dim comm1 As OleDbCommand = New OleDbCommand("DELETE * FROM tblSMSTelNoGroup", sqlConn)
                comm1.CommandType = CommandType.Text
                comm1.ExecuteNonQuery()
                dsTelNoGroup.Clear()
                ProgressBar1.Value = 11
            End If

            If boolReceiveSend = True And DatabaseConnection.Type = DatabaseType.MsAccess Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblSMSRS", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsSMSRS.Clear()
                ProgressBar1.Value = 22
            End If

            If boolSMSlog = True Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblSMSdata", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsSMSdata.Clear()
                ProgressBar1.Value = 33
            End If

            If boolAdminCtrl = True Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblAdminControl", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsAdminCtrl.Clear()
                ProgressBar1.Value = 44
            End If

            If boolUserCtrl = True Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblUsersControl", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsUsersCtrl.Clear()
                ProgressBar1.Value = 55
            End If

            If boolSMSTimer = True Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblSMSTimer", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsSmsTimer.Clear()
                ProgressBar1.Value = 66
            End If

            If boolPresetMsg = True Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblPresetSMS", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsPresetMsg.Clear()
                ProgressBar1.Value = 77
            End If

            If boolCreditsTrans = True Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblCreditsTrans", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsCreditsTrans.Clear()
                ProgressBar1.Value = 88
            End If

            If boolMisc = True Then
                Dim comm As OleDbCommand = New OleDbCommand("DELETE * FROM tblLogos", sqlConn)
                comm.CommandType = CommandType.Text
                comm.ExecuteNonQuery()
                dsLogos.Clear()
            End If
        Catch
            ErrorLogger("frmDataImportExport_EmptyData", Err)
        Finally
            sqlConn.Close()
        End Try

        With ProgressBar1
            .Value = 100
            .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Function keys mirror the buttons: F2 imports, F3 deletes table data, F4 exports, F5 backs
    ''' up, F6 restores and F8 closes the form.
    ''' </summary>
    Private Sub frmDataImportExport_KeyUp(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Select Case e.KeyValue
            Case Keys.F2
                ImportData()
            Case Keys.F3
                DeleteData()
            Case Keys.F4
                ExportData()
            Case Keys.F5
                BackupData()
            Case Keys.F6
                RestoreData()
            Case Keys.F8
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' In the file list, Enter imports the selected files and Delete removes them from disk,
    ''' through the same routines as the buttons.
    ''' </summary>
    Private Sub ListBoxImport_KeyUp(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBoxImport.KeyUp
        Select Case e.KeyValue
            Case Keys.Enter
                ImportData()
            Case Keys.Delete
                DeleteImportData()
        End Select
    End Sub

    Private Sub txtExportFileName_KeyUp(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExportFileName.KeyUp
        If e.KeyValue = Keys.Enter Then
            ExportData()
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportData()
    End Sub

    ''' <summary>
    ''' Runs whichever export format is checked. ReadFiles then rebuilds the import list so the new
    ''' files appear at once.
    ''' </summary>
    Private Sub ExportData()
        Cursor.Current = Cursors.WaitCursor
        If rbExportText.Checked = True Then
            ExportAsText()
            ReadFiles()
        End If
        If rbExportXml.Checked = True Then
            ExportAsXml()
            ReadFiles()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds sqlConn2 from DatabaseConnection, then fills every DataSet with sqlConn held open, so
    ''' each Fill reuses that connection instead of opening its own. Several selects order their
    ''' rows, which fixes the order exports write them in: log and credits by index, timers by
    ''' DateTime, presets and logos by ID. If opening fails, the error is logged and each Fill opens
    ''' the connection itself.
    ''' </summary>
    Private Sub frmDataImportExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The password clause is added to sqlConn2's string only when a password is configured.
        If DatabaseConnection.Password = "" Then
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Mode=ReadWrite"
        Else
            strConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseConnection.Path & ";Jet OLEDB:Database Password=" & DatabaseConnection.Password & ";Mode=ReadWrite"
        End If
        sqlConn2 = New OleDbConnection(strConn2)
        Try
            sqlConn.Open()
            sqlConn2.Open()
        Catch
            ErrorLogger("frmDataImportExport_Load", Err)
        End Try
        Dim Telno_Select_Command As OleDbCommand
        Dim Telnogroup_Select_Command As OleDbCommand
        Dim SMSRS_Select_Command As OleDbCommand
        Dim SMSDATA_Select_Command As OleDbCommand
        Dim ADMINCTRL_Select_Command As OleDbCommand
        Dim USERSCTRL_Select_Command As OleDbCommand
        Dim TIMER_Select_Command As OleDbCommand
        Dim PRESET_Select_Command As OleDbCommand
        Dim CREDITS_Select_Command As OleDbCommand
        Dim LOGOS_Select_Command As OleDbCommand

        Telno_Select_Command = New OleDbCommand("SELECT * FROM tblSMSTelNo", sqlConn)
        Telno_Select_Command.CommandType = CommandType.Text
        adapterTelNo.SelectCommand = Telno_Select_Command
        dsTelNo.Clear()
        adapterTelNo.Fill(dsTelNo)

        Telnogroup_Select_Command = New OleDbCommand("SELECT * FROM tblSMSTelNoGroup", sqlConn)
        Telnogroup_Select_Command.CommandType = CommandType.Text
        aTelNoGroup.SelectCommand = Telnogroup_Select_Command
        dsTelNoGroup.Clear()
        aTelNoGroup.Fill(dsTelNoGroup)

        SMSRS_Select_Command = New OleDbCommand
        ' Access reads the table on sqlConn and renames its columns Receive and Send. Any other
        ' type runs on sqlConn2, using the text held in DatabaseConnection.ConnectionString.
        If DatabaseConnection.Type = DatabaseType.MsAccess Then
            SMSRS_Select_Command.Connection = sqlConn
            SMSRS_Select_Command.CommandText = "SELECT SMSRecieve AS Receive,SMSSend AS Send FROM tblSMSRS"
        Else
            SMSRS_Select_Command.Connection = sqlConn2
            SMSRS_Select_Command.CommandText = DatabaseConnection.ConnectionString
        End If
        SMSRS_Select_Command.CommandType = CommandType.Text
        adapterSMSRS.SelectCommand = SMSRS_Select_Command
        dsSMSRS.Clear()
        adapterSMSRS.Fill(dsSMSRS)

        ' Only the four exported columns are selected, so the DataSet and both export formats
        ' carry no index column.
        SMSDATA_Select_Command = New OleDbCommand("SELECT MessageDateTime, MessageType, MessageFromTo, MessageText FROM tblSMSdata ORDER BY index", sqlConn)
        SMSDATA_Select_Command.CommandType = CommandType.Text
        adapterSMSdata.SelectCommand = SMSDATA_Select_Command
        dsSMSdata.Clear()
        adapterSMSdata.Fill(dsSMSdata)

        ADMINCTRL_Select_Command = New OleDbCommand("SELECT SmsStartText,Action FROM tblAdminControl", sqlConn)
        ADMINCTRL_Select_Command.CommandType = CommandType.Text
        aAdminCtrl.SelectCommand = ADMINCTRL_Select_Command
        dsAdminCtrl.Clear()
        aAdminCtrl.Fill(dsAdminCtrl)

        USERSCTRL_Select_Command = New OleDbCommand("SELECT SmsStartText,Action FROM tblUsersControl", sqlConn)
        USERSCTRL_Select_Command.CommandType = CommandType.Text
        aUsersCtrl.SelectCommand = USERSCTRL_Select_Command
        dsUsersCtrl.Clear()
        aUsersCtrl.Fill(dsUsersCtrl)

        TIMER_Select_Command = New OleDbCommand("SELECT DateTime,PhoneNumber,SmsText,SendOriginalText FROM tblSMSTimer ORDER BY DateTime", sqlConn)
        TIMER_Select_Command.CommandType = CommandType.Text
        aSmsTimer.SelectCommand = TIMER_Select_Command
        dsSmsTimer.Clear()
        aSmsTimer.Fill(dsSmsTimer)

        PRESET_Select_Command = New OleDbCommand("SELECT Message FROM tblPresetSMS ORDER BY ID", sqlConn)
        PRESET_Select_Command.CommandType = CommandType.Text
        aPresetMsg.SelectCommand = PRESET_Select_Command
        dsPresetMsg.Clear()
        aPresetMsg.Fill(dsPresetMsg)

        CREDITS_Select_Command = New OleDbCommand("SELECT PhoneNumber,[DateTime],Credits,Price FROM tblCreditsTrans ORDER BY index", sqlConn)
        CREDITS_Select_Command.CommandType = CommandType.Text
        aCreditsTrans.SelectCommand = CREDITS_Select_Command
        dsCreditsTrans.Clear()
        aCreditsTrans.Fill(dsCreditsTrans)

        LOGOS_Select_Command = New OleDbCommand("SELECT Type,sFilePath,oPicture FROM tblLogos ORDER BY ID", sqlConn)
        LOGOS_Select_Command.CommandType = CommandType.Text
        aLogos.SelectCommand = LOGOS_Select_Command
        dsLogos.Clear()
        aLogos.Fill(dsLogos)

        ' The folders are made after the fills. ReadFiles below needs Data to exist.
        If Not Directory.Exists(strAppDataDir) Then
            Directory.CreateDirectory(strAppPath & "\Data")
        End If
        If Not Directory.Exists(strAppDataDir & "\Backup") Then
            Directory.CreateDirectory(strAppDataDir & "\Backup")
        End If

        ReadFiles()
        ReadLatestBackup()

        'disable SMSReceiverSender group if Oracle database
        If DatabaseConnection.Type = DatabaseType.Oracle Then
            ' The receive/send delete box is disabled for Oracle. btnDSelAll also keeps it
            ' unticked in that case.
            chkDReceiveSend.Enabled = False
        End If

        sqlConn.Close()
        sqlConn2.Close()
    End Sub

    ''' <summary>
    ''' Called from Closing. Closes sqlConn and drops every DataSet and adapter reference. On Error
    ''' Resume Next lets it run to the end even if a step raises.
    ''' </summary>
    Private Sub ExitCleanout()
        On Error Resume Next

        sqlConn.Close()
        dsSMSRS = Nothing
        dsTelNo = Nothing
        dsTelNoGroup = Nothing
        aTelNoGroup = Nothing
        dsSMSdata = Nothing
        adapterSMSRS = Nothing
        adapterTelNo = Nothing
        adapterSMSdata = Nothing
        dsAdminCtrl = Nothing
        aAdminCtrl = Nothing
        dsUsersCtrl = Nothing
        aUsersCtrl = Nothing
        dsSmsTimer = Nothing
        aSmsTimer = Nothing
        dsPresetMsg = Nothing
        aPresetMsg = Nothing
        dsCreditsTrans = Nothing
        aCreditsTrans = Nothing
        dsLogos = Nothing
        aLogos = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the import list with the bare names of files in Data whose path contains ".txt" or
    ''' ".xml". InStr matches anywhere, so a name like a.txt.bak is listed too. GetFiles lists only
    ''' the top folder, so backup files never appear here.
    ''' </summary>
    Private Sub ReadFiles()
        Dim szFiles As String()
        ListBoxImport.Items.Clear()

        Try
            szFiles = Directory.GetFiles(strAppDataDir)
            Dim i As Integer
            For i = 0 To szFiles.Length - 1
                If InStr(szFiles(i), ".txt") > 0 Or InStr(szFiles(i), ".xml") > 0 Then
                    ListBoxImport.Items.Add(Path.GetFileName(szFiles(i)))
                End If
            Next
        Catch
            ErrorLogger("frmDataImportExport_ReadFiles", Err)
        End Try
    End Sub

    ''' <summary>
    ''' Backup_PN.xml serves as the marker of a backup. Its last write time is shown here, and
    ''' RestoreData requires the same file.
    ''' </summary>
    Private Sub ReadLatestBackup()
        If File.Exists(strAppDataDir & "\Backup\Backup_PN.xml") = True Then
            lblLatestBackup.Text = "Latest backup: " & File.GetLastWriteTime(strAppDataDir & "\Backup\Backup_PN.xml")
        Else
            lblLatestBackup.Text = "Latest backup: Never done!"
        End If
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ImportData()
    End Sub

    ''' <summary>
    ''' Each pass imports the first selected item by its extension, then deselects it, so the next
    ''' pass finds the following file at position 0. The pass count is fixed before the first
    ''' deselect; three selected files give three passes. Files are handled in list order, so a _PN
    ''' and a _LOG file go in during one run.
    ''' </summary>
    Private Sub ImportData()
        Cursor.Current = Cursors.WaitCursor
        If ListBoxImport.SelectedItems.Count = 0 Then
            MsgBox("Select file to Import!", MsgBoxStyle.Information)
            Exit Sub
        End If

        For i As Integer = 0 To ListBoxImport.SelectedItems.Count - 1
            If InStr(ListBoxImport.SelectedItems(0), ".txt") > 0 Then
                ImportText(strAppDataDir & "\" & ListBoxImport.SelectedItems(0))
            End If
            If InStr(ListBoxImport.SelectedItems(0), ".xml") > 0 Then
                ImportXml(strAppDataDir & "\" & ListBoxImport.SelectedItems(0))
            End If
            ListBoxImport.SetSelected(ListBoxImport.SelectedIndices(0), False)
            ListBoxImport.Refresh()
        Next
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteImportData()
    End Sub

    Private Sub DeleteImportData()
        If ListBoxImport.SelectedItems.Count = 0 Then
            MsgBox("Select file to Delete!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Reply As MsgBoxResult
        ' The prompt names only the first selected file, but a Yes answer deletes every selected
        ' file.
        Reply = MsgBox("Are You sure You want to Delete file:" & vbCrLf & vbCrLf & ListBoxImport.SelectedItem.ToString & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        Select Case Reply
            Case MsgBoxResult.Yes
                With ProgressBar1
                    .Value = 0
                    .Maximum = ListBoxImport.SelectedItems.Count
                    .Visible = True
                End With

                Try
                    For i As Integer = 0 To ListBoxImport.SelectedItems.Count - 1
                        ' A failed delete stops the remaining deletions and is logged. The list is
                        ' still reloaded afterwards.
                        File.Delete(strAppDataDir & "\" & ListBoxImport.SelectedItems(i))
                        ProgressBar1.PerformStep()
                    Next
                Catch
                    ErrorLogger("frmDataImportExport_DeleteImportData", Err)
                Finally
                    ProgressBar1.Visible = False
                End Try
                ReadFiles()
            Case MsgBoxResult.No
                Exit Sub
        End Select
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        BackupData()
    End Sub
    ''' <summary>
    ''' After Backup, the label is refreshed from the new Backup_PN.xml timestamp.
    ''' </summary>
    Private Sub BackupData()
        Cursor.Current = Cursors.WaitCursor
        Backup()
        ReadLatestBackup()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        RestoreData()
    End Sub
    ''' <summary>
    ''' The order of steps matters. EmptyData with every flag true wipes all tables and clears the
    ''' DataSets, and only then does Restore re-insert the backup rows, so the restore replaces
    ''' current data rather than adding to it. Without Backup_PN.xml nothing is deleted.
    ''' </summary>
    Private Sub RestoreData()
        Cursor.Current = Cursors.WaitCursor
        If File.Exists(strAppDataDir & "\Backup\Backup_PN.xml") = True Then
            EmptyData(True, True, True, True, True, True, True, True, True)
            Restore()
        Else
            MsgBox("No backup files!", MsgBoxStyle.Information)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmDataImportExport_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ExitCleanout()
    End Sub

    Private Sub btnDeleteData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteData.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Requires at least one delete box and a Yes answer. It then passes the nine box states to
    ''' EmptyData in that method's parameter order and unticks them all.
    ''' </summary>
    Private Sub DeleteData()
        Cursor.Current = Cursors.WaitCursor

        If chkDPhoneNumbers.Checked = False And _
        chkDReceiveSend.Checked = False And _
        chkDLog.Checked = False And _
        chkDAdminCtrl.Checked = False And _
        chkDUserCtrl.Checked = False And _
        chkDSmsTimer.Checked = False And _
        chkDPresetMsg.Checked = False And _
        chkDCreditsTrans.Checked = False And _
        chkDMisc.Checked = False Then
            MsgBox("No data selected!", MsgBoxStyle.Information, "Delete data")
            Exit Sub
        Else
            Dim Reply As MsgBoxResult
            Reply = MsgBox("Are You sure that You want to Delete selected data?" & vbCrLf & _
            "You should backup all data first!", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete data")
            Select Case Reply
                Case MsgBoxResult.Yes
                    EmptyData(chkDPhoneNumbers.Checked, _
                            chkDReceiveSend.Checked, _
                            chkDLog.Checked, _
                            chkDAdminCtrl.Checked, _
                            chkDUserCtrl.Checked, _
                            chkDSmsTimer.Checked, _
                            chkDPresetMsg.Checked, _
                            chkDCreditsTrans.Checked, _
                            chkDMisc.Checked)
                    chkDPhoneNumbers.Checked = False
                    chkDReceiveSend.Checked = False
                    chkDLog.Checked = False
                    chkDAdminCtrl.Checked = False
                    chkDUserCtrl.Checked = False
                    chkDSmsTimer.Checked = False
                    chkDPresetMsg.Checked = False
                    chkDCreditsTrans.Checked = False
                    chkDMisc.Checked = False
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ticks every delete option, except receive/send when the database is Oracle, matching Load
    ''' disabling that box.
    ''' </summary>
    Private Sub btnDSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSelAll.Click
        chkDPhoneNumbers.Checked = True
        chkDReceiveSend.Checked = True
        chkDLog.Checked = True
        chkDAdminCtrl.Checked = True
        chkDUserCtrl.Checked = True
        chkDSmsTimer.Checked = True
        chkDPresetMsg.Checked = True
        chkDCreditsTrans.Checked = True
        chkDMisc.Checked = True

        If DatabaseConnection.Type = DatabaseType.Oracle Then
            chkDReceiveSend.Checked = False
        End If
    End Sub

    Private Sub btnDSelNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSelNone.Click
        chkDPhoneNumbers.Checked = False
        chkDReceiveSend.Checked = False
        chkDLog.Checked = False
        chkDAdminCtrl.Checked = False
        chkDUserCtrl.Checked = False
        chkDSmsTimer.Checked = False
        chkDPresetMsg.Checked = False
        chkDCreditsTrans.Checked = False
        chkDMisc.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks all nine export options. The Misc box counts toward the at-least-one check in both
    ''' export routines.
    ''' </summary>
    Private Sub btnISelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnISelAll.Click
        chkIPhoneNumbers.Checked = True
        chkIReceiveSend.Checked = True
        chkILog.Checked = True
        chkIAdminCtrl.Checked = True
        chkIUserCtrl.Checked = True
        chkISmsTimer.Checked = True
        chkIPresetMsg.Checked = True
        chkICreditsTrans.Checked = True
        chkIMisc.Checked = True
    End Sub

    Private Sub btnISelNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnISelNone.Click
        chkIPhoneNumbers.Checked = False
        chkIReceiveSend.Checked = False
        chkILog.Checked = False
        chkIAdminCtrl.Checked = False
        chkIUserCtrl.Checked = False
        chkISmsTimer.Checked = False
        chkIPresetMsg.Checked = False
        chkICreditsTrans.Checked = False
        chkIMisc.Checked = False
    End Sub
#End Region 'FUNCTIONS & SUB

#Region "Controls"
    ''' <summary>
    ''' Writes logo bytes from tblLogos to Data\Backup\ReportsLogo.bmp in 100-byte chunks.
    ''' SequentialAccess streams the column rather than loading it whole, so column 1 is read with
    ''' GetBytes at rising offsets. Each row recreates the same file, so with several rows only the
    ''' last row's picture remains.
    ''' </summary>
    Private Sub ObtainPhoto()
        Dim chunkSize As Integer = 100
        Dim outByte(chunkSize - 1) As Byte
        Dim retVal As Long
        Dim startIndex As Long = 0

        Try
            sqlConn.Open()
            Dim comm As OleDbCommand = New OleDbCommand("SELECT Type,oPicture FROM tblLogos", sqlConn)

            Dim reader As OleDbDataReader = comm.ExecuteReader(CommandBehavior.SequentialAccess)

            While reader.Read
                ' FileMode.Create truncates any existing file, so each row starts from an empty
                ' file.
                Dim writeStream As New FileStream(strAppDataDir & "\Backup\ReportsLogo.bmp", _
                    FileMode.Create, FileAccess.Write)
                Dim outbw As New BinaryWriter(writeStream)

                startIndex = 0
                retVal = reader.GetBytes(1, startIndex, outByte, 0, chunkSize)
                ' GetBytes returns how many bytes it copied, and a full 100 means more may follow.
                ' For a 250-byte picture the reads return 100, 100 and 50. The loop writes two
                ' full buffers and the next write adds the last 50. For exactly 200 bytes the
                ' third read returns 0 and the final write adds nothing.
                Do While retVal = chunkSize
                    outbw.Write(outByte)
                    outbw.Flush()
                    startIndex += chunkSize
                    retVal = reader.GetBytes(1, startIndex, outByte, 0, chunkSize)
                Loop
                ' Writing only retVal bytes keeps stale data from the previous chunk, left at the
                ' end of the buffer, out of the file.
                outbw.Write(outByte, 0, CInt(retVal))
                outbw.Flush()

                outbw.Close()
                writeStream.Close()
            End While

            reader.Close()
        Catch ex As Exception
            ErrorLogger("frmDataImportExport_ObtainPhoto", Err)
        Finally
            sqlConn.Close()
        End Try
    End Sub

#End Region 'CONTROLS
End Class
