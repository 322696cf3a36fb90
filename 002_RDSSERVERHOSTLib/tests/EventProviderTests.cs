/*
 * Checks the event providers without Windows, using FakeComObject as both the connection point
 * container and its only connection point. The fake records which interface was requested, keeps
 * the advised sinks by cookie, and lists unadvised cookies in order. Provider<T> creates the
 * provider class the way the runtime does. Each test then adds or removes handlers, fires sinks
 * directly as the COM server would, and checks the cookies and handler calls.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using RDSSERVERHOSTLib;
using Xunit;

/// <summary>
/// The event providers' rules, run on a fake COM object with one connection point.
/// </summary>
public class EventProviderTests
{
    /// <summary>
    /// A connection point container with one connection point that keeps the advised sinks.
    /// </summary>
    private class FakeComObject : IConnectionPointContainer, IConnectionPoint
    {
        /// <summary>
        /// Sinks are keyed by cookie, and Unadvised keeps the order of removal.
        /// </summary>
        public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
        public readonly List<int> Unadvised = new List<int>();
        public Guid FoundInterface;
        /// <summary>
        /// Advise pre-increments from 100, so the first sink gets cookie 101 and the second gets
        /// 102; the assertions rely on these numbers.
        /// </summary>
        private int lastCookie = 100;

        /// <summary>
        /// The IID is recorded here and stays Guid.Empty until a provider looks up a connection
        /// point.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { FoundInterface = riid; ppCP = this; }
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++lastCookie; Sinks.Add(pdwCookie, pUnkSink); }
        public void Unadvise(int dwCookie) { Sinks.Remove(dwCookie); Unadvised.Add(dwCookie); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotSupportedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }

    /// <summary>
    /// Creates the provider the way the COM runtime does: the one the event interface names.
    /// </summary>
    private static T Provider<T>(FakeComObject com)
    {
        // Single fails the test if the attribute is missing.
        var attribute = (ComEventInterfaceAttribute)typeof(T).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false).Single();
        // The provider's constructor takes the COM object as its only argument.
        return (T)Activator.CreateInstance(attribute.EventProvider, com);
    }

    [Fact]
    public void EachAddAdvisesItsOwnSinkThatCallsOnlyItsHandler()
    {
        var com = new FakeComObject();
        var events = Provider<_ISAFRemoteDesktopSessionEvents_Event>(com);
        var calls = new List<string>();
        events.add_ClientConnected(() => calls.Add("first"));
        events.add_ClientConnected(() => calls.Add("second"));
        Assert.Equal(typeof(_ISAFRemoteDesktopSessionEvents).GUID, com.FoundInterface);
        // Two adds of one event give two sinks, with cookies 101 and 102.
        Assert.Equal(new[] { 101, 102 }, com.Sinks.Keys.ToArray());
        ((_ISAFRemoteDesktopSessionEvents)com.Sinks[102]).ClientConnected();
        // Firing sink 102 runs only the handler that was added second.
        Assert.Equal(new[] { "second" }, calls);
    }

    [Fact]
    public void ConnectSinkIgnoresDisconnectEvents()
    {
        var com = new FakeComObject();
        var events = Provider<_ISAFRemoteDesktopSessionEvents_Event>(com);
        var calls = new List<string>();
        events.add_ClientConnected(() => calls.Add("connected"));
        events.add_ClientDisconnected(() => calls.Add("disconnected"));
        foreach (_ISAFRemoteDesktopSessionEvents sink in com.Sinks.Values)
        {
            // Both sinks get ClientDisconnected, but the sink advised for ClientConnected calls
            // nothing.
            sink.ClientDisconnected();
        }
        Assert.Equal(new[] { "disconnected" }, calls);
    }

    [Fact]
    public void RemoveUnadvisesTheFirstMatchingSinkOnly()
    {
        var com = new FakeComObject();
        var events = Provider<_ISAFRemoteDesktopSessionEvents_Event>(com);
        _ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler twice = () => { };
        events.add_ClientConnected(twice);
        events.add_ClientConnected(twice);
        events.add_ClientDisconnected(() => { });
        // The delegate added twice has sinks 101 and 102; this removes 101 only.
        events.remove_ClientConnected(twice);
        Assert.Equal(new[] { 101 }, com.Unadvised);
        // These lambdas were never added, so no sink matches and nothing is unadvised; 103 stays
        // as the disconnect sink.
        events.remove_ClientConnected(() => { });
        events.remove_ClientDisconnected(() => { });
        Assert.Equal(new[] { 101 }, com.Unadvised);
        Assert.Equal(new[] { 102, 103 }, com.Sinks.Keys.ToArray());
    }

    [Fact]
    public void RemoveBeforeAnyAddChangesNothing()
    {
        var com = new FakeComObject();
        var events = Provider<_ISAFRemoteDesktopDataChannelEvents_Event>(com);
        // On a fresh provider no connection point is looked up, so FoundInterface stays empty.
        events.remove_ChannelDataReady(name => { });
        Assert.Empty(com.Unadvised);
        Assert.Equal(Guid.Empty, com.FoundInterface);
    }

    [Fact]
    public void ChannelSinkPassesTheChannelName()
    {
        var com = new FakeComObject();
        var events = Provider<_ISAFRemoteDesktopDataChannelEvents_Event>(com);
        var names = new List<string>();
        events.add_ChannelDataReady(names.Add);
        // The channel provider asks for the channel event interface, not the session one.
        Assert.Equal(typeof(_ISAFRemoteDesktopDataChannelEvents).GUID, com.FoundInterface);
        ((_ISAFRemoteDesktopDataChannelEvents)com.Sinks[101]).ChannelDataReady("chat");
        Assert.Equal(new[] { "chat" }, names);
    }

    [Fact]
    public void DisposeUnadvisesEverySinkLeftWithoutThrowing()
    {
        var com = new FakeComObject();
        var session = Provider<_ISAFRemoteDesktopSessionEvents_Event>(com);
        session.add_ClientConnected(() => { });
        session.add_ClientDisconnected(() => { });
        ((IDisposable)session).Dispose();
        // Unadvised in advise order; ReleaseComObject fails on the fake object inside Finalize's
        // catch, so Dispose still returns.
        Assert.Equal(new[] { 101, 102 }, com.Unadvised);

        var channel = new FakeComObject();
        var channelEvents = Provider<_ISAFRemoteDesktopDataChannelEvents_Event>(channel);
        channelEvents.add_ChannelDataReady(name => { });
        ((IDisposable)channelEvents).Dispose();
        // Every channel sink is removed once Dispose returns.
        Assert.Empty(channel.Sinks);
    }
}
