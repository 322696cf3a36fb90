/*
 * Declares managed bindings for a COM type library that hosts remote desktop sharing. A server
 * host object creates, opens and closes session objects, and sessions can be closed or
 * disconnected and raise client-connected and client-disconnected events. A channel manager opens
 * named data channels, which send and receive BSTR strings and raise a data-ready event. Calls on
 * the ComImport classes go to the COM object through runtime stubs bound by vtable order or
 * DispId. Events flow back through connection points: an event provider finds the container's
 * connection point for an events interface and Advises one sink helper per subscribed handler, and
 * each sink forwards COM callbacks to its stored delegate. Each provider guards its sink list and
 * connection point by locking on itself, creates them on the first add, and releases them when its
 * last sink is removed.
 */
namespace RDSSERVERHOSTLib
{
    /// <summary>
    /// Dual interface (FDual, default interface type), so callers can bind through the vtable or
    /// through IDispatch. Declaration order fixes the vtable slots and the DispIds must match the
    /// type library, so members must not be reordered or renumbered.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [global::System.Runtime.InteropServices.Guid("9D8C82C9-A89F-42C5-8A52-FE2A77B00E82")]
    [global::System.Runtime.InteropServices.ComImport()]
    public interface ISAFRemoteDesktopSession
    {
        #region Methods
        /// <summary>
        /// InternalCall with no body means the runtime supplies the stub that forwards to the COM
        /// object. Because PreserveSig is absent, a failing HRESULT from the server is raised as an
        /// exception rather than returned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(6)]
        void CloseRemoteDesktopSession();
        
        /// <summary>
        /// DispId 7 is repeated on SAFRemoteDesktopSessionClass.Disconnect; the two declarations
        /// must keep the same number or late-bound calls reach the wrong member.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(7)]
        void Disconnect();
        #endregion
    }

