/*
 * Checks that handlers added through IMobileEvents_EventProvider get the values the phone manager
 * raises. It also checks that adding the same delegate twice means two calls, that removing one of
 * two handlers stops only that one, and that removing a handler never added changes nothing. Each
 * test records calls as strings in a list and compares the whole list.
 */
namespace OxygenTests
{
    using System.Collections.Generic;
    using Oxygen;
    using Oxygen.PhoneManager;
    using Xunit;

    public class EventProviderTests
    {
        /// <summary>
        /// xUnit builds a new class instance for each test, so the phone manager and the list start
        /// fresh every time.
        /// </summary>
        private readonly MobileComponent phoneManager = new MobileComponent();
        private readonly List<string> calls = new List<string>();

        private void OnOpenA(string pModemId, double pDateTime) { calls.Add("A " + pModemId); }
        private void OnOpenB(string pModemId, double pDateTime) { calls.Add("B " + pModemId); }

        [Fact]
        public void AddedHandlerReceivesTheEventsValues()
        {
            using (IMobileEvents_EventProvider provider = new IMobileEvents_EventProvider(phoneManager))
            {
                IMobileEvents_Event events = provider;
                events.OnSMSMessageReceived += (pMsg, pDateTime, pSMSC, pOrigi, pExData) =>
                    calls.Add(string.Join("|", pMsg, pDateTime, pSMSC, pOrigi, pExData));

                // The double 45413 has no fraction, so string.Join writes it as 45413, and the
                // bool is written as True.
                phoneManager.RaiseSMSMessageReceived(7, 45413, "+4790002100", "+4791234567", true);

                Assert.Equal(new[] { "7|45413|+4790002100|+4791234567|True" }, calls);
            }
        }

        [Fact]
        public void HandlerAddedTwiceIsCalledTwice()
        {
            using (IMobileEvents_EventProvider provider = new IMobileEvents_EventProvider(phoneManager))
            {
                IMobileEvents_Event events = provider;
                events.OnOpen += OnOpenA;
                // The second add of the same method is not merged with the first, so the expected
                // list holds two entries.
                events.OnOpen += OnOpenA;

                phoneManager.RaiseOpen("COM3", 0);

                Assert.Equal(new[] { "A COM3", "A COM3" }, calls);
            }
        }

        [Fact]
        public void RemovingOneOfTwoHandlersStopsOnlyThatOne()
        {
            using (IMobileEvents_EventProvider provider = new IMobileEvents_EventProvider(phoneManager))
            {
                IMobileEvents_Event events = provider;
                events.OnOpen += OnOpenA;
                events.OnOpen += OnOpenB;

                // Delegates made from the same method and target are equal, so this removes the
                // OnOpenA subscription even though a new delegate object is passed.
                events.OnOpen -= OnOpenA;
                phoneManager.RaiseOpen("COM3", 0);

                Assert.Equal(new[] { "B COM3" }, calls);
            }
        }

        [Fact]
        public void RemovingAnUnknownHandlerChangesNothing()
        {
            using (IMobileEvents_EventProvider provider = new IMobileEvents_EventProvider(phoneManager))
            {
                IMobileEvents_Event events = provider;
                events.OnOpen += OnOpenA;

                // OnOpenB was never added, so this removal must neither throw nor detach OnOpenA.
                events.OnOpen -= OnOpenB;
                phoneManager.RaiseOpen("COM3", 0);

                Assert.Equal(new[] { "A COM3" }, calls);
            }
        }
    }
}
