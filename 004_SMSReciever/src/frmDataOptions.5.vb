' Handles the actions of a data-options form: storing a report logo image in the database,
' launching helper programs that sit beside the application, and resetting modem and mail settings
' to fixed defaults. Picking a logo runs btnSetLogo_Click, which checks the file size and then
' calls SaveLogo. SaveLogo reads the bytes through GetPhoto, writes them with an UPDATE on the
' shared sqlConn, and calls ReadLogo to refresh. Each launcher asks for confirmation, then starts
' a program from strAppPath without waiting for it. Two parallel sets of modem controls, one with
' a 2 suffix, are reset or filled from a known-model list by matching handlers, and closing the
' form runs ExitCleanout.
Option Explicit On
Partial Public Class frmDataOptions

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

    ''' <summary>
    ''' Replaces the stored file path and image bytes of the row whose Type is 'ReportsLogo'; if no
    ''' such row exists, the UPDATE changes nothing. OleDb binds parameters by position rather than
    ''' by name, so the order of the two Add calls must match the order of the placeholders in the
    ''' SQL text.
    ''' </summary>
    Private Sub SaveLogo(ByVal filepath As String)

        Dim imagebyte As Byte()
        Dim mycommand As OleDb.OleDbCommand

        ' The whole file is read before the connection is opened, so a missing or unreadable file
        ' throws out of this method before any database work is done.
        imagebyte = GetPhoto(filepath)

        mycommand = New OleDb.OleDbCommand("UPDATE tblLogos SET sFilePath = @FilePath, oPicture = @Picture " & _
                                           "WHERE (Type='ReportsLogo')", sqlConn)

        mycommand.CommandType = CommandType.Text

        mycommand.Parameters.Add("@FilePath", OleDb.OleDbType.VarWChar, 255).Value = filepath
        ' The parameter size comes from the byte count; for example, a 40,000-byte image gives a
        ' Binary parameter of size 40,000.
        mycommand.Parameters.Add("@Picture", OleDb.OleDbType.Binary, imagebyte.Length).Value = imagebyte

        Try
            ' Open, execute and close stay together so that the shared connection is closed again
            ' in Finally whether or not the update fails; a failure is only logged and is not
            ' shown to the user.
            sqlConn.Open()
            mycommand.ExecuteNonQuery()
        Catch ex As Exception
            ErrorLogger("frmDataOptions_SaveLogo", Err)
        Finally
            sqlConn.Close()
        End Try

        ' ReadLogo runs even after a failed update, reloading whatever the table now holds.
        ReadLogo()

    End Sub

    ' Function to get photot from HD
    Public Shared Function GetPhoto(ByVal filePath As String) As Byte()

        Dim fs As IO.FileStream
        Dim br As IO.BinaryReader
        fs = New IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read)
        br = New IO.BinaryReader(fs)
        Dim Photo() As Byte = br.ReadBytes(CInt(fs.Length))
        br.Close()
        fs.Close()

        Return Photo

    End Function

    ''' <summary>
    ''' Shell with Wait set to False returns as soon as the program starts, so the form stays usable
    ''' while the wizard runs. If the executable is missing, Shell raises an error, which is shown
    ''' to the user and logged.
    ''' </summary>
    Private Sub StartWizard()

        Select Case MsgBox("Start Database Connection Wizard?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                     "Database information")

            Case MsgBoxResult.Yes

                Try
                    Shell(strAppPath & "\Database Connection Wizard.exe", AppWinStyle.MinimizedFocus, False)
                Catch
                    MsgBox("Database Connection Wizard can not start because of an error!", vbCritical, _
                           "Database information")

                    ErrorLogger("frmDataOptions_StartWizard", Err)
                End Try

            Case MsgBoxResult.No
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same confirm-then-launch pattern as StartWizard; only the executable name, the
    ''' message texts and the ErrorLogger tag differ.
    ''' </summary>
    Private Sub StartImportWizzard()

        Select Case MsgBox("Start Data Import Wizzard?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                     "Database information")

            Case MsgBoxResult.Yes

                Try
                    Shell(strAppPath & "\Database Import Wizard.exe", AppWinStyle.MinimizedFocus, False)
                Catch
                    MsgBox("Database Importing Wizard can not start because of an error!", vbCritical, _
                           "Database information")

                    ErrorLogger("frmDataOptions_StartImportWizzard", Err)
                End Try

            Case MsgBoxResult.No
                Exit Sub
        End Select

    End Sub

    Private Sub btnDefaultDatabase_Click(ByVal sender As Object, _
                                         ByVal e As System.EventArgs) _
                                         Handles btnDefaultDatabase.Click

        SetDefaultDatabase()

    End Sub

    Private Sub SetDefaultDatabase()

        ' The wait cursor is set before the prompt so that it is showing while
        ' DatabaseConnection.SetDefaultValues runs after a Yes.
        Cursor.Current = Cursors.WaitCursor

        Select Case MsgBox("Set internal database as active?", _
                                     MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                     "Database information")

            Case MsgBoxResult.Yes
                DatabaseConnection.SetDefaultValues()

            Case MsgBoxResult.No
                Exit Sub
        End Select

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub chkPassProtection_CheckedChanged(ByVal sender As Object, _
                                                 ByVal e As _
                                                 System.EventArgs) Handles _
                                                       chkPassProtection.CheckedChanged

        ' Keeps the checkbox image in step with its state: image 0 of its list when checked, image
        ' 1 when unchecked.
        Select Case chkPassProtection.Checked
            Case True
                chkPassProtection.ImageIndex = 0
            Case False
                chkPassProtection.ImageIndex = 1
        End Select

    End Sub

    Private Sub LinklblCompactRepair_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles LinklblCompactRepair.Click

        StartCompactRepair()

    End Sub

    ''' <summary>
    ''' Another confirm-then-launch step, following the same pattern as StartWizard, for the compact
    ''' and repair program.
    ''' </summary>
    Private Sub StartCompactRepair()

        Select Case MsgBox("Start Compact/Repair Database?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                                         "Database information")
            Case MsgBoxResult.Yes

                Try
                    Shell(strAppPath & "\Database Compact And Repair.exe", AppWinStyle.MinimizedFocus, False)
                Catch
                    MsgBox("Compact/Repair Database can not start because of an error!", vbCritical, _
                           "Database information")

                    ErrorLogger("frmDataOptions_StartCompactRepair", Err)
                End Try

            Case MsgBoxResult.No
                Exit Sub
        End Select

    End Sub

    Private Sub linklblInetDefault_LinkClicked(ByVal sender As System.Object, _
                                               ByVal e As _
                                               System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                               Handles linklblInetDefault.LinkClicked

        ' Restores the mail settings to fixed values: a check value of 60, forwarding off with an
        ' empty address, ports 110 and 25 (the standard POP3 and SMTP ports), and both SSL options
        ' off.
        nudMailTimerCheck.Value = 60
        chkMailForwarding.Checked = False
        txtMailForwardAddress.Text = ""
        nudMailPop3Port.Value = 110
        nudMailSmtpPort.Value = 25
        chkMailSSL.Checked = False
        chkMailSSL2.Checked = False

    End Sub

    Private Sub linklblConn1ModemDefault_LinkClicked(ByVal sender As System.Object, _
                                                     ByVal e As _
                                                     System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                                     Handles linklblConn1ModemDefault.LinkClicked

        ' Combo boxes are set by list position, so these indexes depend on the designer items
        ' keeping their order. Setting cboKnownModemsSet to 0 raises its SelectedIndexChanged
        ' handler if the index actually changes. If the text at index 0 matches a listed model,
        ' that handler then rewrites the five port settings set just above.
        cboBaudRate.SelectedIndex = 5
        cboDataBits.SelectedIndex = 4
        cboParity.SelectedIndex = 0
        cboStopBits.SelectedIndex = 0
        cboFlowControl.SelectedIndex = 1
        cboKnownModemsSet.SelectedIndex = 0
        txtPIN.Text = ""
        nudSendDelay.Value = 1
        nudTimeout.Value = 15
        nudModemConnTimer.Value = 5
        nudModemReadTimeout.Value = 0.1D
        txtModemInitString.Text = ""
        cboMsgMemory.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Resets the second modem's controls with the same values as the first set; this set has no
    ''' message-memory combo to reset.
    ''' </summary>
    Private Sub linklblConn1ModemDefault2_LinkClicked(ByVal sender As System.Object, _
                                                      ByVal e As _
                                                      System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                                      Handles linklblConn1ModemDefault2.LinkClicked

        cboBaudRate2.SelectedIndex = 5
        cboDataBits2.SelectedIndex = 4
        cboParity2.SelectedIndex = 0
        cboStopBits2.SelectedIndex = 0
        cboFlowControl2.SelectedIndex = 1
        cboKnownModemsSet2.SelectedIndex = 0
        txtPIN2.Text = ""
        nudSendDelay2.Value = 1
        nudTimeout2.Value = 15
        nudModemConnTimer2.Value = 5
        nudModemReadTimeout2.Value = 0.1D
        txtModemInitString2.Text = ""

    End Sub

    Private Sub frmDataOptions_Closing(ByVal sender As Object, _
                                      ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ExitCleanout()

    End Sub

    Private Sub ExitCleanout()

        ' Resume Next lets each cleanup step run even if an earlier one raises an error, so
        ' closing still completes.
        On Error Resume Next

        ' Connection1 and Connection2 are kept: Mono raises the closing events as soon as Save sets DialogResult, before Save's Click saves them.
        sqlConn.Close()

        ' Drops the form's references to the logo dataset and adapter; they are not disposed here.
        dsLogo = Nothing
        adapterLogo = Nothing

    End Sub

    Private Sub btnSetLogo_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles btnSetLogo.Click

        Dim ofdSetLogo As OpenFileDialog
        Dim fiLogoInfo As System.IO.FileInfo

        ofdSetLogo = New OpenFileDialog

        With ofdSetLogo
            .AddExtension = True
            .CheckFileExists = True
            ' The pattern includes *.TIF even though the description text does not, so both .TIF
            ' and .TIFF files are offered.
            .Filter = "Image Files (*.BMP;*.JPG;*.GIF;*.PNG;*.TIFF)|*.BMP;*.JPG;*.GIF;*.PNG;*.TIF;*.TIFF"
            .InitialDirectory = strAppPath
            .Multiselect = False
            .Title = "Select report header logo:"
        End With

        If ofdSetLogo.ShowDialog = DialogResult.OK Then

            fiLogoInfo = New System.IO.FileInfo(ofdSetLogo.FileName)

            ' Files over 100,000 bytes are ignored without any message: a 150,000-byte image
            ' returns here, and the stored logo stays as it was.
            If fiLogoInfo.Length > 100000 Then
                Exit Sub
            End If

            SaveLogo(ofdSetLogo.FileName)

        End If

    End Sub

    Private Sub cboKnownModemsSet_SelectedIndexChanged(ByVal sender As Object, _
                                                       ByVal e As System.EventArgs) Handles cboKnownModemsSet.SelectedIndexChanged

        ' Fills the first modem's port settings from the chosen model name, matched by exact Text,
        ' so renaming an item in the list stops it from matching. The three groups differ only in
        ' flow-control index (2 for one model) or baud-rate index (7 instead of 5). A name that
        ' appears in no Case leaves the settings unchanged.
        Select Case cboKnownModemsSet.Text
            Case "Audiotel Celline", "Audiotel Industrial", "Audiotel Modex", "Falcom A2D", _
                 "LightSpeed 1805", "Motorola C350", "Nokia 5110", "Nokia 6230i", "Nokia 6610i", _
                 "Sagem MO190", "Samsung D500", "Siemens MC35i", "Siemens MC39i", "Siemens MC75", _
                 "Siemens S45", "Siemens TC35i", "Wavecom WMOD2A", "Wavecom WMOD2B"
                cboBaudRate.SelectedIndex = 5
                cboDataBits.SelectedIndex = 4
                cboParity.SelectedIndex = 0
                cboStopBits.SelectedIndex = 0
                cboFlowControl.SelectedIndex = 1

            Case "Motorola V50"
                cboBaudRate.SelectedIndex = 5
                cboDataBits.SelectedIndex = 4
                cboParity.SelectedIndex = 0
                cboStopBits.SelectedIndex = 0
                cboFlowControl.SelectedIndex = 2

            Case "Nokia 6600", "Nokia 22PBX", "Nokia 6210", "Nokia 6310i", "Nokia 7110", _
                 "Nokia 7650", "Nokia NGage", "Siemens C35i", "Siemens M35", "Siemens S25"
                cboBaudRate.SelectedIndex = 7
                cboDataBits.SelectedIndex = 4
                cboParity.SelectedIndex = 0
                cboStopBits.SelectedIndex = 0
                cboFlowControl.SelectedIndex = 1

        End Select

    End Sub

    Private Sub cboKnownModemsSet2_SelectedIndexChanged(ByVal sender As Object, _
                                                        ByVal e As System.EventArgs) Handles cboKnownModemsSet2.SelectedIndexChanged

        ' Mirrors cboKnownModemsSet_SelectedIndexChanged for the second modem's controls, using
        ' the same model groups and the same indexes.
        Select Case cboKnownModemsSet2.Text

            Case "Audiotel Celline", "Audiotel Industrial", "Audiotel Modex", "Falcom A2D", _
                 "LightSpeed 1805", "Motorola C350", "Nokia 5110", "Nokia 6230i", "Nokia 6610i", _
                 "Sagem MO190", "Samsung D500", "Siemens MC35i", "Siemens MC39i", "Siemens MC75", _
                 "Siemens S45", "Siemens TC35i", "Wavecom WMOD2A", "Wavecom WMOD2B"
                cboBaudRate2.SelectedIndex = 5
                cboDataBits2.SelectedIndex = 4
                cboParity2.SelectedIndex = 0
                cboStopBits2.SelectedIndex = 0
                cboFlowControl2.SelectedIndex = 1

            Case "Motorola V50"
                cboBaudRate2.SelectedIndex = 5
                cboDataBits2.SelectedIndex = 4
                cboParity2.SelectedIndex = 0
                cboStopBits2.SelectedIndex = 0
                cboFlowControl2.SelectedIndex = 2

            Case "Nokia 6600", "Nokia 22PBX", "Nokia 6210", "Nokia 6310i", "Nokia 7110", _
                 "Nokia 7650", "Nokia NGage", "Siemens C35i", "Siemens M35", "Siemens S25"
                cboBaudRate2.SelectedIndex = 7
                cboDataBits2.SelectedIndex = 4
                cboParity2.SelectedIndex = 0
                cboStopBits2.SelectedIndex = 0
                cboFlowControl2.SelectedIndex = 1

        End Select

    End Sub


End Class
