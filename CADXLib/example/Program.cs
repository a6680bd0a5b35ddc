// StandInControl is a stand-in for the COM CAD viewer control, which is not on this machine:
// it offers the _DCadXEvents connection point and fires events to the sinks advised on it.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using CADXLib;

/// <summary>
/// Serves one connection point for _DCadXEvents: FindConnectionPoint returns this object for that
/// IID and null for any other, and the same object then takes Advise and Unadvise.
/// </summary>
class StandInControl : IConnectionPointContainer, IConnectionPoint
{
    private readonly Dictionary<int, _DCadXEvents> sinks = new Dictionary<int, _DCadXEvents>();
    /// <summary>
    /// Cookies start at 1 and only grow, so a cookie freed by Unadvise is not issued again.
    /// </summary>
    private int lastCookie;

    public int SinkCount { get { return sinks.Count; } }

    public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { ppCP = riid == typeof(_DCadXEvents).GUID ? this : null; }
    public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++lastCookie; sinks.Add(pdwCookie, (_DCadXEvents)pUnkSink); }
    public void Unadvise(int dwCookie) { sinks.Remove(dwCookie); }
    /// <summary>
    /// Iterates a copy so a callback that unadvises a sink does not change the dictionary
    /// mid-enumeration.
    /// </summary>
    public void Fire(Action<_DCadXEvents> raise) { foreach (_DCadXEvents sink in new List<_DCadXEvents>(sinks.Values)) raise(sink); }

    public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
    public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
    public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
    public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
}

static class Program
{
    static void Main()
    {
        StandInControl control = new StandInControl();
        // Disposing at the end of this block unadvises every sink still held, taking the count
        // printed afterwards from 2 to 0.
        using (_DCadXEvents_EventProvider events = new _DCadXEvents_EventProvider(control))
        {
            int dblClicks = 0;
            // Stored so -= can pass the same delegate: removal matches sinks with ==, and a second
            // lambda with the same body would not match.
            _DCadXEvents_DblClickEventHandler onDblClick = () => Console.WriteLine("DblClick received (call {0})", ++dblClicks);
            events.DblClick += onDblClick;
            events.MouseDown += (button, shift, x, y) => Console.WriteLine("MouseDown received: Button={0} Shift={1} x={2} y={3}", button, shift, x, y);
            events.ItemSelected += itemType => Console.WriteLine("ItemSelected received: itemType={0}", itemType);
            Console.WriteLine("Sinks advised: {0}", control.SinkCount);

            control.Fire(sink => sink.DblClick());
            control.Fire(sink => sink.MouseDown(1, 2, 120, 45));
            control.Fire(sink => sink.ItemSelected(7));

            events.DblClick -= onDblClick;
            Console.WriteLine("DblClick handler removed, sinks advised: {0}; firing DblClick again:", control.SinkCount);
            // The sink holding onDblClick has left the control, so the count stays at 1; only the
            // two remaining sinks get this call.
            control.Fire(sink => sink.DblClick());
            Console.WriteLine("DblClick handler called {0} time(s) in all", dblClicks);
        }
        Console.WriteLine("Provider disposed, sinks advised: {0}", control.SinkCount);
    }
}
