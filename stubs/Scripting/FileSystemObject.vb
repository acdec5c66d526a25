' Stands in for Scripting.FileSystemObject (Microsoft Scripting Runtime): Drives.Item(name) and the
' drive's SerialNumber. Drives are this machine's (System.IO.DriveInfo); asking for one that is not
' here (such as "C:\" on Linux) throws, as the runtime does for an unknown drive. Linux mounts carry
' no volume serial number, so SerialNumber is 0.
Imports System.IO

Namespace Scripting

    Public Class FileSystemObject
        Public ReadOnly Property Drives() As Drives
            Get
                Return New Drives()
            End Get
        End Property
    End Class

    Public Class Drives
        Public ReadOnly Property Item(ByVal name As String) As Drive
            Get
                For Each info As DriveInfo In DriveInfo.GetDrives()
                    If String.Equals(info.Name, name, StringComparison.OrdinalIgnoreCase) Then Return New Drive()
                Next
                Throw New DriveNotFoundException("Device unavailable: " & name)
            End Get
        End Property
    End Class

    Public Class Drive
        Public ReadOnly Property SerialNumber() As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

End Namespace
