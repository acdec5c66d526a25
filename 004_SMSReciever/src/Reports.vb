Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The typed reports: each names its report file and the tables it reads.
''' </summary>
Public Class PN_Report
    Inherits ReportClass

    Public Sub New()
        ' Each constructor names the report resource and adds the one table it reads; SMS_Report
        ' and SMS_Charts both read tblSMSdata.
        ResourceName = "PN_Report.rpt"
        Database.Tables.Add("tblSMSTelNo")
    End Sub
End Class

Public Class RS_Report
    Inherits ReportClass

    Public Sub New()
        ResourceName = "RS_Report.rpt"
        Database.Tables.Add("tblSMSRS")
    End Sub
End Class

Public Class SMS_Report
    Inherits ReportClass

    Public Sub New()
        ResourceName = "SMS_Report.rpt"
        Database.Tables.Add("tblSMSdata")
    End Sub
End Class

Public Class SMS_Charts
    Inherits ReportClass

    Public Sub New()
        ResourceName = "SMS_Charts.rpt"
        Database.Tables.Add("tblSMSdata")
    End Sub
End Class
