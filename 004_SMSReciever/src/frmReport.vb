''' <summary>
''' Shows a report; callers set CrystalReportViewer1.ReportSource and add to the caption.
''' </summary>
Public Class frmReport
End Class
