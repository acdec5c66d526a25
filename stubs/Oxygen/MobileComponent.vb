' Stand-in for the phone manager's Oxygen Mobile component (the COM object behind Oxygen.MobileClass):
' its connection point for the IMobileEvents source interface, which advises sinks and raises the
' eight events on them. Sinks are called late-bound, by the IMobileEvents method names.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

Namespace Oxygen.PhoneManager

    Public Class MobileComponent
        Implements IConnectionPointContainer, IConnectionPoint

        ' IID of Oxygen.IMobileEvents, the only source interface the component has.
        Private Shared ReadOnly IID_IMobileEvents As New Guid("2A69B932-5CD8-4C88-8C52-7E154989A269")
        Private Const CONNECT_E_NOCONNECTION As Integer = &H80040200

        Private ReadOnly sinks As New Dictionary(Of Integer, Object)
        Private lastCookie As Integer = 0

        Public Sub FindConnectionPoint(ByRef riid As Guid, ByRef ppCP As IConnectionPoint) Implements IConnectionPointContainer.FindConnectionPoint
            If riid <> IID_IMobileEvents Then Throw New COMException("No connection point for " & riid.ToString(), CONNECT_E_NOCONNECTION)
            ppCP = Me
        End Sub

        ''' <summary>
        ''' Accepts any object as a sink without asking it for IMobileEvents, where a COM connection
        ''' point refuses such a sink with CONNECT_E_CANNOTCONNECT.
        ''' </summary>
        Public Sub Advise(pUnkSink As Object, ByRef pdwCookie As Integer) Implements IConnectionPoint.Advise
            lastCookie += 1
            sinks.Add(lastCookie, pUnkSink)
            pdwCookie = lastCookie
        End Sub

        Public Sub Unadvise(dwCookie As Integer) Implements IConnectionPoint.Unadvise
            If Not sinks.Remove(dwCookie) Then Throw New COMException("No sink advised with cookie " & dwCookie, CONNECT_E_NOCONNECTION)
        End Sub

        Public Sub EnumConnectionPoints(ByRef ppEnum As IEnumConnectionPoints) Implements IConnectionPointContainer.EnumConnectionPoints
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Throws NotImplementedException in this stub; a COM connection point reports the IID of
        ''' its source interface here.
        ''' </summary>
        Public Sub GetConnectionInterface(ByRef pIID As Guid) Implements IConnectionPoint.GetConnectionInterface
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Throws NotImplementedException in this stub; a COM connection point hands back its
        ''' container.
        ''' </summary>
        Public Sub GetConnectionPointContainer(ByRef ppCPC As IConnectionPointContainer) Implements IConnectionPoint.GetConnectionPointContainer
            Throw New NotImplementedException()
        End Sub

        Public Sub EnumConnections(ByRef ppEnum As IEnumConnections) Implements IConnectionPoint.EnumConnections
            Throw New NotImplementedException()
        End Sub

        ''' <summary>The sinks advised now, in a copy, so that a sink may unadvise while an event is raised.</summary>
        Private Function AdvisedSinks() As List(Of Object)
            Return New List(Of Object)(sinks.Values)
        End Function

        Public Sub RaiseSMSMessageReceived(pMsg As Integer, pDateTime As Double, pSMSC As String, pOrigi As String, pExData As Boolean)
            For Each sink As Object In AdvisedSinks()
                sink.OnSMSMessageReceived(pMsg, pDateTime, pSMSC, pOrigi, pExData)
            Next
        End Sub

        Public Sub RaiseSMSReportReceived(pMsg As Integer, pDateTime As Double, pDest As String, pStatus As Integer, pExStatus As Integer)
            For Each sink As Object In AdvisedSinks()
                sink.OnSMSReportReceived(pMsg, pDateTime, pDest, pStatus, pExStatus)
            Next
        End Sub

        Public Sub RaiseOpen(pModemId As String, pDateTime As Double)
            For Each sink As Object In AdvisedSinks()
                sink.OnOpen(pModemId, pDateTime)
            Next
        End Sub

        Public Sub RaiseConnectionError(lCode As Integer, pDateTime As Integer)
            For Each sink As Object In AdvisedSinks()
                sink.OnConnectionError(lCode, pDateTime)
            Next
        End Sub

        Public Sub RaiseClose(pModemId As String, pDateTime As Double)
            For Each sink As Object In AdvisedSinks()
                sink.OnClose(pModemId, pDateTime)
            Next
        End Sub

        Public Sub RaiseSMSMessageSend(pMsg As Integer, pParam1 As Integer, pParam2 As Integer)
            For Each sink As Object In AdvisedSinks()
                sink.OnSMSMessageSend(pMsg, pParam1, pParam2)
            Next
        End Sub

        Public Sub RaiseFileUpload(pPath As String, pParam1 As Integer, pParam2 As Integer, pParam3 As Integer)
            For Each sink As Object In AdvisedSinks()
                sink.OnFileUpload(pPath, pParam1, pParam2, pParam3)
            Next
        End Sub

        Public Sub RaiseFileDownload(pPath As String, pParam1 As Integer, pParam2 As Integer, pParam3 As Integer)
            For Each sink As Object In AdvisedSinks()
                sink.OnFileDownload(pPath, pParam1, pParam2, pParam3)
            Next
        End Sub

    End Class

End Namespace
