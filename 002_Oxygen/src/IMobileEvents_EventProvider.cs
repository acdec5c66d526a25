/*
 * Connects the COM connection-point events of a mobile component to .NET delegates.
 * IMobileEvents_EventProvider wraps a connection point container and, when the first handler is
 * added, looks up the connection point for the event interface and keeps it alongside one shared
 * list of sinks. Each add_ call creates a new IMobileEvents_SinkHelper, advises it on the
 * connection point, stores the returned cookie and sets exactly one of its delegate fields, so one
 * helper stands for one subscribed handler. When the COM source raises an event, each advised
 * helper forwards it only if its own field for that event is set. Each remove_ call unadvises the
 * first matching helper by cookie, and once the last helper across all eight events is gone it
 * releases the connection point, so a later add starts again from Init.
 */
namespace Oxygen
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security.Permissions;
    /// <summary>
    /// Sink object handed to the COM connection point. With ClassInterfaceType.None no class
    /// interface is exposed, so COM reaches it only through IMobileEvents, and FHidden marks the
    /// type hidden in a type library. The provider sets at most one delegate field on each
    /// instance, after Advise.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IMobileEvents_SinkHelper : IMobileEvents
    {
        /// <summary>
        /// One delegate field per event. The provider fills exactly one of these per helper and
        /// leaves the rest null, so a helper reacts to one event kind only. They are public so the
        /// provider can assign and compare them directly.
        /// </summary>
        public IMobileEvents_OnSMSMessageReceivedEventHandler m_OnSMSMessageReceivedDelegate = null;
        public IMobileEvents_OnSMSReportReceivedEventHandler m_OnSMSReportReceivedDelegate = null;
        public IMobileEvents_OnOpenEventHandler m_OnOpenDelegate = null;
        public IMobileEvents_OnConnectionErrorEventHandler m_OnConnectionErrorDelegate = null;
        public IMobileEvents_OnCloseEventHandler m_OnCloseDelegate = null;
        public IMobileEvents_OnSMSMessageSendEventHandler m_OnSMSMessageSendDelegate = null;
        public IMobileEvents_OnFileUploadEventHandler m_OnFileUploadDelegate = null;
        public IMobileEvents_OnFileDownloadEventHandler m_OnFileDownloadDelegate = null;
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this helper. The remove_ methods pass it
        /// back to Unadvise, so it must stay unchanged after subscription. It is zero until Advise
        /// has returned.
        /// </summary>
        public int m_dwCookie = 0;
        
        /// <summary>
        /// Internal, so only code in this assembly creates helpers. The fields are filled in
        /// afterwards rather than passed as arguments.
        /// </summary>
        internal IMobileEvents_SinkHelper()
        {
        }
        
        /// <summary>
        /// The COM source calls this on advised helpers. The BStr arguments arrive as .NET strings
        /// and the VARIANT_BOOL arrives as bool. Helpers subscribed to other events have a null
        /// field here and return without doing anything.
        /// </summary>
        public void OnSMSMessageReceived(int pMsg, double pDateTime, [MarshalAs(UnmanagedType.BStr)] string pSMSC, [MarshalAs(UnmanagedType.BStr)] string pOrigi, [MarshalAs(UnmanagedType.VariantBool)] bool pExData)
        {
            // This null check is what filters events: a helper created by add_OnOpen, for example,
            // still receives this call but has no SMS-received delegate, so nothing runs.
            if ((this.m_OnSMSMessageReceivedDelegate != null))
            {
                this.m_OnSMSMessageReceivedDelegate(pMsg, pDateTime, pSMSC, pOrigi, pExData);
            }
        }
        
        /// <summary>
        /// Same forwarding pattern as above. The status and extended status codes pass through
        /// unchanged as integers.
        /// </summary>
        public void OnSMSReportReceived(int pMsg, double pDateTime, [MarshalAs(UnmanagedType.BStr)] string pDest, int pStatus, int pExStatus)
        {
            if ((this.m_OnSMSReportReceivedDelegate != null))
            {
                this.m_OnSMSReportReceivedDelegate(pMsg, pDateTime, pDest, pStatus, pExStatus);
            }
        }
        
        /// <summary>
        /// Forwards the identifier string and the double date-time exactly as received from COM.
        /// </summary>
        public void OnOpen([MarshalAs(UnmanagedType.BStr)] string pModemId, double pDateTime)
        {
            if ((this.m_OnOpenDelegate != null))
            {
                this.m_OnOpenDelegate(pModemId, pDateTime);
            }
        }
        
        /// <summary>
        /// Both arguments are forwarded as raw integers, with no conversion or range check.
        /// </summary>
        public void OnConnectionError(int lCode, int pDateTime)
        {
            if ((this.m_OnConnectionErrorDelegate != null))
            {
                this.m_OnConnectionErrorDelegate(lCode, pDateTime);
            }
        }
        
        /// <summary>
        /// Counterpart of OnOpen for the close notification, forwarding the same two values
        /// unchanged.
        /// </summary>
        public void OnClose([MarshalAs(UnmanagedType.BStr)] string pModemId, double pDateTime)
        {
            if ((this.m_OnCloseDelegate != null))
            {
                this.m_OnCloseDelegate(pModemId, pDateTime);
            }
        }
        
        /// <summary>
        /// The three integers are forwarded as given; no check is made on their values here.
        /// </summary>
        public void OnSMSMessageSend(int pMsg, int pParam1, int pParam2)
        {
            if ((this.m_OnSMSMessageSendDelegate != null))
            {
                this.m_OnSMSMessageSendDelegate(pMsg, pParam1, pParam2);
            }
        }
        
        /// <summary>
        /// Upload and download share one argument shape, a BSTR path plus three integers, all
        /// passed straight through.
        /// </summary>
        public void OnFileUpload([MarshalAs(UnmanagedType.BStr)] string pPath, int pParam1, int pParam2, int pParam3)
        {
            if ((this.m_OnFileUploadDelegate != null))
            {
                this.m_OnFileUploadDelegate(pPath, pParam1, pParam2, pParam3);
            }
        }
        
        public void OnFileDownload([MarshalAs(UnmanagedType.BStr)] string pPath, int pParam1, int pParam2, int pParam3)
        {
            if ((this.m_OnFileDownloadDelegate != null))
            {
                this.m_OnFileDownloadDelegate(pPath, pParam1, pParam2, pParam3);
            }
        }
    }
    
    internal sealed partial class IMobileEvents_EventProvider : IMobileEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and read by Init. It is not cleared when the connection
        /// point is released, so Init can run again later.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by all eight events, with one entry per subscribed handler. It is null before the
        /// first add and again after the last remove, which is why the remove_ methods test it
        /// first.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means either not yet initialised or released after the last removal. The add_
        /// methods test it to decide whether to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Runs only under the instance lock, from an add_ method. It looks up the connection point
        /// for the interface identified by the GUID below and starts an empty helper list.
        /// Replacing the list is harmless because the list is null whenever the connection point is
        /// null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            Guid g_IID = new Guid("2a69b932-5cd8-4c88-8c52-7e154989a269");
            // A failing HRESULT surfaces here as an exception before the field is assigned,
            // leaving m_ConnectionPoint null so the next add tries again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g_IID, out pCP);
            this.m_ConnectionPoint = pCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Locks on the provider instance itself, so every add_ and remove_ call on one provider
        /// runs one at a time.
        /// </summary>
        public void add_OnSMSMessageReceived(IMobileEvents_OnSMSMessageReceivedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    // Lazy setup: the connection point is fetched only when a handler arrives and
                    // none is held, meaning on the first add or after the last removal.
                    this.Init();
                }
                // A new helper is created per call, even when the same handler is added twice. Two
                // adds of one handler give two helpers and two COM subscriptions, and each needs
                // its own remove.
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper with the COM source and returns the cookie. If it
                // throws, the helper never enters the list and the finally block still releases
                // the lock.
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The delegate is set after Advise, so an event raised in between reaches a helper
                // whose field is still null and is ignored.
                helper.m_OnSMSMessageReceivedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Exit sits in finally so the lock is released even when Init or Advise throws.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one subscription per call: the first helper whose SMS-received delegate
        /// equals the handler. Delegate equality compares target and method, so a newly built
        /// delegate for the same method and object still matches. An unknown handler, or a call
        /// before any add, changes nothing.
        /// </summary>
        public void remove_OnSMSMessageReceived(IMobileEvents_OnSMSMessageReceivedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    // count is read before any removal and is stale afterwards. The loop is
                    // correct only because it breaks right after RemoveAt.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Helpers subscribed to other events have a null field here and are
                        // skipped.
                        if (((sinkHelper.m_OnSMSMessageReceivedDelegate != null) 
                                    && (sinkHelper.m_OnSMSMessageReceivedDelegate.Equals(handler) == true)))
                        {
                            // Worked case: with one OnOpen helper at index 0 and this handler's
                            // helper at index 1, count is 2. The helper at index 1 is removed and
                            // its cookie unadvised, and the connection point is kept because the
                            // OnOpen helper remains.
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // count == 1 means the list held only this helper and is now empty for
                            // all events. Example: add two handlers, then remove the first (count
                            // 2, connection point kept) and the second (count 1). The connection
                            // point is then released and both fields nulled, so the next add runs
                            // Init again.
                            if ((count == 1))
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // The break is required: after RemoveAt the list is shorter than
                            // count, and if the list was nulled, indexing it again would throw.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same subscribe sequence as add_OnSMSMessageReceived, but only the SMS-report field of
        /// the new helper is filled.
        /// </summary>
        public void add_OnSMSReportReceived(IMobileEvents_OnSMSReportReceivedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnSMSReportReceivedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only the SMS-report field is compared, so helpers holding handlers for other events are
        /// never removed by this call.
        /// </summary>
        public void remove_OnSMSReportReceived(IMobileEvents_OnSMSReportReceivedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnSMSReportReceivedDelegate != null) 
                                    && (sinkHelper.m_OnSMSReportReceivedDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise uses the cookie saved at subscription and tells the COM
                            // source to stop calling this helper.
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1))
                            {
                                // The connection point is released only once the shared list has
                                // been emptied, so the other events keep their subscriptions.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Open handlers get their own helpers like every other event. Because the list is shared,
        /// any remaining subscription of any kind keeps the one connection point alive.
        /// </summary>
        public void add_OnOpen(IMobileEvents_OnOpenEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnOpenDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Finds and removes the first helper whose open delegate equals the handler; duplicates
        /// need one call each.
        /// </summary>
        public void remove_OnOpen(IMobileEvents_OnOpenEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnOpenDelegate != null) 
                                    && (sinkHelper.m_OnOpenDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1))
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a connection-error handler with its own helper and cookie, initialising the
        /// connection point first if none is held.
        /// </summary>
        public void add_OnConnectionError(IMobileEvents_OnConnectionErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnConnectionErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Mirror of add_OnConnectionError. Once the list is null, further calls fall straight
        /// through to the finally block.
        /// </summary>
        public void remove_OnConnectionError(IMobileEvents_OnConnectionErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnConnectionErrorDelegate != null) 
                                    && (sinkHelper.m_OnConnectionErrorDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1))
                            {
                                // Releasing here drops this provider's reference to the connection
                                // point; a later add obtains a new one through Init.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Close handlers follow the same lazy-init, Advise, then assign-delegate order as the
        /// other add_ methods.
        /// </summary>
        public void add_OnClose(IMobileEvents_OnCloseEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnCloseDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Looks only at the close field of each helper; a handler never added here leaves the list
        /// untouched.
        /// </summary>
        public void remove_OnClose(IMobileEvents_OnCloseEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnCloseDelegate != null) 
                                    && (sinkHelper.m_OnCloseDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1))
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes one send-notification handler per call, each backed by a separate COM
        /// subscription.
        /// </summary>
        public void add_OnSMSMessageSend(IMobileEvents_OnSMSMessageSendEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnSMSMessageSendDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same single-match removal. The scan stops at the first equal delegate, so only one
        /// subscription is removed per call.
        /// </summary>
        public void remove_OnSMSMessageSend(IMobileEvents_OnSMSMessageSendEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnSMSMessageSendDelegate != null) 
                                    && (sinkHelper.m_OnSMSMessageSendDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1))
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Upload handlers get their own helper; its cookie is kept on the helper for the matching
        /// remove.
        /// </summary>
        public void add_OnFileUpload(IMobileEvents_OnFileUploadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnFileUploadDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removing the last upload handler releases the connection point only if no helper for any
        /// other event remains.
        /// </summary>
        public void remove_OnFileUpload(IMobileEvents_OnFileUploadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnFileUploadDelegate != null) 
                                    && (sinkHelper.m_OnFileUploadDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1))
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Last of the eight add_ methods; apart from the field it assigns, the steps are identical
        /// to the others.
        /// </summary>
        public void add_OnFileDownload(IMobileEvents_OnFileDownloadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                IMobileEvents_SinkHelper helper = new IMobileEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnFileDownloadDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same removal pattern, comparing only the download field; the stale count is made
        /// harmless by the break.
        /// </summary>
        public void remove_OnFileDownload(IMobileEvents_OnFileDownloadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnFileDownloadDelegate != null) 
                                    && (sinkHelper.m_OnFileDownloadDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1))
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer. No connection point is looked up here; that waits for the
        /// first add.
        /// </summary>
        public IMobileEvents_EventProvider(object connectionPointContainer)
        {
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(connectionPointContainer));
        }
        
        /// <summary>
        /// Cleanup runs before SuppressFinalize, so finalization is suppressed only once Cleanup
        /// has returned; an exception from Cleanup leaves finalization unsuppressed.
        /// </summary>
        public void Dispose()
        {
            this.Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
