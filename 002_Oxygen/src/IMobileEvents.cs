/*
 * Declares the event side of the phone manager: the COM source interface the component calls back
 * on, one delegate per callback, and the .NET event interface that ties them together.
 * ComEventInterface names both the source interface and IMobileEvents_EventProvider. The provider
 * is the type whose add and remove work ends in connection-point advise and unadvise calls.
 */
namespace Oxygen
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The source interface MobileClass raises its events through. The phone manager calls these
    /// methods on every sink advised on its connection point.
    /// </summary>
    [ComImport()]
    [Guid("2A69B932-5CD8-4C88-8C52-7E154989A269")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMobileEvents
    {
        /// <summary>
        /// The GUID is the source interface's IID, and connection points are matched by IID.
        /// pExData crosses as a VARIANT_BOOL, where true is -1 and false is 0, and VariantBool
        /// marshaling maps it to a managed bool.
        /// </summary>
        void OnSMSMessageReceived(int pMsg, double pDateTime, [MarshalAs(UnmanagedType.BStr)] string pSMSC, [MarshalAs(UnmanagedType.BStr)] string pOrigi, [MarshalAs(UnmanagedType.VariantBool)] bool pExData);
        void OnSMSReportReceived(int pMsg, double pDateTime, [MarshalAs(UnmanagedType.BStr)] string pDest, int pStatus, int pExStatus);
        /// <summary>
        /// Times are doubles in OLE Automation date form, which DateTime.FromOADate can convert.
        /// </summary>
        void OnOpen([MarshalAs(UnmanagedType.BStr)] string pModemId, double pDateTime);
        void OnConnectionError(int lCode, int pDateTime);
        void OnClose([MarshalAs(UnmanagedType.BStr)] string pModemId, double pDateTime);
        void OnSMSMessageSend(int pMsg, int pParam1, int pParam2);
        void OnFileUpload([MarshalAs(UnmanagedType.BStr)] string pPath, int pParam1, int pParam2, int pParam3);
        void OnFileDownload([MarshalAs(UnmanagedType.BStr)] string pPath, int pParam1, int pParam2, int pParam3);
    }

    /// <summary>
    /// The delegates are hidden from COM. Each one mirrors its IMobileEvents method's parameters
    /// exactly, including the marshaling attributes.
    /// </summary>
    [ComVisible(false)]
    public delegate void IMobileEvents_OnSMSMessageReceivedEventHandler(int pMsg, double pDateTime, [MarshalAs(UnmanagedType.BStr)] string pSMSC, [MarshalAs(UnmanagedType.BStr)] string pOrigi, [MarshalAs(UnmanagedType.VariantBool)] bool pExData);

    [ComVisible(false)]
    public delegate void IMobileEvents_OnSMSReportReceivedEventHandler(int pMsg, double pDateTime, [MarshalAs(UnmanagedType.BStr)] string pDest, int pStatus, int pExStatus);

    [ComVisible(false)]
    public delegate void IMobileEvents_OnOpenEventHandler([MarshalAs(UnmanagedType.BStr)] string pModemId, double pDateTime);

    [ComVisible(false)]
    public delegate void IMobileEvents_OnConnectionErrorEventHandler(int lCode, int pDateTime);

    [ComVisible(false)]
    public delegate void IMobileEvents_OnCloseEventHandler([MarshalAs(UnmanagedType.BStr)] string pModemId, double pDateTime);

    [ComVisible(false)]
    public delegate void IMobileEvents_OnSMSMessageSendEventHandler(int pMsg, int pParam1, int pParam2);

    [ComVisible(false)]
    public delegate void IMobileEvents_OnFileUploadEventHandler([MarshalAs(UnmanagedType.BStr)] string pPath, int pParam1, int pParam2, int pParam3);

    [ComVisible(false)]
    public delegate void IMobileEvents_OnFileDownloadEventHandler([MarshalAs(UnmanagedType.BStr)] string pPath, int pParam1, int pParam2, int pParam3);

    /// <summary>
    /// The .NET events of IMobileEvents. The runtime routes a handler added to MobileClass to an
    /// IMobileEvents_EventProvider, which advises a sink helper for it.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(IMobileEvents), typeof(IMobileEvents_EventProvider))]
    public interface IMobileEvents_Event
    {
        /// <summary>
        /// Each event's delegate type matches the IMobileEvents callback of the same name.
        /// </summary>
        event IMobileEvents_OnSMSMessageReceivedEventHandler OnSMSMessageReceived;
        event IMobileEvents_OnSMSReportReceivedEventHandler OnSMSReportReceived;
        event IMobileEvents_OnOpenEventHandler OnOpen;
        event IMobileEvents_OnConnectionErrorEventHandler OnConnectionError;
        event IMobileEvents_OnCloseEventHandler OnClose;
        event IMobileEvents_OnSMSMessageSendEventHandler OnSMSMessageSend;
        event IMobileEvents_OnFileUploadEventHandler OnFileUpload;
        event IMobileEvents_OnFileDownloadEventHandler OnFileDownload;
    }
}
