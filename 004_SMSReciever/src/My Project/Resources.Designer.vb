Namespace My.Resources

    'Strongly typed access to My Project/Resources.resx (My.Resources.X and My.Resources.Resources.X).
    <Global.System.Diagnostics.DebuggerNonUserCode(), Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SMSReciever.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CHECKMRK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CHECKMRK", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FORMAT16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FORMAT16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FileSel2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FileSel2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FilesAll2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FilesAll2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GRAPH07() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GRAPH07", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MISC19() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MISC19", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Money() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Money", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _About2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_About2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Admin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Admin", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Admin2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Admin2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Connect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Connect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Credits() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Credits", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Credits2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Credits2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Disconnect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Disconnect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Disonnected() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Disonnected", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Exit2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Exit2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Export() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Export", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Import() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Import", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _ImportExport2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_ImportExport2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Log() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Log", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Log2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Log2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Log3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Log3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Options2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Options2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _PhoneNumbers() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_PhoneNumbers", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _PhoneNumbers2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_PhoneNumbers2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _PresetMsg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_PresetMsg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _PresetMsg2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_PresetMsg2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _ReceiverSender() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_ReceiverSender", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _ReceiverSender2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_ReceiverSender2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Report() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Report", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _RunAsServer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_RunAsServer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _SMSC() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_SMSC", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Send2Many() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Send2Many", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Send2Many2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Send2Many2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _SendSMS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_SendSMS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Timer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Timer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Timer2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Timer2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Txt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Txt", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _User() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_User", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _User2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_User2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _XML() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_XML", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property backup2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("backup2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property buttons_160x40() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("buttons_160x40", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property buttons_72x40() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("buttons_72x40", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property buttons_75x23() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("buttons_75x23", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property buttons_96x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("buttons_96x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property failedmsg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("failedmsg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_receive() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_receive", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property infomsg1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("infomsg1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mdbData() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mdbData", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property restore2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("restore2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property view2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("view2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
