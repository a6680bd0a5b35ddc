/*
 * Checks that one MouseDown handler on _DCadXEvents_EventProvider is advised as a sink on an
 * in-memory connection point, receives the arguments of a call made on that sink, and is unadvised
 * again by -=, leaving no sink behind.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using CADXLib;
using Xunit;

public class EventProviderTests
{
    // Stands in for the COM control's _DCadXEvents connection point.
    private sealed class ConnectionPoint : IConnectionPointContainer, IConnectionPoint
    {
        /// <summary>
        /// Public so the test can call the advised sinks directly, as the control would when
        /// raising an event.
        /// </summary>
        public readonly Dictionary<int, _DCadXEvents> Sinks = new Dictionary<int, _DCadXEvents>();

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { ppCP = riid == typeof(_DCadXEvents).GUID ? this : null; }
        /// <summary>
        /// Cookies are Count + 1, so the single sink in this test gets cookie 1.
        /// </summary>
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = Sinks.Count + 1; Sinks.Add(pdwCookie, (_DCadXEvents)pUnkSink); }
        public void Unadvise(int dwCookie) { Sinks.Remove(dwCookie); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
    }

    [Fact]
    public void AddedHandlerReceivesMouseDownAndRemovedHandlerDoesNot()
    {
        ConnectionPoint control = new ConnectionPoint();
        _DCadXEvents_EventProvider events = new _DCadXEvents_EventProvider(control);
        List<string> received = new List<string>();
        // string.Join turns the four arguments into one entry such as 1,2,30,40.
        _DCadXEvents_MouseDownEventHandler handler = (button, shift, x, y) => received.Add(string.Join(",", button, shift, x, y));

        events.MouseDown += handler;
        foreach (_DCadXEvents sink in control.Sinks.Values) sink.MouseDown(1, 2, 30, 40);
        events.MouseDown -= handler;
        // The dictionary is empty now, so this loop makes no call and received keeps its one
        // entry.
        foreach (_DCadXEvents sink in control.Sinks.Values) sink.MouseDown(5, 6, 70, 80);

        Assert.Equal(new[] { "1,2,30,40" }, received);
        Assert.Empty(control.Sinks);
    }
}
