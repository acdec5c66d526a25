' Stands in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine): ReportClass,
' the base of the program's typed reports, with its tables, record selection formula and
' parameter values. Nothing is rendered here: CrystalReportViewer shows what the report was given.
' A typed report names itself by overriding ResourceName and lists its tables with
' Database.Tables.Add.
Imports System.Collections.Generic

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportClass
        Private ReadOnly m_Database As New Database()
        Private ReadOnly m_DataDefinition As New DataDefinition()
        Private ReadOnly m_Parameters As New List(Of KeyValuePair(Of String, Object))
        Private m_ResourceName As String

        ''' <summary>The report file this report is made from; a typed report overrides it.</summary>
        Public Overridable Property ResourceName() As String
            Get
                Return If(m_ResourceName, Me.GetType().Name & ".rpt")
            End Get
            Set(ByVal value As String)
                m_ResourceName = value
            End Set
        End Property

        Public Sub Load()
            m_Parameters.Clear()
            m_DataDefinition.RecordSelectionFormula = ""
        End Sub

        Public ReadOnly Property Database() As Database
            Get
                Return m_Database
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return m_DataDefinition
            End Get
        End Property

        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            Dim index As Integer = m_Parameters.FindIndex(Function(p) p.Key = name)
            If index < 0 Then
                m_Parameters.Add(New KeyValuePair(Of String, Object)(name, value))
            Else
                m_Parameters(index) = New KeyValuePair(Of String, Object)(name, value)
            End If
        End Sub

        ''' <summary>The parameter values in the order they were set.</summary>
        Public ReadOnly Property ParameterValues() As IList(Of KeyValuePair(Of String, Object))
            Get
                Return m_Parameters.AsReadOnly()
            End Get
        End Property
    End Class

    Public Class Database
        Private ReadOnly m_Tables As New Tables()

        Public ReadOnly Property Tables() As Tables
            Get
                Return m_Tables
            End Get
        End Property
    End Class

    Public Class Tables
        Implements IEnumerable

        Private ReadOnly m_Tables As New List(Of Table)

        Public Sub Add(ByVal name As String)
            m_Tables.Add(New Table(name))
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Tables.GetEnumerator()
        End Function
    End Class

    Public Class Table
        Private ReadOnly m_Name As String
        Private m_LogOnInfo As New CrystalDecisions.Shared.TableLogOnInfo()

        Friend Sub New(ByVal name As String)
            m_Name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property LogOnInfo() As CrystalDecisions.Shared.TableLogOnInfo
            Get
                Return m_LogOnInfo
            End Get
        End Property

        Public Sub ApplyLogOnInfo(ByVal logOnInfo As CrystalDecisions.Shared.TableLogOnInfo)
            m_LogOnInfo = logOnInfo
        End Sub
    End Class

    Public Class DataDefinition
        Public Property RecordSelectionFormula As String = ""
    End Class

End Namespace
