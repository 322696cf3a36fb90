/*
 * Declares the managed COM interop surface for remote desktop sessions and data channels. The
 * coclass interfaces join each default interface with its event interface, and each event
 * interface's ComEventInterface attribute names the provider class that the runtime creates to
 * serve add_ and remove_ calls. A provider finds a connection point on the COM object and advises
 * sink helpers on it. Finalize undoes that by unadvising every sink helper by its cookie and then
 * releasing the connection point.
 */
namespace RDSSERVERHOSTLib
{
    /// <summary>
    /// Coclass interface of the session: the default interface plus its events. New on this
    /// interface creates the coclass named by CoClass.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.Guid("9D8C82C9-A89F-42C5-8A52-FE2A77B00E82")]
    [global::System.Runtime.InteropServices.CoClass(typeof(SAFRemoteDesktopSessionClass))]
    public interface SAFRemoteDesktopSession : ISAFRemoteDesktopSession, _ISAFRemoteDesktopSessionEvents_Event
    {
    }

    /// <summary>
    /// Pairs the data channel calls with ChannelDataReady registration, so one reference serves
    /// both.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.Guid("64976FAE-B108-4095-8E59-5874E00E562A")]
    [global::System.Runtime.InteropServices.CoClass(typeof(TSRDPServerDataChannelClass))]
    public interface TSRDPServerDataChannel : ISAFRemoteDesktopDataChannel, _ISAFRemoteDesktopDataChannelEvents_Event
    {
    }

    /// <summary>
    /// The manager and host interfaces carry no events; they only tie the default interface to its
    /// coclass.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.Guid("8E6E0954-33CE-4945-ACF7-6728D23B2067")]
    [global::System.Runtime.InteropServices.CoClass(typeof(TSRDPServerDataChannelMgrClass))]
    public interface TSRDPServerDataChannelMgr : ISAFRemoteDesktopChannelMgr
    {
    }

    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.Guid("C9CCDEB3-A3DD-4673-B495-C1C89494D90E")]
    [global::System.Runtime.InteropServices.CoClass(typeof(SAFRemoteDesktopServerHostClass))]
    public interface SAFRemoteDesktopServerHost : ISAFRemoteDesktopServerHost
    {
    }

    /// <summary>
    /// Managed view of the session events. Adding the first handler makes the runtime create the
    /// provider named below on the COM object, which then advises one sink per handler.
    /// </summary>
    [global::System.Runtime.InteropServices.ComEventInterface(typeof(_ISAFRemoteDesktopSessionEvents), typeof(_ISAFRemoteDesktopSessionEvents_EventProvider))]
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public interface _ISAFRemoteDesktopSessionEvents_Event
    {
        #region Methods
        /// <summary>
        /// Each call advises a separate sink that calls only this handler, so adding the same
        /// delegate twice leaves two sinks and two cookies.
        /// </summary>
        void add_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler);

        /// <summary>
        /// Unadvises only the first sink whose handler matches; a handler that was never added
        /// changes nothing.
        /// </summary>
        void remove_ClientConnected(_ISAFRemoteDesktopSessionEvents_ClientConnectedEventHandler handler);

        void add_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler);

        void remove_ClientDisconnected(_ISAFRemoteDesktopSessionEvents_ClientDisconnectedEventHandler handler);
        #endregion
    }

    /// <summary>
    /// Managed view of the data channel events, served by its own provider.
    /// </summary>
    [global::System.Runtime.InteropServices.ComEventInterface(typeof(_ISAFRemoteDesktopDataChannelEvents), typeof(_ISAFRemoteDesktopDataChannelEvents_EventProvider))]
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public interface _ISAFRemoteDesktopDataChannelEvents_Event
    {
        #region Methods
        /// <summary>
        /// The handler receives the name of the channel that has data ready.
        /// </summary>
        void add_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler);

        void remove_ChannelDataReady(_ISAFRemoteDesktopDataChannelEvents_ChannelDataReadyEventHandler handler);
        #endregion
    }

    internal sealed partial class _ISAFRemoteDesktopDataChannelEvents_EventProvider
    {
        #region Methods
        /// <summary>
        /// Unadvises every sink still advised and releases the connection point. It never throws,
        /// because Dispose, which calls it, must not fail.
        /// </summary>
        public void Finalize()
        {
            // Entered before the try, so the finally only exits a monitor that was actually
            // entered.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Stays null until the first add looks up the connection point, so a provider with
                // no handlers has nothing to unadvise or release.
                if ((this.m_ConnectionPoint != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < cnt); index = (index + 1))
                    {
                        _ISAFRemoteDesktopDataChannelEvents_SinkHelper sinkHelper = ((_ISAFRemoteDesktopDataChannelEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Each sink helper holds the cookie that Advise returned, and Unadvise
                        // needs that cookie.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Called only after every sink is unadvised; on an object that is not a COM
                    // object this throws, and the catch swallows it.
                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (global::System.Exception)
            {
            }
            finally
            {
                // Runs even when an Unadvise throws partway through the loop; sinks after the
                // failing one are then left advised.
                global::System.Threading.Monitor.Exit(this);
            }
        }
        #endregion
    }

    internal sealed partial class _ISAFRemoteDesktopSessionEvents_EventProvider
    {
        #region Methods
        /// <summary>
        /// Unadvises the sinks of both session events and releases the shared connection point,
        /// without throwing.
        /// </summary>
        public void Finalize()
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint != null))
                {
                    // One list holds the sinks for both ClientConnected and ClientDisconnected,
                    // all advised on the same connection point.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < cnt); index = (index + 1))
                    {
                        _ISAFRemoteDesktopSessionEvents_SinkHelper sinkHelper = ((_ISAFRemoteDesktopSessionEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (global::System.Exception)
            {
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        #endregion
    }
}