    /// <summary>
    /// Pure dispinterface (InterfaceIsIDispatch): the server raises these events by
    /// IDispatch::Invoke with DispId 1 or 2. _ISAFRemoteDesktopSessionEvents_SinkHelper implements
    /// it. The Guid on this interface is also what the session event provider's Init passes to
    /// FindConnectionPoint, so changing it breaks event subscription.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.Guid("434AD1CF-4054-44A8-933F-C69889CA22D7")]
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.InterfaceType(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ISAFRemoteDesktopSessionEvents
    {
        #region Methods
        /// <summary>
        /// PreserveSig keeps the declared void signature as the literal native one, so the runtime
        /// adds no HRESULT wrapping to this callback.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall | global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
        [global::System.Runtime.InteropServices.DispId(1)]
        void ClientConnected();
        
        /// <summary>
        /// Invoked with DispId 2. Like ClientConnected, it carries no arguments, so a handler
        /// learns only that the event happened.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall | global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
        [global::System.Runtime.InteropServices.DispId(2)]
        void ClientDisconnected();
        #endregion
    }

    /// <summary>
    /// ComVisible(false) keeps the handler delegate types out of COM's view; they live only on the
    /// managed side, stored in sink helper fields.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler();

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler();

    /// <summary>
    /// ComImport with a Guid and FCanCreate means constructing this class creates the COM object by
    /// that class id. ComSourceInterfaces names its event interface as a null-separated list ended
    /// by a double null. ClassInterface None exposes no generated class interface, only the listed
    /// interfaces.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfaces("RDSSERVERHOSTLib._ISAFRemoteDesktopSessionEvents\0\0")]
    [global::System.Runtime.InteropServices.Guid("3D5D6889-14CC-4E28-8464-6B02A26F506D")]
    [global::System.Runtime.InteropServices.ComImport()]
    public class SAFRemoteDesktopSessionClass : ISAFRemoteDesktopSession, SAFRemoteDesktopSession, _ISAFRemoteDesktopSessionEvents_Event
    {
        #region Methods
        /// <summary>
        /// Same DispId as ISAFRemoteDesktopSession.CloseRemoteDesktopSession. This closes the
        /// session from the session object itself, whereas the host's CloseRemoteDesktopSession
        /// takes the session as an argument.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(6)]
        public virtual extern void CloseRemoteDesktopSession();
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(7)]
        public virtual extern void Disconnect();
        
        /// <summary>
        /// Event accessors are written out as plain add_/remove_ externs matching
        /// _ISAFRemoteDesktopSessionEvents_Event. Each add must be paired with a remove using an
        /// equal delegate to end the subscription.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler);
        
        /// <summary>
        /// Takes a delegate equal to the one that was added; a delegate wrapping a different method
        /// or target does not cancel the subscription.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler);
        
        /// <summary>
        /// Accessor for the disconnect event. It has the same pairing rule as add_ClientConnected,
        /// and its handlers are kept apart from connect handlers.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler);
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler);
        #endregion
    }

    /// <summary>
    /// Dual interface with a single member. The returned channel type's members are declared on
    /// ISAFRemoteDesktopDataChannel.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [global::System.Runtime.InteropServices.Guid("8E6E0954-33CE-4945-ACF7-6728D23B2067")]
    [global::System.Runtime.InteropServices.ComImport()]
    public interface ISAFRemoteDesktopChannelMgr
    {
        #region Methods
        /// <summary>
        /// The name crosses as a BSTR. The result comes back as a COM interface pointer, wrapped by
        /// the runtime in a callable wrapper typed TSRDPServerDataChannel.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(1)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        TSRDPServerDataChannel OpenDataChannel([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string name);
        #endregion
    }

    /// <summary>
    /// Dispinterface for channel events, delivered by IDispatch::Invoke. Its Guid is what the data
    /// channel event provider looks up in Init.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.Guid("59AE79BC-9721-42DF-9396-9D98E7F7A396")]
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.InterfaceType(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ISAFRemoteDesktopDataChannelEvents
    {
        #region Methods
        /// <summary>
        /// The channel name is passed with each callback, so one handler attached to several
        /// channels can tell them apart.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall | global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
        [global::System.Runtime.InteropServices.DispId(1)]
        void ChannelDataReady([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string channelName);
        #endregion
    }

    /// <summary>
    /// The delegate's parameter keeps the BStr marshaling attribute of the interface method, so the
    /// channel name arrives as an ordinary managed string.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string channelName);

    /// <summary>
    /// A creatable COM data channel that also sources ChannelDataReady events through the listed
    /// dispinterface. ClassInterface None limits what COM sees to the implemented interfaces.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfaces("RDSSERVERHOSTLib._ISAFRemoteDesktopDataChannelEvents\0\0")]
    [global::System.Runtime.InteropServices.Guid("8C71C09E-3176-4BE6-B294-EA3C41CABB99")]
    [global::System.Runtime.InteropServices.ComImport()]
    public class TSRDPServerDataChannelClass : ISAFRemoteDesktopDataChannel, TSRDPServerDataChannel, _ISAFRemoteDesktopDataChannelEvents_Event
    {
        #region Methods
        /// <summary>
        /// DispId 3 matches ISAFRemoteDesktopDataChannel.SendChannelData. The whole payload crosses
        /// as one BSTR string.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(3)]
        public virtual extern void SendChannelData([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string data);
        
        /// <summary>
        /// The marshaler converts the returned BSTR into a managed string and frees the native
        /// copy, so the caller owns nothing to release.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(4)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ReceiveChannelData();
        
        /// <summary>
        /// Each add pairs with one remove_ChannelDataReady using an equal delegate.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler);
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler);
        #endregion
    }

    /// <summary>
    /// Creatable channel manager. It has no ComSourceInterfaces, so the class itself declares no
    /// events. Besides opening channels, it implements IRDSThreadBridge's notify methods.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.Guid("92550D33-3272-43B6-B536-2DB08C1D569C")]
    [global::System.Runtime.InteropServices.ComImport()]
    public class TSRDPServerDataChannelMgrClass : ISAFRemoteDesktopChannelMgr, TSRDPServerDataChannelMgr, IRDSThreadBridge
    {
        #region Methods
        /// <summary>
        /// DispId 1 matches ISAFRemoteDesktopChannelMgr.OpenDataChannel, so late-bound and
        /// early-bound calls reach the same member.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(1)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern TSRDPServerDataChannel OpenDataChannel([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string name);
        
        /// <summary>
        /// Carries no DispId because IRDSThreadBridge is IUnknown-based and is reached by vtable
        /// slot.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClientConnectedNotify();
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClientDisconnectedNotify();
        
        /// <summary>
        /// The message string crosses as a BSTR, like the channel data.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void DataReadyNotify([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string msg);
        #endregion
    }

    /// <summary>
    /// Dual interface for sending and receiving channel data. DispIds 3 and 4 are shared with
    /// TSRDPServerDataChannelClass and must stay in step with the type library.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [global::System.Runtime.InteropServices.Guid("64976FAE-B108-4095-8E59-5874E00E562A")]
    public interface ISAFRemoteDesktopDataChannel
    {
        #region Methods
        /// <summary>
        /// Fails with an exception when the server returns a failing HRESULT, because the signature
        /// is not PreserveSig.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(3)]
        void SendChannelData([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string data);
        
        /// <summary>
        /// The string is the interface's [out, retval] value; the native HRESULT is consumed by the
        /// runtime stub.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(4)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ReceiveChannelData();
        #endregion
    }

    /// <summary>
    /// COM callback object for channel events. The provider creates one per subscribed handler and
    /// hands it to the connection point's Advise, and the server then calls ChannelDataReady on it.
    /// FHidden hides it from type library browsers. ClassInterface None exposes only the event
    /// interface to COM.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _ISAFRemoteDesktopDataChannelEvents_SinkHelper : _ISAFRemoteDesktopDataChannelEvents
    {
        #region Fields
        /// <summary>
        /// Set by the provider only after Advise succeeds, so it is null for any callback that
        /// arrives before then.
        /// </summary>
        public _ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler m_ChannelDataReadyDelegate;
        /// <summary>
        /// Cookie returned by Advise. It is the only handle Unadvise accepts, so it must be kept
        /// until the subscription is removed.
        /// </summary>
        public int m_dwCookie;
        #endregion
        
        #region Methods
        /// <summary>
        /// The null check matters because the server may call in after Advise but before the
        /// provider stores the delegate; such early calls are dropped instead of throwing.
        /// </summary>
        public void ChannelDataReady(string channelName)
        {
            if (this.m_ChannelDataReadyDelegate != null)
            {
                this.m_ChannelDataReadyDelegate(channelName);
            }
        }
        
        /// <summary>
        /// Internal, so only this assembly creates sinks. It explicitly sets the same zero and null
        /// values a new object already has.
        /// </summary>
        internal _ISAFRemoteDesktopDataChannelEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChannelDataReadyDelegate = null;
        }
        #endregion
    }

    internal sealed partial class _ISAFRemoteDesktopDataChannelEvents_EventProvider : _ISAFRemoteDesktopDataChannelEvents_Event, global::System.IDisposable
    {
        #region Fields
        /// <summary>
        /// Cast from the constructor argument. It is used only in Init, to look up the channel
        /// event connection point.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per active subscription. It is null before the first add and after
        /// the last removal, which is why remove checks it for null.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// A null value doubles as the "not initialised" flag that add tests before calling Init.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        #endregion
        
        #region Methods
        /// <summary>
        /// Looks up the connection point by the Guid attribute on
        /// _ISAFRemoteDesktopDataChannelEvents. The list is created only after the lookup returns,
        /// so a failing lookup leaves both fields unset and the next add tries Init again.
        /// </summary>
        private void Init()
        {
            global::System.Guid g = typeof(_ISAFRemoteDesktopDataChannelEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out this.m_ConnectionPoint);
            this.m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Runs under a lock on this provider, so concurrent adds and removes cannot interleave
        /// list and connection point changes. Every call advises a new sink, even for a delegate
        /// already added: adding the same handler twice gives two subscriptions, and the handler
        /// runs twice per event.
        /// </summary>
        public void add_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _ISAFRemoteDesktopDataChannelEvents_SinkHelper sinkHelper = new _ISAFRemoteDesktopDataChannelEvents_SinkHelper();
                // Advise writes the cookie straight into the helper's field. If Advise throws, the
                // helper is never added to the list, and the finally block still releases the
                // lock.
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ChannelDataReadyDelegate = handler;
                // Keeping the helper in the list lets remove find its cookie later.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Does nothing when no sinks exist. Otherwise it finds the first helper whose delegate
        /// Equals the handler. Delegate equality compares target and method, so a newly built
        /// delegate for the same method and object matches.
        /// </summary>
        public void remove_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    // The count is read before any removal. The loop breaks right after RemoveAt,
                    // so it never reads the shifted indexes.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < cnt); index = (index + 1))
                    {
                        _ISAFRemoteDesktopDataChannelEvents_SinkHelper sinkHelper = ((_ISAFRemoteDesktopDataChannelEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_ChannelDataReadyDelegate != null) 
                                    && sinkHelper.m_ChannelDataReadyDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise with the stored cookie stops the server calling this
                            // helper. It happens after the list removal, still inside the lock.
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // A count of 1 means the helper just removed was the only one. For
                            // example, with one subscriber, cnt is 1, so the connection point's
                            // COM reference is released and both fields are nulled, and the next
                            // add runs Init again. With two subscribers, cnt is 2 and the
                            // connection point stays.
                            if ((cnt == 1))
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Only the first match is removed, so a handler added twice needs two
                            // removes.
                            break;
                        }
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only casts the container; the connection point is not looked up until the first add. A
        /// container object that lacks IConnectionPointContainer makes this cast throw
        /// InvalidCastException.
        /// </summary>
        public _ISAFRemoteDesktopDataChannelEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Calls Finalize directly, then SuppressFinalize, so the garbage collector does not queue
        /// this object for finalization later.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            global::System.GC.SuppressFinalize(this);
        }
        #endregion
    }

    /// <summary>
    /// One sink type serves both session events. Each instance is created for a single handler and
    /// sets only one of the two delegates. The other stays null, so the null checks silently ignore
    /// the event it was not subscribed for.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _ISAFRemoteDesktopSessionEvents_SinkHelper : _ISAFRemoteDesktopSessionEvents
    {
        #region Fields
        public _ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler m_ClientConnectedDelegate;
        public _ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler m_ClientDisconnectedDelegate;
        /// <summary>
        /// Cookie from Advise, needed by Unadvise when the matching remove runs.
        /// </summary>
        public int m_dwCookie;
        #endregion
        
        #region Methods
        /// <summary>
        /// Forwards DispId 1 only when this sink was created by add_ClientConnected.
        /// </summary>
        public void ClientConnected()
        {
            if (this.m_ClientConnectedDelegate != null)
            {
                this.m_ClientConnectedDelegate();
            }
        }
        
        /// <summary>
        /// Forwards DispId 2 only when this sink was created by add_ClientDisconnected.
        /// </summary>
        public void ClientDisconnected()
        {
            if (this.m_ClientDisconnectedDelegate != null)
            {
                this.m_ClientDisconnectedDelegate();
            }
        }
        
        /// <summary>
        /// Internal construction with both delegates null; the provider fills in exactly one after
        /// Advise.
        /// </summary>
        internal _ISAFRemoteDesktopSessionEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ClientConnectedDelegate = null;
            this.m_ClientDisconnectedDelegate = null;
        }
        #endregion
    }

    internal sealed partial class _ISAFRemoteDesktopSessionEvents_EventProvider : _ISAFRemoteDesktopSessionEvents_Event, global::System.IDisposable
    {
        #region Fields
        /// <summary>
        /// Used only by Init to find the session event connection point.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by both events: it holds the helpers for ClientConnected and ClientDisconnected
        /// handlers alike, and every one of them was advised on the same connection point.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means not initialised. It is shared by both events' add and remove methods.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        #endregion
        
        #region Methods
        /// <summary>
        /// The lookup uses _ISAFRemoteDesktopSessionEvents' Guid. The list is created only after
        /// the lookup returns, so a failed lookup is retried on the next add.
        /// </summary>
        private void Init()
        {
            global::System.Guid g = typeof(_ISAFRemoteDesktopSessionEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out this.m_ConnectionPoint);
            this.m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Locks this provider, initialises on first use, and advises a new sink per call. The same
        /// handler added twice is called twice per event.
        /// </summary>
        public void add_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _ISAFRemoteDesktopSessionEvents_SinkHelper sinkHelper = new _ISAFRemoteDesktopSessionEvents_SinkHelper();
                // The cookie is written before the delegate is set; a connect event arriving in
                // between hits the sink's null check and is dropped.
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ClientConnectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A no-op when no sinks exist. Otherwise it removes the first helper whose connect
        /// delegate Equals the handler, leaving disconnect subscriptions untouched.
        /// </summary>
        public void remove_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    // Counts helpers of both events, since they share the list.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < cnt); index = (index + 1))
                    {
                        _ISAFRemoteDesktopSessionEvents_SinkHelper sinkHelper = ((_ISAFRemoteDesktopSessionEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Only the connect delegate is compared, so a sink created for the
                        // disconnect event never matches here.
                        if (((sinkHelper.m_ClientConnectedDelegate != null) 
                                    && sinkHelper.m_ClientConnectedDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Because the count covers both events, one connect and one disconnect
                            // subscriber give cnt 2 when the connect handler is removed. The
                            // connection point then stays until the disconnect handler is removed
                            // too, and at that point cnt is 1.
                            if ((cnt == 1))
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Stops after the first match, so each call undoes at most one add.
                            break;
                        }
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Mirrors add_ClientConnected but fills the disconnect delegate. It shares the lock, list
        /// and connection point with the connect event.
        /// </summary>
        public void add_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _ISAFRemoteDesktopSessionEvents_SinkHelper sinkHelper = new _ISAFRemoteDesktopSessionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                // Set after Advise, so a disconnect arriving first is dropped by the sink's null
                // check.
                sinkHelper.m_ClientDisconnectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches only sinks with a disconnect delegate equal to the handler; connect
        /// subscriptions are left in place.
        /// </summary>
        public void remove_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < cnt); index = (index + 1))
                    {
                        _ISAFRemoteDesktopSessionEvents_SinkHelper sinkHelper = ((_ISAFRemoteDesktopSessionEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_ClientDisconnectedDelegate != null) 
                                    && sinkHelper.m_ClientDisconnectedDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // The connection point is released only when this was the last sink of
                            // either event.
                            if ((cnt == 1))
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only casts the container; the connection point is looked up on the first add of either
        /// event.
        /// </summary>
        public _ISAFRemoteDesktopSessionEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs Finalize directly, then suppresses later finalization by the garbage collector.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            global::System.GC.SuppressFinalize(this);
        }
        #endregion
    }

    /// <summary>
    /// IUnknown-based, so calls bind by vtable slot in declaration order and the DispIds play no
    /// part in that binding. Reordering the three methods would send calls to the wrong native
    /// entry.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [global::System.Runtime.InteropServices.Guid("35B9A4B1-7CA6-4AEC-8762-1B590056C05D")]
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.InterfaceType(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IRDSThreadBridge
    {
        #region Methods
        /// <summary>
        /// First vtable slot after IUnknown; TSRDPServerDataChannelMgrClass implements it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(1)]
        void ClientConnectedNotify();
        
        /// <summary>
        /// Second slot. It takes no arguments, like ClientConnectedNotify.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(2)]
        void ClientDisconnectedNotify();
        
        /// <summary>
        /// Third slot. The message crosses as a BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(3)]
        void DataReadyNotify([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string msg);
        #endregion
    }

    /// <summary>
    /// Creatable host object. It has no event source, so sessions report connect and disconnect
    /// through their own events. Sessions it hands out can be passed back to its
    /// CloseRemoteDesktopSession.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.Guid("5EA6F67B-7713-45F3-B535-0E03DD637345")]
    [global::System.Runtime.InteropServices.ComImport()]
    public class SAFRemoteDesktopServerHostClass : ISAFRemoteDesktopServerHost, SAFRemoteDesktopServerHost
    {
        #region Methods
        /// <summary>
        /// The sharing class travels as the REMOTE_DESKTOP_SHARING_CLASS enum, which ComAliasName
        /// ties to the type library alias. fEnableCallback and timeOut cross as plain 32-bit ints
        /// with no bool conversion. The returned session comes back as an interface pointer wrapped
        /// by the runtime.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(1)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern SAFRemoteDesktopSession CreateRemoteDesktopSession([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.ComAliasNameAttribute("RDSSERVERHOSTLib.REMOTE_DESKTOP_SHARING_CLASS")] REMOTE_DESKTOP_SHARING_CLASS SharingClass, [global::System.Runtime.InteropServices.InAttribute()] int fEnableCallback, [global::System.Runtime.InteropServices.InAttribute()] int timeOut, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string userHelpBlob);
        
        /// <summary>
        /// Takes the same first four arguments as CreateRemoteDesktopSession, plus tsSessionID as
        /// an int and userSID as a BSTR. It has DispId 5 even though it is declared second.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(5)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern SAFRemoteDesktopSession CreateRemoteDesktopSessionEx([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.ComAliasNameAttribute("RDSSERVERHOSTLib.REMOTE_DESKTOP_SHARING_CLASS")] REMOTE_DESKTOP_SHARING_CLASS SharingClass, [global::System.Runtime.InteropServices.InAttribute()] int fEnableCallback, [global::System.Runtime.InteropServices.InAttribute()] int timeOut, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string userHelpBlob, [global::System.Runtime.InteropServices.InAttribute()] int tsSessionID, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string userSID);
        
        /// <summary>
        /// Opens a session from a single BSTR parameter string rather than from separate arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(2)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern SAFRemoteDesktopSession OpenRemoteDesktopSession([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string parms);
        
        /// <summary>
        /// Takes the session as a COM interface pointer. This is distinct from calling
        /// CloseRemoteDesktopSession on the session object itself.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(3)]
        public virtual extern void CloseRemoteDesktopSession([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] SAFRemoteDesktopSession pRemoteDesktopSession);
        
        /// <summary>
        /// The int is the method's [out, retval] value. A failing HRESULT is thrown, not returned
        /// through this int.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(6)]
        public virtual extern int ConnectToExpert([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string expertConnectParm, [global::System.Runtime.InteropServices.InAttribute()] int timeOut);
        #endregion
    }

    /// <summary>
    /// Declaration order fixes the vtable: DispIds run 1, 5, 2, 3, 6 in slot order. Sorting members
    /// by DispId would shift the vtable slots and break early-bound calls.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [global::System.Runtime.InteropServices.Guid("C9CCDEB3-A3DD-4673-B495-C1C89494D90E")]
    [global::System.Runtime.InteropServices.ComImport()]
    public interface ISAFRemoteDesktopServerHost
    {
        #region Methods
        /// <summary>
        /// Mirrors SAFRemoteDesktopServerHostClass.CreateRemoteDesktopSession with the same DispId
        /// and marshaling.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(1)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        SAFRemoteDesktopSession CreateRemoteDesktopSession([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.ComAliasNameAttribute("RDSSERVERHOSTLib.REMOTE_DESKTOP_SHARING_CLASS")] REMOTE_DESKTOP_SHARING_CLASS SharingClass, [global::System.Runtime.InteropServices.InAttribute()] int fEnableCallback, [global::System.Runtime.InteropServices.InAttribute()] int timeOut, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string userHelpBlob);
        
        /// <summary>
        /// Slot two despite DispId 5. It adds a session id and a SID string to the create
        /// arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(5)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        SAFRemoteDesktopSession CreateRemoteDesktopSessionEx([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.ComAliasNameAttribute("RDSSERVERHOSTLib.REMOTE_DESKTOP_SHARING_CLASS")] REMOTE_DESKTOP_SHARING_CLASS SharingClass, [global::System.Runtime.InteropServices.InAttribute()] int fEnableCallback, [global::System.Runtime.InteropServices.InAttribute()] int timeOut, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string userHelpBlob, [global::System.Runtime.InteropServices.InAttribute()] int tsSessionID, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string userSID);
        
        /// <summary>
        /// Slot three, DispId 2.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(2)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        SAFRemoteDesktopSession OpenRemoteDesktopSession([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string parms);
        
        /// <summary>
        /// Slot four, DispId 3. The session is passed as an interface pointer.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(3)]
        void CloseRemoteDesktopSession([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] SAFRemoteDesktopSession pRemoteDesktopSession);
        
        /// <summary>
        /// Slot five, DispId 6. It returns the retval int directly.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(6)]
        int ConnectToExpert([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string expertConnectParm, [global::System.Runtime.InteropServices.InAttribute()] int timeOut);
        #endregion
    }

    /// <summary>
    /// Same names and numeric values as REMOTE_DESKTOP_SHARING_CLASS, but the host methods take
    /// that enum instead. A cast between the two keeps the number, so 8 stays 8 on either side.
    /// </summary>
    public enum __MIDL___MIDL_itf_rdshost_0000_0001
    {
        /// <summary>
        /// Zero is the only non-power-of-two value in this enum.
        /// </summary>
        DESKTOPSHARING_DEFAULT = 0,
        NO_DESKTOP_SHARING = 1,
        VIEWDESKTOP_PERMISSION_REQUIRE = 2,
        VIEWDESKTOP_PERMISSION_NOT_REQUIRE = 4,
        CONTROLDESKTOP_PERMISSION_REQUIRE = 8,
        CONTROLDESKTOP_PERMISSION_NOT_REQUIRE = 16,
    }

    /// <summary>
    /// Neither enum carries [Flags]. Apart from DESKTOPSHARING_DEFAULT = 0, the values are the
    /// distinct powers of two 1, 2, 4, 8 and 16. A combined value such as 2 | 8 = 10 has no named
    /// member, so ToString prints "10".
    /// </summary>
    [global::System.Runtime.InteropServices.Guid("34B3166D-870A-4F39-9E2A-09FD8D31AD83")]
    public enum REMOTE_DESKTOP_SHARING_CLASS
    {
        /// <summary>
        /// Zero is what an uninitialised REMOTE_DESKTOP_SHARING_CLASS field holds.
        /// </summary>
        DESKTOPSHARING_DEFAULT = 0,
        NO_DESKTOP_SHARING = 1,
        VIEWDESKTOP_PERMISSION_REQUIRE = 2,
        VIEWDESKTOP_PERMISSION_NOT_REQUIRE = 4,
        CONTROLDESKTOP_PERMISSION_REQUIRE = 8,
        CONTROLDESKTOP_PERMISSION_NOT_REQUIRE = 16,
    }
}
