/*
 * Tests the event provider for the builder's COM events against a hand-made connection point.
 * Container plays the COM object: it checks the requested interface id, hands out cookies counting
 * up from 41, keeps each sink by cookie, and logs each unadvised cookie. The tests add handlers
 * through _IBuilderEvents_Event, then raise events on the recorded sinks or check which cookies
 * were unadvised.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using NordaNex;
using Xunit;

public class BuilderEventsTests
{
    /// <summary>
    /// The test's own COM object: one connection point that records what is advised and unadvised.
    /// </summary>
    private sealed class Container : IConnectionPointContainer, IConnectionPoint
    {
        public readonly Dictionary<int, _IBuilderEvents> Sinks = new Dictionary<int, _IBuilderEvents>();
        public readonly List<int> Unadvised = new List<int>();
        /// <summary>
        /// Advise pre-increments this, so the first cookie is 41, then 42 and 43; the second test's
        /// expected cookies follow from that.
        /// </summary>
        private int lastCookie = 40;

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            // Fails the test if the provider asks for any connection point other than the builder
            // events'.
            Assert.Equal(typeof(_IBuilderEvents).GUID, riid);
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            Sinks.Add(pdwCookie, (_IBuilderEvents)pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            Unadvised.Add(dwCookie);
            Sinks.Remove(dwCookie);
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
    }

    [Fact]
    public void AddedHandlerIsAdvisedAndItsSinkRaisesOnlyItsOwnEvent()
    {
        var container = new Container();
        _IBuilderEvents_Event provider = new _IBuilderEvents_EventProvider(container);
        var calls = new List<string>();
        provider.OnParserFeedback += (cur, tot) => calls.Add($"feedback {cur}/{tot}");
        provider.OnLayoutFeedback += msg => calls.Add($"layout {msg}");

        // The two handlers, for different events, gave two advised sinks.
        Assert.Equal(2, container.Sinks.Count);
        // Every sink gets all six events, so each handler should fire only through the sink
        // advised for it.
        foreach (var sink in container.Sinks.Values)
        {
            sink.OnBuildStart(null);
            sink.OnError("a.htm", "bad", 1, 2, 0);
            sink.OnSourceStart("a.htm", 1, 1);
            sink.OnParserFeedback(1024, 4096);
            sink.OnLayoutFeedback("Laying out");
            sink.OnSourceDone("a.htm", 1, 1);
        }

        // The feedback sink was advised first, and the expected order has it raised before the
        // layout sink.
        Assert.Equal(new[] { "feedback 1024/4096", "layout Laying out" }, calls);
    }

    [Fact]
    public void DisposeUnadvisesEverySinkStillConnectedByItsCookie()
    {
        var container = new Container();
        var provider = new _IBuilderEvents_EventProvider(container);
        // Kept in a variable so that the -= below removes this same delegate.
        _IBuilderEvents_OnSourceStartEventHandler removed = (file, n, tot) => { };
        ((_IBuilderEvents_Event)provider).OnBuildStart += project => { };
        ((_IBuilderEvents_Event)provider).OnSourceStart += removed;
        ((_IBuilderEvents_Event)provider).OnSourceDone += (file, n, tot) => { };
        ((_IBuilderEvents_Event)provider).OnSourceStart -= removed;
        // The three handlers were advised as 41, 42 and 43; removing the OnSourceStart handler
        // unadvised its cookie 42 at once.
        Assert.Equal(new[] { 42 }, container.Unadvised);

        provider.Dispose();

        // Dispose unadvises the remaining cookies, 41 then 43, in the order they were advised.
        Assert.Equal(new[] { 42, 41, 43 }, container.Unadvised);
        Assert.Empty(container.Sinks);
    }
}
