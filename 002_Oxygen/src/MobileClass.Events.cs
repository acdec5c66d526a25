/*
 * Declares MobileClass's eight events as virtual extern members with no managed body. Their names
 * and delegate types match IMobileEvents_Event's events one to one.
 */
namespace Oxygen
{
    using System.Runtime.CompilerServices;

    /// <summary>
    /// MobileClass's events. Like its methods they are extern: the runtime hands each add and
    /// remove to the IMobileEvents_EventProvider named by IMobileEvents_Event.
    /// </summary>
    public partial class MobileClass
    {
        /// <summary>
        /// The method: target applies MethodImpl to each event's add and remove accessors, because
        /// an extern event has no bodies of its own to mark.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnSMSMessageReceivedEventHandler OnSMSMessageReceived;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnSMSReportReceivedEventHandler OnSMSReportReceived;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnOpenEventHandler OnOpen;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnConnectionErrorEventHandler OnConnectionError;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnCloseEventHandler OnClose;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnSMSMessageSendEventHandler OnSMSMessageSend;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnFileUploadEventHandler OnFileUpload;

        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event IMobileEvents_OnFileDownloadEventHandler OnFileDownload;
    }
}
