Option Compare Text
Option Strict Off
Option Explicit On
Partial Public Class frmSMSReciever
    Inherits System.Windows.Forms.Form

#Region "Tray menu and keys"

    ''' <summary>
    ''' The tray menu is taken away while password protection is on (NotifyIcon1_MouseDown), so
    ''' this restores the window the way a double-click does.
    ''' </summary>
    Private Sub mnuNShowMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNShowMain.Click
        NotifyIcon1_DoubleClick(sender, e)
    End Sub

    Private Sub mnuNExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNExit.Click
        Me.Close()
    End Sub

    Private Sub ReceiverSenderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiverSenderToolStripMenuItem.Click
        ShowReceiverSenderWindow()
    End Sub

    Private Sub PhoneNumbersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PhoneNumbersToolStripMenuItem.Click
        ShowPhoneNumbersWindow()
    End Sub

    Private Sub SMSLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMSLogToolStripMenuItem.Click
        ShowSMSlogWindow()
    End Sub

    Private Sub ImportExportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportExportToolStripMenuItem.Click
        ShowImportExportWindow()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        ShowOptionsWindow()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ShowAboutWindow()
    End Sub

    ''' <summary>
    ''' KeyPreview is on: F2 to F7 open the main menu windows in the menu's order (as the tray's
    ''' Show other list), F8 closes, as in the other windows.
    ''' </summary>
    Private Sub frmSMSReciever_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyValue
            Case Keys.F2
                ShowReceiverSenderWindow()
            Case Keys.F3
                ShowPhoneNumbersWindow()
            Case Keys.F4
                ShowSMSlogWindow()
            Case Keys.F5
                ShowImportExportWindow()
            Case Keys.F6
                ShowOptionsWindow()
            Case Keys.F7
                ShowAboutWindow()
            Case Keys.F8
                Me.Close()
        End Select
    End Sub

#End Region

End Class
