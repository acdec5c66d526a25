' Lets a user filter the SMS log kept in an Access database, show the matches in a colour-coded
' list, delete selected entries, and open a printable report or a chart view of the same
' selection. The type combo, date combo and two search boxes feed three builders. DisplayData
' turns them into a parameterised OLE DB SELECT, fills the shared DataSet and hands it to
' PopulateLvwSMSdata. ReportData and ShowCharts turn the same choices into a Crystal Reports
' record selection formula. Every builder uses the combo indexes directly as filter values, so the
' item order in both combos must match the type codes and the date cases below.
Imports System.Data
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.ComponentModel
Imports Microsoft.Win32
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmDataSMS

    '   Module level datasets..
    Private dsSMSdata As New DataSet
    ''' <summary>
    ''' Its SelectCommand is replaced on every DisplayData call, and each Fill writes into
    ''' dsSMSdata, which PopulateLvwSMSdata reads as Tables(0).
    ''' </summary>
    Private adapterSMSdata As New OleDbDataAdapter

    '   DB access settings..
    Dim strAppPath As String = Application.StartupPath          'get the app path
    ''' <summary>
    ''' Field initialisers run in declaration order, so strAppPath must stay above this line or the
    ''' path would be empty when the string is built.
    ''' </summary>
    Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                    & "Data Source=" & strAppPath & "\Database.mdb;" _
                                    & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Mode=ReadWrite"
    ''' <summary>
    ''' One connection shared by DisplayData and the delete handler; each opens it and closes it in
    ''' a Finally block, so it should be closed between operations.
    ''' </summary>
    Dim sqlConn As New OleDbConnection(strConn)

    '   Titles for reports..
    Private strTitleMain As String                      'company
    ''' <summary>
    ''' Filled by ReadRegReportsTitles on load and passed to the report as the Head2 parameter;
    ''' strTitleSmsCharts plays the same role for the chart view.
    ''' </summary>
    Private strTitleSmsLog As String                    'column names in report doc
    Private strTitleSmsCharts As String                 'column names in report doc

    '   Reads report titles from Windows registry.
    Private Sub ReadRegReportsTitles()
        '   Main title
        Dim regKeyMarket As RegistryKey = Registry.LocalMachine
        ' Each title is read in its own Try block, so a missing subkey or value only resets that
        ' one title to its default. A missing subkey makes OpenSubKey return Nothing, and the
        ' following GetValue then throws into the Catch.
        Dim regKeyMarket_Sms As RegistryKey = Registry.LocalMachine
        Dim regKeyMarket_Sms_chart As RegistryKey = Registry.LocalMachine
        Dim regValue As Object
        Try
            regKeyMarket = regKeyMarket.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
            regValue = regKeyMarket.GetValue("Main title")
            regKeyMarket.Close()
            ' An empty registry value also falls back to the default, so the report never gets a
            ' blank main heading.
            If regValue <> "" Then
                strTitleMain = regValue
            Else
                strTitleMain = "MarketSMS Reports"      'default value
            End If
        Catch ex As Exception
            strTitleMain = "MarketSMS Reports"          'default value
        End Try
        '   SMS log title
        Try
            regKeyMarket_Sms = regKeyMarket_Sms.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
            regValue = regKeyMarket_Sms.GetValue("SMS log title")
            regKeyMarket_Sms.Close()
            If regValue <> "" Then
                strTitleSmsLog = regValue
            Else
                strTitleSmsLog = "(SMS log)"
            End If
        Catch ex As Exception
            strTitleSmsLog = "(SMS log)"
        End Try
        '   SMS log chart title
        Try
            regKeyMarket_Sms_chart = regKeyMarket_Sms_chart.OpenSubKey("Software\LansaVik Co\MarketSMS\Reports")
            regValue = regKeyMarket_Sms_chart.GetValue("SMS log chart title")
            regKeyMarket_Sms_chart.Close()
            If regValue <> "" Then
                strTitleSmsCharts = regValue
            Else
                strTitleSmsCharts = "(SMS log - charts)"
            End If
        Catch ex As Exception
            strTitleSmsCharts = "(SMS log - charts)"
        End Try
    End Sub

    ''' <summary>
    ''' Enter in either search box runs the search right away, the same as pressing the Display
    ''' button.
    ''' </summary>
    Private Sub txtSMSphone_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSMSphone.KeyUp
        If e.KeyValue = Keys.Return Then DisplayData()
    End Sub

    Private Sub txtSMStext_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSMStext.KeyUp
        If e.KeyValue = Keys.Return Then DisplayData()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the buttons: F5 refresh, F6 charts, F7 report, F8 close. The chart
    ''' and report calls go through the button handlers so they keep their error message.
    ''' </summary>
    Private Sub frmDataSMS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyValue
            Case Keys.F5
                DisplayData()
            Case Keys.F6
                btnCharts_Click(sender, EventArgs.Empty)
            Case Keys.F7
                btnReport_Click(sender, EventArgs.Empty)
            Case Keys.F8
                Me.Close()
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 in both combos means no filter, so the form opens set to show every message from any
    ''' date.
    ''' </summary>
    Private Sub frmDataSMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboSMStype.SelectedIndex = 0
        cboSMSdate.SelectedIndex = 0
        txtSMSphone.Text = ""
        txtSMStext.Text = ""

        ' The legend labels take their captions from combo items 1 to 6. These are the same
        ' positions used as MessageType codes in the queries and as colour cases in
        ' PopulateLvwSMSdata, so reordering the combo items breaks all three.
        lblReceivedSMS.Text = cboSMStype.Items(1)
        lblSentSMS.Text = cboSMStype.Items(2)
        lblInfoSMS.Text = cboSMStype.Items(3)
        lblFailedSMS.Text = cboSMStype.Items(4)
        lblAdminSMS.Text = cboSMStype.Items(5)
        lblUserSMS.Text = cboSMStype.Items(6)

        ' Titles are read once here; changes in the registry show only after the form is reopened.
        ReadRegReportsTitles()          'load report titles
    End Sub

    ''' <summary>
    ''' Rebuilds the list from dsSMSdata.Tables(0) row by row, colouring each row by its MessageType
    ''' and advancing the progress bar as it goes.
    ''' </summary>
    Private Sub PopulateLvwSMSdata()
        lvwSMSdata.Items.Clear()                         'clear listview
        ' With no rows the list stays empty and the progress bar is never shown. This also keeps
        ' Maximum from being set to -1.
        If dsSMSdata.Tables(0).Rows.Count <= 0 Then Exit Sub       'exit if data not returned
        Dim intCounter As Integer
        Dim colorNewItems As Color
        With ProgressBar1
            .Value = 0
            .Maximum = dsSMSdata.Tables(0).Rows.Count - 1
            .Visible = True
        End With
        Try
            For intCounter = 0 To dsSMSdata.Tables(0).Rows.Count - 1
                ' A MessageType outside 1 to 6 matches no case, so the row keeps the colour picked
                ' for the previous row.
                Select Case CInt(dsSMSdata.Tables(0).Rows(intCounter)("MessageType"))
                    Case 1 : colorNewItems = Color.Green        'color for received messages
                    Case 2 : colorNewItems = Color.Blue         'color for sent messages
                    Case 3 : colorNewItems = Color.Orange       'color for info messages
                    Case 4 : colorNewItems = Color.Red          'color for failed messages
                    Case 5 : colorNewItems = Color.Brown        'color for admin messages
                    Case 6 : colorNewItems = Color.Gray         'color for user messages
                End Select
                ' The item text holds the database index. The delete handler reads it back through
                ' SubItems(0), so this column must stay first.
                With lvwSMSdata.Items.Add(dsSMSdata.Tables(0).Rows(intCounter)("index"))
                    ' Without this, the per-subitem ForeColor set below would be ignored and the
                    ' whole row would use the item's style.
                    .UseItemStyleForSubItems = False
                    ' A running row number (1, 2, 3…) in display order. It is separate from the
                    ' database index in the first column.
                    .SubItems.Add(intCounter + 1)
                    .SubItems.Add(dsSMSdata.Tables(0).Rows(intCounter)("MessageDateTime"))
                    .SubItems.Add(dsSMSdata.Tables(0).Rows(intCounter)("MessageFromTo")).ForeColor = colorNewItems
                    .SubItems.Add(dsSMSdata.Tables(0).Rows(intCounter)("MessageText")).ForeColor = colorNewItems
                End With
                ProgressBar1.PerformStep()
            Next
        Catch
            ErrorLogger("frmDataSMS_PopulateLvwSMSdata", Err)
        End Try
        ProgressBar1.Visible = False
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        DisplayData()
    End Sub

    ''' <summary>
    ''' Builds the SELECT from the current filters, fills dsSMSdata and redraws the list. Example:
    ''' type 2, no date filter and phone "555" give "… WHERE MessageType = 2 AND MessageFromTo LIKE
    ''' ? ORDER BY index" with the parameter "%555%".
    ''' </summary>
    Private Sub DisplayData()
        Dim SQLstring As String
        Dim cmData As OleDbCommand

        ' BeginUpdate is paired with EndUpdate after the Try block, so the list redraws once even
        ' when the query fails.
        Me.lvwSMSdata.BeginUpdate()
        Try
            '   Open the connection
            sqlConn.Open()

            '   Build SQL string depending on options
            SQLstring = "SELECT index, MessageDateTime, MessageType, MessageFromTo, MessageText FROM tblSMSdata"

            ' The combo position is used as the stored type code itself; position 3 becomes
            ' "MessageType = 3".
            If cboSMStype.SelectedIndex > 0 Then
                SQLstring = SQLstring & " WHERE MessageType = " & cboSMStype.SelectedIndex
            End If

            '   Date search
            If cboSMSdate.SelectedIndex > 0 Then
                ' Each filter after the first must join with AND. The choice between WHERE and AND
                ' is made by checking which earlier filters were applied, and the later blocks
                ' repeat the same check.
                If cboSMStype.SelectedIndex = 0 Then
                    SQLstring = SQLstring & " WHERE"
                Else
                    SQLstring = SQLstring & " AND"
                End If

                Select Case cboSMSdate.SelectedIndex
                    '   Today's date
                    Case 1
                        ' MessageDateTime is compared as text, so this relies on stored values
                        ' starting with the day written as dd.MM.yyyy, matching the Format pattern
                        ' here.
                        SQLstring = SQLstring & " MessageDateTime LIKE '" & Format(Date.Today, "dd.MM.yyyy") & "%'"
                        '   This month SMS
                    Case 2
                        ' The month is written with two digits after a dot, so March gives a
                        ' pattern like '%.03.<year>%'.
                        SQLstring = SQLstring & " MessageDateTime LIKE '%." & Format(Date.Today, "MM.yyyy") & "%'"
                        '   This year SMS
                    Case 3
                        ' Year() gives four digits, so the pattern becomes '%.<year>%' and matches
                        ' any stored text with a dot followed by that year.
                        SQLstring = SQLstring & " MessageDateTime LIKE '%." & Year(Date.Today) & "%'"
                        '   Specified by user date span
                    Case 4
                        ' DATEVALUE drops the time of day from each stored value, so BETWEEN
                        ' includes every message on the To date itself, not just those at
                        ' midnight.
                        SQLstring = SQLstring & " (DATEVALUE(CDATE(MessageDateTime)) BETWEEN CDATE('" & dtpFrom.Value.Date & "') AND CDATE('" & dtpTo.Value.Date & "'))"
                End Select
            End If

            '   Add phone number or part of it
            If txtSMSphone.Text <> "" Then
                ' OLE DB uses positional "?" placeholders, so the phone placeholder is always
                ' written before the text placeholder. The parameters below are added in that same
                ' order.
                If cboSMStype.SelectedIndex = 0 And cboSMSdate.SelectedIndex = 0 Then
                    SQLstring = SQLstring & " WHERE"
                Else
                    SQLstring = SQLstring & " AND"
                End If
                ' The typed text goes in as a parameter value rather than into the SQL string, so
                ' quotes in the search box cannot change the statement.
                SQLstring = SQLstring & " MessageFromTo LIKE ?"
            End If

            '   Add message text or part of it
            If txtSMStext.Text <> "" Then
                If cboSMStype.SelectedIndex = 0 And cboSMSdate.SelectedIndex = 0 And txtSMSphone.Text = "" Then
                    SQLstring = SQLstring & " WHERE"
                Else
                    SQLstring = SQLstring & " AND"
                End If
                SQLstring = SQLstring & " MessageText LIKE ?"
            End If

            '   Add additional default options
            SQLstring = SQLstring & " ORDER BY index"

            '   Create SQL command to select data from DB.
            cmData = New OleDbCommand(SQLstring, sqlConn)

            '   Tell the SQL command this is only Text.
            cmData.CommandType = CommandType.Text

            '   Search values, in the order of their placeholders
            If txtSMSphone.Text <> "" Then cmData.Parameters.AddWithValue("@phone", "%" & txtSMSphone.Text & "%")
            ' The "%" on both sides makes this a contains-search. The parameter names are ignored
            ' by OLE DB; only the order of the AddWithValue calls matters.
            If txtSMStext.Text <> "" Then cmData.Parameters.AddWithValue("@text", "%" & txtSMStext.Text & "%")

            '   Select the data into the adapter
            adapterSMSdata.SelectCommand = cmData

            '   Clear the dataset.
            dsSMSdata.Clear()

            '   Fill the adapter with the data.
            adapterSMSdata.Fill(dsSMSdata)

            '   Populate listview, shortcut..
            PopulateLvwSMSdata()

        Catch
            ' Any failure, from opening the connection through filling the list, is logged, and
            ' the list keeps whatever PopulateLvwSMSdata last wrote or cleared.
            ErrorLogger("frmDataSMS_DisplayData", Err)
        Finally
            sqlConn.Close()
        End Try
        Me.lvwSMSdata.EndUpdate()
    End Sub

    ' Configures listview to adapt to changes in search criteria.
    Private Sub ConfigureListView()
        Select Case cboSMStype.SelectedIndex
            Case 0 : lvwSMSdata.Columns(3).Text = "From/To'"
            Case 1 : lvwSMSdata.Columns(3).Text = "From"
            Case 2 : lvwSMSdata.Columns(3).Text = "To"
            Case 3 : lvwSMSdata.Columns(3).Text = "From"
            Case 4 : lvwSMSdata.Columns(3).Text = "To"
        End Select
    End Sub

    ''' <summary>
    ''' Any exception from ReportData reaching here is shown as the missing-component message,
    ''' because loading the report class fails when the Crystal runtime is absent. Errors inside
    ''' ReportData's own Try are logged instead.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            ReportData()
        Catch ex As Exception
            MsgBox("'Crystal Reports basic for Visual Studio 2008' NOT installed!" & vbCrLf & "Please download & install if you need printed reports.", MsgBoxStyle.Exclamation, "Crystal reports control missing")
            Exit Sub
        End Try
    End Sub

    '   Creates or shows report of all data or some part of it, depending on search criteria.
    Private Sub ReportData()
        ' frmReport hosts the viewer; a new instance is created for each call, so several reports
        ' can be open at once.
        Dim mFormRilevanz As New frmReport 'new instance..
        Dim rptStores As New SMS_Report
        Dim logBoxItem As New CrystalDecisions.Shared.TableLogOnInfo
        Dim crimeTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim crimeTables As CrystalDecisions.CrystalReports.Engine.Tables

        Dim connectionInfo As New ConnectionInfo()

        Dim QuerryString As String = ""

        ' Load must come before the table log-on loop and the parameter calls, which work on the
        ' loaded document.
        rptStores.Load()

        '   Conection info
        connectionInfo.DatabaseName = strAppPath & "\Database.mdb"
        connectionInfo.Password = "YOUR_DB_PASSWORD"

        '   Connect report to DB
        crimeTables = rptStores.Database.Tables
        ' Points every table in the report at this application's database file and password, so
        ' the report reads the same data the list shows.
        For Each crimeTable In crimeTables
            logBoxItem = crimeTable.LogOnInfo
            logBoxItem.ConnectionInfo = connectionInfo
            crimeTable.ApplyLogOnInfo(logBoxItem)
        Next

        '   Query
        '   SMS type
        If cboSMStype.SelectedIndex > 0 Then
            ' The selection formula uses Crystal field syntax {table.field}. An empty formula,
            ' left when no filter is chosen, selects every record.
            QuerryString = "{tblSMSdata.MessageType} = " & cboSMStype.SelectedIndex
        End If
        '   date
        If cboSMSdate.SelectedIndex > 0 Then
            ' The empty Then branch adds nothing when this is the first condition; only later
            ' conditions are prefixed with AND.
            If cboSMStype.SelectedIndex = 0 Then
            Else
                QuerryString = QuerryString & " AND"
            End If

            Select Case cboSMSdate.SelectedIndex
                '   Today's date
                Case 1
                    ' Crystal's LIKE uses "*" as its wildcard where the SQL in DisplayData uses
                    ' "%".
                    QuerryString = QuerryString & " {tblSMSdata.MessageDateTime} LIKE '" & Format(Date.Today, "dd.MM.yyyy") & "*'"
                    '   This month SMS
                Case 2
                    QuerryString = QuerryString & " {tblSMSdata.MessageDateTime} LIKE '*." & Format(Date.Today, "MM.yyyy") & "*'"
                    '   This year SMS
                Case 3
                    QuerryString = QuerryString & " {tblSMSdata.MessageDateTime} LIKE '*." & Year(Date.Today) & "*'"
                    '   Specified by user date span
                Case 4
                    ' Uses "less than the day after dtpTo" rather than BETWEEN, so messages at any
                    ' time on the To date are included.
                    QuerryString = QuerryString & " (CDATE({tblSMSdata.MessageDateTime}) >= CDATE('" & dtpFrom.Value.Date & "')) AND (CDATE({tblSMSdata.MessageDateTime}) < CDATE('" & dtpTo.Value.Date.AddDays(1) & "'))"
            End Select
        End If
        '   phone No.
        If txtSMSphone.Text <> "" Then
            If cboSMStype.SelectedIndex = 0 And cboSMSdate.SelectedIndex = 0 Then
            Else
                QuerryString = QuerryString & " AND"
            End If
            ' The search text is placed inside a quoted literal, so each single quote is doubled
            ' to keep the formula valid.
            QuerryString = QuerryString & " {tblSMSdata.MessageFromTo} LIKE '*" & txtSMSphone.Text.Replace("'", "''") & "*'"
        End If
        '   message text
        If txtSMStext.Text <> "" Then
            If cboSMStype.SelectedIndex = 0 And cboSMSdate.SelectedIndex = 0 And txtSMSphone.Text = "" Then
            Else
                QuerryString = QuerryString & " AND"
            End If
            QuerryString = QuerryString & " {tblSMSdata.MessageText} LIKE '*" & txtSMStext.Text.Replace("'", "''") & "*'"
        End If

        ' Failures while applying the formula or setting parameters are logged here and do not
        ' reach btnReport_Click's missing-component message.
        Try
            '   Apply query
            rptStores.DataDefinition.RecordSelectionFormula = QuerryString

            '   Parameters to be passed to report doc
            With rptStores
                ' These parameter names must exist in the report definition. The column captions
                ' are passed in as values rather than fixed inside the report.
                .SetParameterValue("Head1", strTitleMain)
                .SetParameterValue("Head2", strTitleSmsLog)
                .SetParameterValue("Total", "Total:")
                .SetParameterValue("DateTime", "Date/Time")
                .SetParameterValue("Type", "Type")
                .SetParameterValue("FromTo", "From/To")
                .SetParameterValue("Text", "Text")
            End With

            '   Show report..
            mFormRilevanz.CrystalReportViewer1.ReportSource = rptStores
            ' The viewer title gets this form's caption appended, so several open reports can be
            ' told apart.
            mFormRilevanz.Text = mFormRilevanz.Text & " - " & Me.Text
            mFormRilevanz.Show()

        Catch ex As Exception
            ErrorLogger("frmDataSMS_ReportData", Err)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs ExitCleanout whenever the form closes, whether from the Close button, F8 or the window
    ''' frame.
    ''' </summary>
    Private Sub frmDataSMS_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ExitCleanout()
    End Sub

    '   Close connection and free resources after exit..
    Private Sub ExitCleanout()
        ' Errors during cleanup are ignored so they can never block the form from closing.
        On Error Resume Next
        sqlConn.Close()
        dsSMSdata = Nothing
        adapterSMSdata = Nothing
    End Sub

    Private Sub cboSMSdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSMSdate.SelectedIndexChanged
        ' Only date option 4 reads dtpFrom and dtpTo in the query builders, so the pickers are
        ' enabled just for that choice.
        If cboSMSdate.SelectedIndex = 4 Then
            dtpFrom.Enabled = True
            dtpTo.Enabled = True
        Else
            dtpFrom.Enabled = False
            dtpTo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same handling as btnReport_Click: any exception escaping ShowCharts is reported as the
    ''' missing-component message.
    ''' </summary>
    Private Sub btnCharts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCharts.Click
        Try
            ShowCharts()
        Catch ex As Exception
            MsgBox("'Crystal Reports basic for Visual Studio 2008' NOT installed!" & vbCrLf & "Please download & install if you need printed reports.", MsgBoxStyle.Exclamation, "Crystal reports control missing")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same record selection as ReportData but opens the chart report, passing only the
    ''' two heading parameters.
    ''' </summary>
    Private Sub ShowCharts()
        Dim mFormRilevanz As New frmReport 'new instance..
        Dim rptStores As New SMS_Charts
        Dim logBoxItem As New CrystalDecisions.Shared.TableLogOnInfo
        Dim crimeTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim crimeTables As CrystalDecisions.CrystalReports.Engine.Tables

        Dim connectionInfo As New ConnectionInfo()

        rptStores.Load()

        '   Conection info
        connectionInfo.DatabaseName = strAppPath & "\Database.mdb"
        connectionInfo.Password = "YOUR_DB_PASSWORD"

        '   Connect report to DB
        crimeTables = rptStores.Database.Tables
        ' Each table in the chart report is pointed at the same database file and password as in
        ' ReportData.
        For Each crimeTable In crimeTables
            logBoxItem = crimeTable.LogOnInfo
            logBoxItem.ConnectionInfo = connectionInfo
            crimeTable.ApplyLogOnInfo(logBoxItem)
        Next

        '   Make query string
        Dim QuerryString As String = ""
        '   SMS type
        If cboSMStype.SelectedIndex > 0 Then
            ' The filter building below follows ReportData step for step, so a change to one
            ' selection rule has to be made in both methods.
            QuerryString = "{tblSMSdata.MessageType} = " & cboSMStype.SelectedIndex
        End If
        '   date
        If cboSMSdate.SelectedIndex > 0 Then
            If cboSMStype.SelectedIndex = 0 Then
            Else
                QuerryString = QuerryString & " AND"
            End If

            Select Case cboSMSdate.SelectedIndex
                '   Today's date
                Case 1
                    QuerryString = QuerryString & " {tblSMSdata.MessageDateTime} LIKE '" & Format(Date.Today, "dd.MM.yyyy") & "*'"
                    '   This month SMS
                Case 2
                    QuerryString = QuerryString & " {tblSMSdata.MessageDateTime} LIKE '*." & Format(Date.Today, "MM.yyyy") & "*'"
                    '   This year SMS
                Case 3
                    QuerryString = QuerryString & " {tblSMSdata.MessageDateTime} LIKE '*." & Year(Date.Today) & "*'"
                    '   Specified by user date span
                Case 4
                    QuerryString = QuerryString & " (CDATE({tblSMSdata.MessageDateTime}) >= CDATE('" & dtpFrom.Value.Date & "')) AND (CDATE({tblSMSdata.MessageDateTime}) < CDATE('" & dtpTo.Value.Date.AddDays(1) & "'))"
            End Select
        End If
        '   phone No.
        If txtSMSphone.Text <> "" Then
            If cboSMStype.SelectedIndex = 0 And cboSMSdate.SelectedIndex = 0 Then
            Else
                QuerryString = QuerryString & " AND"
            End If
            QuerryString = QuerryString & " {tblSMSdata.MessageFromTo} LIKE '*" & txtSMSphone.Text.Replace("'", "''") & "*'"
        End If
        '   message text
        If txtSMStext.Text <> "" Then
            If cboSMStype.SelectedIndex = 0 And cboSMSdate.SelectedIndex = 0 And txtSMSphone.Text = "" Then
            Else
                QuerryString = QuerryString & " AND"
            End If
            QuerryString = QuerryString & " {tblSMSdata.MessageText} LIKE '*" & txtSMStext.Text.Replace("'", "''") & "*'"
        End If

        Try
            '   Apply query
            rptStores.DataDefinition.RecordSelectionFormula = QuerryString

            '   Parameters to be passed to report doc
            With rptStores
                .SetParameterValue("Head1", strTitleMain)
                .SetParameterValue("Head2", strTitleSmsCharts)
            End With

            '   Show report..
            mFormRilevanz.CrystalReportViewer1.ReportSource = rptStores
            ' The caption is set to "Charts" first and then suffixed with this form's caption,
            ' giving "Charts - <form caption>".
            mFormRilevanz.Text = "Charts"
            mFormRilevanz.Text = mFormRilevanz.Text & " - " & Me.Text
            mFormRilevanz.Show()
        Catch ex As Exception
            ErrorLogger("frmDataSMS_ShowCharts", Err)
            Exit Sub
        End Try
    End Sub

    '   Deletes the selected log entries when Delete is pressed in the listview
    Private Sub lvwSMSdata_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwSMSdata.KeyUp
        ' Delete removes every selected row from the database after a Yes/No confirmation, then
        ' reloads the list with the current filters.
        If e.KeyData = Keys.Delete Then
            Dim intCounter As Integer
            If lvwSMSdata.Items.Count > 0 Then
                ' The check above only requires the list to have items. With nothing selected the
                ' loop below runs zero times, and the list is still reloaded.
                Dim MsgResult As MsgBoxResult = MsgBox("Do you want to delete this log enteries?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete log")
                Select Case MsgResult
                    Case MsgBoxResult.No
                        Exit Sub
                End Select

                Dim cmUIDirectory As OleDbCommand
                Try
                    sqlConn.Open()
                    ' One DELETE per selected item on a single open connection. If one fails, the
                    ' loop stops, and rows deleted before it stay deleted.
                    For intCounter = 0 To lvwSMSdata.SelectedItems.Count - 1
                        cmUIDirectory = New OleDbCommand("DELETE FROM tblSMSdata  WHERE index = ?", sqlConn)
                        cmUIDirectory.CommandType = CommandType.Text
                        ' SubItems(0) is the item's own text, which PopulateLvwSMSdata set to the
                        ' database index. CInt turns it back into the integer key.
                        cmUIDirectory.Parameters.AddWithValue("@index", CInt(lvwSMSdata.SelectedItems(intCounter).SubItems(0).Text))
                        cmUIDirectory.ExecuteNonQuery()
                    Next
                Catch Exp As Exception
                    ExLogger("frmImageCodes_DeleteData", Err, Exp)
                Finally
                    sqlConn.Close()
                End Try
                ' The refresh runs after Finally has closed the connection, because DisplayData
                ' opens the same connection itself and needs it closed first.
                DisplayData()
            End If
        End If
    End Sub

End Class
