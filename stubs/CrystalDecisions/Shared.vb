' Stands in for CrystalDecisions.Shared: the log-on information a report's tables are given.
Namespace CrystalDecisions.Shared

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo()
    End Class

    Public Class ConnectionInfo
        Public Property DatabaseName As String = ""
        Public Property Password As String = ""
    End Class

End Namespace
