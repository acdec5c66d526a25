/*
 * Lets managed code subscribe to the phone manager's events through IMobileEvents_Event, and tears
 * down the subscriptions when the provider is finalized. The explicit accessors pass each handler
 * to the provider's add_ and remove_ methods. Cleanup walks the sink helpers held in
 * m_aEventSinkHelpers and unadvises each one by the cookie it holds. It then drops the connection
 * point, all while holding a lock on the provider itself.
 */
namespace Oxygen
{
    using System;
    using System.Runtime.InteropServices;

    internal sealed partial class IMobileEvents_EventProvider
    {
        // IMobileEvents_Event's events, each handed to the provider's add_ and remove_ method.
        event IMobileEvents_OnSMSMessageReceivedEventHandler IMobileEvents_Event.OnSMSMessageReceived
        {
            // Because the interface is implemented explicitly, these events stay off the class's
            // public surface. Callers reach them by treating the provider as IMobileEvents_Event.
            add { this.add_OnSMSMessageReceived(value); }
            remove { this.remove_OnSMSMessageReceived(value); }
        }

        event IMobileEvents_OnSMSReportReceivedEventHandler IMobileEvents_Event.OnSMSReportReceived
        {
            add { this.add_OnSMSReportReceived(value); }
            remove { this.remove_OnSMSReportReceived(value); }
        }

        event IMobileEvents_OnOpenEventHandler IMobileEvents_Event.OnOpen
        {
            add { this.add_OnOpen(value); }
            remove { this.remove_OnOpen(value); }
        }

        event IMobileEvents_OnConnectionErrorEventHandler IMobileEvents_Event.OnConnectionError
        {
            add { this.add_OnConnectionError(value); }
            remove { this.remove_OnConnectionError(value); }
        }

        event IMobileEvents_OnCloseEventHandler IMobileEvents_Event.OnClose
        {
            add { this.add_OnClose(value); }
            remove { this.remove_OnClose(value); }
        }

        event IMobileEvents_OnSMSMessageSendEventHandler IMobileEvents_Event.OnSMSMessageSend
        {
            add { this.add_OnSMSMessageSend(value); }
            remove { this.remove_OnSMSMessageSend(value); }
        }

        event IMobileEvents_OnFileUploadEventHandler IMobileEvents_Event.OnFileUpload
        {
            add { this.add_OnFileUpload(value); }
            remove { this.remove_OnFileUpload(value); }
        }

        event IMobileEvents_OnFileDownloadEventHandler IMobileEvents_Event.OnFileDownload
        {
            add { this.add_OnFileDownload(value); }
            remove { this.remove_OnFileDownload(value); }
        }

        /// <summary>
        /// Unadvises every helper and lets go of the connection point, leaving both fields null as
        /// before the first add. Only a COM connection point is released: a managed one has no
        /// reference count to drop.
        /// </summary>
        private void Cleanup()
        {
            // The lock is taken on the provider instance, so other code locking the same object
            // waits while helpers are unadvised.
            System.Threading.Monitor.Enter(this);
            try
            {
                // With no connection point there is nothing to release. A second Cleanup, or one
                // on a provider that never had a handler, does nothing.
                if ((this.m_ConnectionPoint != null))
                {
                    // Count is read once before the loop, since the list is not changed inside it.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        IMobileEvents_SinkHelper sinkHelper = ((IMobileEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // If an Unadvise throws, the loop stops and both fields keep their values.
                        // The finally block still releases the lock.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    if (Marshal.IsComObject(this.m_ConnectionPoint))
                    {
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    }
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The finalizer runs Cleanup on the garbage collector's thread, at a time the collector
        /// chooses.
        /// </summary>
        ~IMobileEvents_EventProvider()
        {
            this.Cleanup();
        }
    }
}
