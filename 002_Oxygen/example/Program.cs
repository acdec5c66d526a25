/*
 * Wires an open handler and a message handler to a phone manager through an event provider, raises
 * both events, then removes the open handler and raises both again, so only the message handler
 * prints the second time.
 */
namespace OxygenExample
{
    using System;
    using Oxygen;
    using Oxygen.PhoneManager;

    /// <summary>
    /// Connects two handlers to the phone manager's events, has the phone manager (its stand-in)
    /// raise them, and removes one handler again.
    /// </summary>
    internal static class Program
    {
        private static void Main()
        {
            MobileComponent phoneManager = new MobileComponent();
            using (IMobileEvents_EventProvider provider = new IMobileEvents_EventProvider(phoneManager))
            {
                // The provider implements the events explicitly, so they can only be reached
                // through this interface-typed variable.
                IMobileEvents_Event events = provider;
                // Times arrive as OLE Automation dates in a double, and FromOADate converts them
                // back to a DateTime for printing.
                IMobileEvents_OnOpenEventHandler onOpen = (modemId, dateTime) =>
                    Console.WriteLine("OnOpen: modem {0} at {1}", modemId, DateTime.FromOADate(dateTime));
                IMobileEvents_OnSMSMessageReceivedEventHandler onReceived = (msg, dateTime, smsc, origin, exData) =>
                    Console.WriteLine("OnSMSMessageReceived: message {0} from {1} via {2} at {3}, extra data {4}", msg, origin, smsc, DateTime.FromOADate(dateTime), exData);
                events.OnOpen += onOpen;
                events.OnSMSMessageReceived += onReceived;

                DateTime now = new DateTime(2024, 5, 1, 12, 30, 0);
                phoneManager.RaiseOpen("COM3", now.ToOADate());
                phoneManager.RaiseSMSMessageReceived(7, now.ToOADate(), "+4790002100", "+4791234567", false);

                // Removal needs a delegate equal to the one that was added, and keeping the
                // lambdas in variables provides that.
                events.OnOpen -= onOpen;
                Console.WriteLine("OnOpen handler removed; raising both events again:");
                phoneManager.RaiseOpen("COM3", now.ToOADate());
                phoneManager.RaiseSMSMessageReceived(8, now.ToOADate(), "+4790002100", "+4791234567", true);
            }
        }
    }
}
