' Stands in for the Crystal Reports viewer (CrystalDecisions.Windows.Forms.CrystalReportViewer).
' It renders nothing: it shows, as read-only text, the report's name, its parameter values and its
' record selection formula, so the report window opens with what the user chose.
Imports System.Collections.Generic
Imports System.Text
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits TextBox

        Private m_ReportSource As Object

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = Global.System.Windows.Forms.ScrollBars.Both
            WordWrap = False
        End Sub

        Public Property ReportSource() As Object
            Get
                Return m_ReportSource
            End Get
            Set(ByVal value As Object)
                m_ReportSource = value
                Dim report As ReportClass = TryCast(value, ReportClass)
                If report Is Nothing Then
                    Text = ""
                    Exit Property
                End If
                Dim shown As New StringBuilder()
                shown.AppendLine("Report: " & report.ResourceName)
                shown.AppendLine("Parameters:")
                For Each parameter As KeyValuePair(Of String, Object) In report.ParameterValues
                    shown.AppendLine("  " & parameter.Key & " = " & CStr(parameter.Value))
                Next
                shown.AppendLine("Record selection: " & report.DataDefinition.RecordSelectionFormula)
                Text = shown.ToString()
            End Set
        End Property
    End Class

End Namespace
