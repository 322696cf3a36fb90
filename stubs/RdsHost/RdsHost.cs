// Stand-in for Windows' Remote Desktop Session Host COM objects (the server host, its sessions, the
// data channel manager and its channels), which exist only on Windows. It implements the interop
// library's own interfaces with what the example calls, and does the COM runtime's part for events:
// an add_ or remove_ call creates the provider named by the event interface's ComEventInterface
// attribute, with this object as its connection point container, and hands the handler on. Other
// members throw NotImplementedException.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using RDSSERVERHOSTLib;

namespace RdsHost
{
    /// <summary>
    /// The one connection point of a stand-in object: keeps the advised sinks by cookie.
    /// </summary>
    public class ConnectionPoint : IConnectionPoint
    {
        private readonly Guid eventInterface;
        private readonly SortedDictionary<int, object> sinks = new SortedDictionary<int, object>();
        private int lastCookie;

        public ConnectionPoint(Type eventInterface)
        {
            this.eventInterface = eventInterface.GUID;
        }

        /// <summary>
        /// The sinks advised so far, in the order they were advised.
        /// </summary>
        public List<T> Sinks<T>()
        {
            lock (sinks)
            {
                List<T> advised = new List<T>();
                foreach (object sink in sinks.Values)
                {
                    advised.Add((T)sink);
                }
                return advised;
            }
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            lock (sinks)
            {
                pdwCookie = ++lastCookie;
                sinks.Add(pdwCookie, pUnkSink);
            }
        }

        public void Unadvise(int dwCookie)
        {
            lock (sinks)
            {
                if (!sinks.Remove(dwCookie))
                {
                    throw new ArgumentException("No sink is advised with cookie " + dwCookie);
                }
            }
        }

        /// <summary>
        /// Hands out this point when asked for its event interface.
        /// </summary>
        public void Find(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != eventInterface)
            {
                throw new ArgumentException("No connection point for " + riid);
            }
            ppCP = this;
        }

        /// <summary>
        /// What the COM runtime does on the first add_ of an event interface T: creates the
        /// provider that T's ComEventInterface attribute names, on the given container.
        /// </summary>
        public static T CreateProvider<T>(object container)
        {
            ComEventInterfaceAttribute attribute = (ComEventInterfaceAttribute)typeof(T).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false)[0];
            return (T)Activator.CreateInstance(attribute.EventProvider, container);
        }

        public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
    }

    public class RemoteDesktopServerHost : SAFRemoteDesktopServerHost
    {
        private RemoteDesktopSession openSession;

        public SAFRemoteDesktopSession CreateRemoteDesktopSession(REMOTE_DESKTOP_SHARING_CLASS SharingClass, int fEnableCallback, int timeOut, string userHelpBlob)
        {
            openSession = new RemoteDesktopSession();
            return openSession;
        }

        public void CloseRemoteDesktopSession(SAFRemoteDesktopSession pRemoteDesktopSession)
        {
            pRemoteDesktopSession.CloseRemoteDesktopSession();
        }

        /// <summary>
        /// Connects the expert to the last session created, unless it is closed; 0 is success.
        /// </summary>
        public int ConnectToExpert(string expertConnectParm, int timeOut)
        {
            if (openSession == null || openSession.Closed)
            {
                throw new InvalidOperationException("No session is open.");
            }
            openSession.Connect();
            return 0;
        }

        public SAFRemoteDesktopSession CreateRemoteDesktopSessionEx(REMOTE_DESKTOP_SHARING_CLASS SharingClass, int fEnableCallback, int timeOut, string userHelpBlob, int tsSessionID, string userSID) { throw new NotImplementedException(); }
        public SAFRemoteDesktopSession OpenRemoteDesktopSession(string parms) { throw new NotImplementedException(); }
    }

    public class RemoteDesktopSession : SAFRemoteDesktopSession, IConnectionPointContainer
    {
        private readonly ConnectionPoint events = new ConnectionPoint(typeof(_ISAFRemoteDesktopSessionEvents));
        private _ISAFRemoteDesktopSessionEvents_Event provider;

        public bool Closed { get; private set; }

        private _ISAFRemoteDesktopSessionEvents_Event Provider
        {
            get { return provider ?? (provider = ConnectionPoint.CreateProvider<_ISAFRemoteDesktopSessionEvents_Event>(this)); }
        }

        internal void Connect()
        {
            foreach (_ISAFRemoteDesktopSessionEvents sink in events.Sinks<_ISAFRemoteDesktopSessionEvents>())
            {
                sink.ClientConnected();
            }
        }

        public void Disconnect()
        {
            foreach (_ISAFRemoteDesktopSessionEvents sink in events.Sinks<_ISAFRemoteDesktopSessionEvents>())
            {
                sink.ClientDisconnected();
            }
        }

        public void CloseRemoteDesktopSession()
        {
            Closed = true;
        }

        public void add_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler) { Provider.add_ClientConnected(handler); }
        public void remove_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler) { Provider.remove_ClientConnected(handler); }
        public void add_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler) { Provider.add_ClientDisconnected(handler); }
        public void remove_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler) { Provider.remove_ClientDisconnected(handler); }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { events.Find(ref riid, out ppCP); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
    }

    public class DataChannelManager : TSRDPServerDataChannelMgr
    {
        private readonly Dictionary<string, DataChannel> channels = new Dictionary<string, DataChannel>();

        /// <summary>
        /// Opens the channel of that name, or hands back the one already open.
        /// </summary>
        public TSRDPServerDataChannel OpenDataChannel(string name)
        {
            DataChannel channel;
            if (!channels.TryGetValue(name, out channel))
            {
                channel = new DataChannel(name);
                channels.Add(name, channel);
            }
            return channel;
        }
    }

    public class DataChannel : TSRDPServerDataChannel, IConnectionPointContainer
    {
        private readonly ConnectionPoint events = new ConnectionPoint(typeof(_ISAFRemoteDesktopDataChannelEvents));
        private readonly Queue<string> received = new Queue<string>();
        private readonly string name;
        private _ISAFRemoteDesktopDataChannelEvents_Event provider;

        public DataChannel(string name)
        {
            this.name = name;
        }

        private _ISAFRemoteDesktopDataChannelEvents_Event Provider
        {
            get { return provider ?? (provider = ConnectionPoint.CreateProvider<_ISAFRemoteDesktopDataChannelEvents_Event>(this)); }
        }

        /// <summary>
        /// Queues the data for ReceiveChannelData and tells every sink that data is ready.
        /// </summary>
        public void SendChannelData(string data)
        {
            lock (received)
            {
                received.Enqueue(data);
            }
            foreach (_ISAFRemoteDesktopDataChannelEvents sink in events.Sinks<_ISAFRemoteDesktopDataChannelEvents>())
            {
                sink.ChannelDataReady(name);
            }
        }

        /// <summary>
        /// The oldest data not yet received, or null when there is none.
        /// </summary>
        public string ReceiveChannelData()
        {
            lock (received)
            {
                return received.Count > 0 ? received.Dequeue() : null;
            }
        }

        public void add_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler) { Provider.add_ChannelDataReady(handler); }
        public void remove_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler) { Provider.remove_ChannelDataReady(handler); }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { events.Find(ref riid, out ppCP); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
    }
}
