/*
 * Bridges the control's COM connection-point events to .NET delegates and defines further code
 * enums. _DSComEvents_EventProvider wraps the control's IConnectionPointContainer. The first
 * subscription looks up the event connection point, and each add_ call creates a fresh
 * _DSComEvents_SinkHelper, advises it and keeps it in a list with its cookie. Native events call
 * the sink's methods, and each sink forwards only the one delegate it was given. remove_ unadvises
 * the first sink holding an equal delegate and, once the list is empty, releases the connection
 * point so the next subscription starts over; all of this runs under a Monitor lock on the
 * provider.
 */
namespace SCOMLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// The sink object handed to the connection point. It implements every event method of
    /// _DSComEvents, but the provider sets only one delegate field per instance, so calls for the
    /// other events find null and are dropped.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DSComEvents_SinkHelper : _DSComEvents
    {
        /// <summary>
        /// The five delegate fields are public so the provider can assign them after Advise. In any
        /// sink the provider creates, all but one of them stay null.
        /// </summary>
        public _DSComEvents_OnCommEventHandler m_OnCommDelegate;
        public _DSComEvents_OnModemEventHandler m_OnModemDelegate;
        public _DSComEvents_OnFileInfoEventHandler m_OnFileInfoDelegate;
        public _DSComEvents_OnDataPacketEventHandler m_OnDataPacketDelegate;
        public _DSComEvents_OnConnectEventHandler m_OnConnectDelegate;
        /// <summary>
        /// Filled by the out parameter of IConnectionPoint.Advise, and needed later by Unadvise to
        /// detach exactly this sink.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// Internal constructor, so only code in this assembly, namely the provider, creates sinks.
        /// </summary>
        internal _DSComEvents_SinkHelper()
        {
        }

        /// <summary>
        /// Each forwarding method checks its delegate for null first. An event arriving before the
        /// provider has assigned the delegate, or meant for another event type, is then ignored
        /// instead of throwing.
        /// </summary>
        public void OnComm()
        {
            if (this.m_OnCommDelegate != null)
                this.m_OnCommDelegate();
        }

        public void OnModem(short a, int b)
        {
            if (this.m_OnModemDelegate != null)
                this.m_OnModemDelegate(a, b);
        }

        public void OnFileInfo(short a, int b)
        {
            if (this.m_OnFileInfoDelegate != null)
                this.m_OnFileInfoDelegate(a, b);
        }

        /// <summary>
        /// b is forwarded by ref, so a value the handler stores in it flows back to the native
        /// caller through this method's own ref parameter.
        /// </summary>
        public void OnDataPacket(short a, ref object b)
        {
            if (this.m_OnDataPacketDelegate != null)
                this.m_OnDataPacketDelegate(a, ref b);
        }

        public void OnConnect(short a, int b)
        {
            if (this.m_OnConnectDelegate != null)
                this.m_OnConnectDelegate(a, b);
        }
    }

    /// <summary>
    /// Owns the link between one COM event source and any number of managed subscribers. The
    /// connection point and sink list are created lazily and can be torn down and rebuilt many
    /// times over the provider's life.
    /// </summary>
    internal sealed class _DSComEvents_EventProvider : _DSComEvents_Event, IDisposable
    {
        /// <summary>
        /// Runs only when m_ConnectionPoint is null: on the first subscription, and again after the
        /// last sink was removed.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // These bytes form the interface id passed to FindConnectionPoint to select the event
            // interface among the container's connection points.
            Guid guid = new Guid(new byte[] { 50, 0x7c, 0x25, 0x41, 0x53, 0xe1, 0x8f, 0x40, 0x83, 0x3e, 0xcf, 0xbd, 0x47, 0xb0, 0xcc, 0xd5 });
            // FindConnectionPoint throws through COM interop if the container has no connection
            // point for that id. In that case m_ConnectionPoint stays null and the sink list is
            // not created.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            // A fresh list is made every time, because remove_ sets the list to null when it
            // releases the connection point.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Every add_ call gets its own sink, even for a handler already subscribed. Adding the
        /// same handler twice makes it fire twice per event, and it takes two remove_ calls to stop
        /// it.
        /// </summary>
        public void add_OnComm(_DSComEvents_OnCommEventHandler handler)
        {
            // The lock on the provider serialises subscription changes with each other and with
            // Cleanup, because all of them read and replace the same three fields.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // The sink is advised before its delegate is assigned. An event arriving in
                // between reaches a sink whose delegate is still null, so that event is dropped.
                _DSComEvents_SinkHelper item = new _DSComEvents_SinkHelper();
                // If Advise throws, the finally block still releases the lock and the sink is
                // never added to the list, so remove_ and Cleanup will not try to unadvise it.
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                item.m_OnCommDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one subscription: the first sink in list order whose OnComm delegate
        /// equals the handler. If no sink matches, or nothing was ever subscribed, the call does
        /// nothing.
        /// </summary>
        public void remove_OnComm(_DSComEvents_OnCommEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null both before the first subscription and after the last one was
                // removed, so both cases skip the search.
                if (this.m_aEventSinkHelpers != null)
                {
                    // count is taken before any removal. The loop breaks right after RemoveAt, so
                    // the shrunken list is never indexed with the old bound.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _DSComEvents_SinkHelper helper = (_DSComEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Delegate Equals compares target and method, so a new delegate instance
                        // made from the same method on the same object also matches.
                        if ((helper.m_OnCommDelegate != null) && helper.m_OnCommDelegate.Equals((object)handler))
                        {
                            // The sink leaves the list before Unadvise. If Unadvise throws, the
                            // sink is already gone and a later Cleanup will not unadvise it again.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count <= 1 means this sink was the only one listed, so the list is
                            // now empty. For example, with two subscriptions the first removal
                            // sees count 2 and keeps the connection point, while the second sees
                            // count 1 and releases it.
                            if (count <= 1)
                            {
                                // Releasing the connection point and nulling both fields returns
                                // the provider to its starting state, so the next add_ of any
                                // event type calls Init again.
                                Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same sequence as add_OnComm, but the new sink carries the OnModem delegate.
        /// </summary>
        public void add_OnModem(_DSComEvents_OnModemEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DSComEvents_SinkHelper item = new _DSComEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                item.m_OnModemDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and teardown as remove_OnComm, matching on the OnModem delegate. The count
        /// check applies to the whole list, so sinks for other event types keep the connection
        /// point alive.
        /// </summary>
        public void remove_OnModem(_DSComEvents_OnModemEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _DSComEvents_SinkHelper helper = (_DSComEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnModemDelegate != null) && helper.m_OnModemDelegate.Equals((object)handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same sequence as add_OnComm, for the OnFileInfo delegate.
        /// </summary>
        public void add_OnFileInfo(_DSComEvents_OnFileInfoEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DSComEvents_SinkHelper item = new _DSComEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                item.m_OnFileInfoDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and teardown as remove_OnComm, matching on the OnFileInfo delegate.
        /// </summary>
        public void remove_OnFileInfo(_DSComEvents_OnFileInfoEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _DSComEvents_SinkHelper helper = (_DSComEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnFileInfoDelegate != null) && helper.m_OnFileInfoDelegate.Equals((object)handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same sequence as add_OnComm, for the OnDataPacket delegate.
        /// </summary>
        public void add_OnDataPacket(_DSComEvents_OnDataPacketEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DSComEvents_SinkHelper item = new _DSComEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                item.m_OnDataPacketDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and teardown as remove_OnComm, matching on the OnDataPacket delegate.
        /// </summary>
        public void remove_OnDataPacket(_DSComEvents_OnDataPacketEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _DSComEvents_SinkHelper helper = (_DSComEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDataPacketDelegate != null) && helper.m_OnDataPacketDelegate.Equals((object)handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same sequence as add_OnComm, for the OnConnect delegate.
        /// </summary>
        public void add_OnConnect(_DSComEvents_OnConnectEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DSComEvents_SinkHelper item = new _DSComEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                item.m_OnConnectDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and teardown as remove_OnComm, matching on the OnConnect delegate.
        /// </summary>
        public void remove_OnConnect(_DSComEvents_OnConnectEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _DSComEvents_SinkHelper helper = (_DSComEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnConnectDelegate != null) && helper.m_OnConnectDelegate.Equals((object)handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer. No connection point is looked up until the first add_.
        /// </summary>
        public _DSComEvents_EventProvider(object connectionPointContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) connectionPointContainer;
        }

        /// <summary>
        /// Dispose does the same teardown as the finalizer, then suppresses finalization so the
        /// teardown does not run a second time.
        /// </summary>
        public void Dispose()
        {
            this.Cleanup();
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Runs only when Dispose was not called. It takes the same lock as the subscription
        /// methods before tearing down.
        /// </summary>
        ~_DSComEvents_EventProvider()
        {
            this.Cleanup();
        }

        /// <summary>
        /// Unadvises every sink still listed and releases the connection point. A finalizer must
        /// not throw, so failures are dropped.
        /// </summary>
        private void Cleanup()
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null connection point means nothing was subscribed, or the last subscription
                // was already removed and released. In either case there is nothing to unadvise.
                if (this.m_ConnectionPoint != null)
                {
                    // Every sink still listed is unadvised by its cookie before the connection
                    // point itself is released.
                    foreach (_DSComEvents_SinkHelper helper in this.m_aEventSinkHelpers)
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Set once by the constructor and used only by Init to find the event connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink per live subscription, in subscription order. Null before the first add_ and
        /// after the last remove_.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Non-null exactly while at least one subscription exists, apart from a failed Init.
        /// remove_ and the add_ methods check it to decide whether to initialise or tear down.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
    }
    /// <summary>
    /// Port error codes with the same numbers as SCOMOCX_ERRORS under MSCOMM_ names, for example
    /// 0x3e9 (1001) for break.
    /// </summary>
    public enum MSCOMOCX_ERRORS
    {
        MSCOMM_ER_BREAK = 0x3e9,
        MSCOMM_ER_CDTO = 0x3ef,
        MSCOMM_ER_CTSTO = 0x3ea,
        MSCOMM_ER_DCB = 0x3f3,
        MSCOMM_ER_DSRTO = 0x3eb,
        MSCOMM_ER_FRAME = 0x3ec,
        MSCOMM_ER_OVERRUN = 0x3ee,
        MSCOMM_ER_RXFAILED = 0x7d1,
        MSCOMM_ER_RXOVER = 0x3f0,
        MSCOMM_ER_RXPARITY = 0x3f1,
        MSCOMM_ER_TXFAILED = 0x7d0,
        MSCOMM_ER_TXFULL = 0x3f2
    }

    /// <summary>
    /// Event codes 1 to 7 with the same numbers as SCOMM_EVENTS, including 7 for EOF.
    /// </summary>
    public enum MSCOMOCX_EVENTS
    {
        MSCOMM_EV_CD = 5,
        MSCOMM_EV_CTS = 3,
        MSCOMM_EV_DSR = 4,
        MSCOMM_EV_EOF = 7,
        MSCOMM_EV_RECEIVE = 2,
        MSCOMM_EV_RING = 6,
        MSCOMM_EV_SEND = 1
    }

    /// <summary>
    /// Handshake codes using the bit layout of SCOMOCX_HANDSHAKING: 1 is XON/XOFF, 2 is RTS, 4 is
    /// DTR, and the combined names are sums.
    /// </summary>
    public enum MSCOMOCX_HANDSHAKING
    {
        MSCOMM_HANDSHAKE_DTR = 4,
        MSCOMM_HANDSHAKE_DTRXONXOFF = 5,
        MSCOMM_HANDSHAKE_NONE = 0,
        MSCOMM_HANDSHAKE_RTS = 2,
        MSCOMM_HANDSHAKE_RTSXONXOFF = 3,
        MSCOMM_HANDSHAKE_XONXOFF = 1
    }

    /// <summary>
    /// Unlike the 1001-range error codes, these are single bits (2, 4, 8, 0x10), so several can be
    /// set in one value at once.
    /// </summary>
    public enum SCOM_ERRORS
    {
        BREAK_DETECT = 0x10,
        FRAMING_ERROR = 8,
        OVERRUN_ERROR = 2,
        PARITY_ERROR = 4
    }

    /// <summary>
    /// No explicit values, so the members are numbered 0, 1 and 2 in declaration order. Reordering
    /// them changes their numbers.
    /// </summary>
    public enum SCOMM_EVENTS_ONDATAPACKET
    {
        SCOMM_DATAPACKET_ERR,
        SCOMM_DATAPACKET_OK,
        SCOMM_DATAPACKET_NOK
    }

    /// <summary>
    /// The same numbers as MSCOMOCX_HANDSHAKING under com-prefixed names. For example,
    /// comRTSXOnXOff is 3, that is 2|1.
    /// </summary>
    public enum SCOMM_HANDSHAKING
    {
        comDTR = 4,
        comDTRXOnXOff = 5,
        comNone = 0,
        comRTS = 2,
        comRTSXOnXOff = 3,
        comXOnXOff = 1
    }
}
