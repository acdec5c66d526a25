' Windows Forms window that compacts a password-protected Jet database in the application's
' startup folder. The Compact and Repair buttons both call CompactDB with the same two paths and
' password. CompactDB compacts the main file into a second file, deletes the original and renames
' the compacted copy to the original name. Entries in ImageList1 show each button's state: index 0
' on load, 1 on success and 2 on failure.
Option Explicit On 

Imports System.ComponentModel

Public Class frmCompactRepair
    Inherits System.Windows.Forms.Form

    Private strAppPath As String = Application.StartupPath
    Private strPath1 As String = strAppPath & "\Database.mdb"
    ''' <summary>
    ''' Scratch target for compaction, which is deleted before each run and renamed to strPath1 on
    ''' success.
    ''' </summary>
    Private strPath2 As String = strAppPath & "\Database2.mdb"

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(My.Forms.frmCompactRepair)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmCompactRepair_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ExitCleanout()
    End Sub

    Private Sub ExitCleanout()
        On Error Resume Next
    End Sub

    Private Sub btnCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompact.Click
        If CompactDB(strPath1, strPath2, "YOUR_DB_PASSWORD") Then
            Me.pboCompact.Image = ImageList1.Images.Item(1)
        Else
            Me.pboCompact.Image = ImageList1.Images.Item(2)
        End If
    End Sub

    'e.g CompactDB("C:\My Documents\myJETdb.mdb", "C:\My Documents\myJETdb.mdb", "pass")
    Function CompactDB(ByRef SourceDB As String, ByRef DestDB As String, Optional ByRef Pswd As String = "") As Boolean

        Dim JRO As New JRO.JetEngine
        Dim destCN As String
        ' Jet's CompactDatabase will not write over an existing file, so any leftover copy is
        ' removed first.
        If Dir(DestDB) <> vbNullString Then Kill(DestDB)

        Try
            Dim srcCN As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SourceDB & ";Jet OLEDB:Database Password=" & Pswd
            destCN = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DestDB & ";Jet OLEDB:Database Password=" & Pswd
            JRO.CompactDatabase(srcCN, destCN)             'compact to temporary .mdb file
            ' The original is deleted only after compaction returned without an exception, so a
            ' failed compaction leaves it in place.
            Kill(SourceDB)                                 'kill old .mdb file
            Rename(DestDB, SourceDB)                       'rename temp .mdb file

            CompactDB = True                               'successful
        Catch                                              'if compact fails
            JRO = Nothing
            If Err.Number <> 0 Then CompactDB = False      'compact unsuccessful
        End Try
    End Function

    Private Sub btnRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepair.Click
        ' Compacting is what repairs a Jet database.
        If CompactDB(strPath1, strPath2, "YOUR_DB_PASSWORD") Then
            Me.pboRepair.Image = ImageList1.Images.Item(1)
        Else
            Me.pboRepair.Image = ImageList1.Images.Item(2)
        End If
    End Sub

    Private Sub frmCompactRepair_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both indicators start at the neutral index 0 until their button is pressed.
        Me.pboCompact.Image = ImageList1.Images.Item(0)
        Me.pboRepair.Image = ImageList1.Images.Item(0)
    End Sub

End Class
