/*
 * Checks that the event provider named on IAcadObjectEvents_Event's ComEventInterface attribute
 * connects a Modified handler to a host object's events and disconnects it again. HostObject
 * stands in for the COM server: it acts as both the connection point container and the connection
 * point for IAcadObjectEvents, and it keeps the advised sinks in a public dictionary. Because the
 * sinks are exposed, the test can find the one sink, call Modified on it as the host would, and
 * then check that removing the handler left no sink behind.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using AecXBase;
using AXDBLib;
using Xunit;

namespace AecXBaseTests
{
    public class ModifiedEventTests
    {
        // A host object as its COM server shows it: its IAcadObjectEvents connection point keeps
        // the advised sinks by cookie.
        private sealed class HostObject : AcadObject, IConnectionPointContainer, IConnectionPoint
        {
            public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
            private int lastCookie;

            public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
            {
                // Only the IAcadObjectEvents interface id is answered; any other id throws, so the
                // provider must ask for exactly that interface to connect.
                if (riid != typeof(IAcadObjectEvents).GUID)
                    throw new COMException("No such connection point.", unchecked((int)0x80040200));
                ppCP = this;
            }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                // Cookies count up from 1, so each Advise gets a new key and Add never meets a
                // duplicate; Unadvise with an unknown cookie just does nothing.
                Sinks.Add(pdwCookie = ++lastCookie, pUnkSink);
            }

            public void Unadvise(int dwCookie)
            {
                Sinks.Remove(dwCookie);
            }

            /// <summary>
            /// The test passes only if the provider never calls these members, since they throw.
            /// </summary>
            public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
            public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
            public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
        }

        [Fact]
        public void AddedHandlerReceivesModifiedAndRemovedHandlerLeavesNoSink()
        {
            HostObject host = new HostObject();
            // The runtime creates the provider that the event interface names, for the COM object.
            Type providerType = typeof(IAcadObjectEvents_Event).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider;
            IAcadObjectEvents_Event events = (IAcadObjectEvents_Event)Activator.CreateInstance(providerType, host);
            AcadObject received = null;
            IAcadObjectEvents_ModifiedEventHandler handler = o => received = o;

            events.Modified += handler;
            ((IAcadObjectEvents)host.Sinks.Values.Single()).Modified(host);

            Assert.Same(host, received);
            events.Modified -= handler;
            // Removing the handler has to unadvise with the cookie it was given, which leaves no
            // sink.
            Assert.Empty(host.Sinks);
        }
    }
}
