' Entry point: opens the Welcome form modally and holds the shared DataConn instance.
Option Strict On

Module modStart
    Public DataConn As New DatabaseConnection

    <STAThread()> _
    Public Sub Main()
        Dim w As New Welcome()
        w.ShowDialog()
    End Sub
End Module
