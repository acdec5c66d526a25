' Stands in for the Registration licence library: class Registration.Registration(appId) and its
' HDDserial, the drive serials this program is registered for. The licence stays in force: this
' machine has no registration, so HDDserial is Nothing (CheckReged ends False). It makes no key.
Namespace Registration

    Public Class Registration
        Private ReadOnly m_AppID As String

        Public Sub New(ByVal appID As String)
            m_AppID = appID
        End Sub

        Public ReadOnly Property HDDserial() As String
            Get
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
