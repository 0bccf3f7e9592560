/*
 * Tests DBGridEvents_EventProvider against a fake control that plays both connection-point
 * container and connection point. Subscribing to an event should look up the DBGridEvents
 * interface and advise a sink. A call on that sink should reach the handler, with its ref changes
 * visible to the caller. Unsubscribing should unadvise that sink, and a sink should ignore events
 * that have no handler.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using MSDBGrid;
using Xunit;

public class DBGridEventsTests
{
    /// <summary>The control's side of the connection: keeps whatever sinks are advised.</summary>
    class Control : IConnectionPointContainer, IConnectionPoint
    {
        /// <summary>
        /// Holds the interface id from the most recent FindConnectionPoint call.
        /// </summary>
        public Guid Asked;
        public readonly Dictionary<int, DBGridEvents> Sinks = new Dictionary<int, DBGridEvents>();
        /// <summary>
        /// Cookies start at 101 and count up, so each Advise gets a distinct key that Unadvise
        /// later removes.
        /// </summary>
        int next = 100;
        /// <summary>
        /// Any requested id yields this same object as the connection point.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Asked = riid; ppCP = this; }
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++next; Sinks.Add(pdwCookie, (DBGridEvents)pUnkSink); }
        public void Unadvise(int dwCookie) { Sinks.Remove(dwCookie); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotImplementedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotImplementedException();
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotImplementedException();
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotImplementedException();
    }

    [Fact]
    public void AHandlerIsAdvisedReachedWithItsArgumentsAndUnadvised()
    {
        var control = new Control();
        DBGridEvents_Event grid = new DBGridEvents_EventProvider(control);
        short seenCol = 0;
        DBGridEvents_BeforeColUpdateEventHandler handler = (short col, ref object old, ref short cancel) => { seenCol = col; old = "kept"; cancel = 1; };
        grid.BeforeColUpdate += handler;
        grid.Click += () => { };

        Assert.Equal(typeof(DBGridEvents).GUID, control.Asked);
        // Two different events each advised their own sink.
        Assert.Equal(2, control.Sinks.Count);
        object oldValue = "new";
        short cancelled = 0;
        // Both sinks get the call; the Click-only sink is expected to do nothing, so only the
        // handler changes the ref values.
        foreach (var sink in control.Sinks.Values)
            sink.BeforeColUpdate(4, ref oldValue, ref cancelled);
        Assert.Equal(4, seenCol);
        Assert.Equal("kept", oldValue);
        Assert.Equal(1, cancelled);

        grid.BeforeColUpdate -= handler;
        // Removing the only BeforeColUpdate handler unadvises its sink and leaves the Click sink.
        Assert.Single(control.Sinks);
    }

    [Fact]
    public void AnEmptySlotDoesNothing()
    {
        var control = new Control();
        DBGridEvents_Event grid = new DBGridEvents_EventProvider(control);
        grid.Click += () => { };
        var sink = Assert.Single(control.Sinks.Values);
        short response = 3;
        // No Error handler is attached, so response should stay 3 and neither call should throw.
        sink.Error(1, ref response);
        sink.OnAddNew();
        Assert.Equal(3, response);
    }
}
