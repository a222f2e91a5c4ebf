/*
 * Connects the control's COM connection point to .NET delegates for the nine events of __ecGraph.
 * Each add_ call creates a __ecGraph_SinkHelper, advises it on the connection point, and stores
 * the returned cookie and the handler in that helper. The control then calls the helper's
 * __ecGraph methods, and each one forwards to its single delegate. Each remove_ call finds the
 * first helper holding an equal delegate, unadvises it by cookie and drops it from the list that
 * all events share. The connection point is looked up on the first add and released when the last
 * helper of any event is removed, and every add and remove locks the provider instance.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ecGraphOcx
{
    /// <summary>
    /// Sink object handed to Advise. ClassInterfaceType.None leaves __ecGraph as the only interface
    /// COM sees on it, so the control's event calls land on the methods below. A helper serves one
    /// subscription: its add_ method sets exactly one delegate field, and calls for any other event
    /// find a null field and do nothing.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __ecGraph_SinkHelper : __ecGraph
    {
        /// <summary>
        /// Connection cookie returned by Advise. It stays 0 until the add_ method stores it, and it
        /// is the only key remove_ passes to Unadvise.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Set only when this helper was created by add_Click; null in helpers serving any other
        /// event.
        /// </summary>
        public __ecGraph_ClickEventHandler m_ClickDelegate;

        /// <summary>
        /// Forwards Click to the handler by reference, so values the handler writes to a or b are
        /// what the control reads back after the call. With no handler set, the call does nothing.
        /// </summary>
        public void Click(ref double a, ref double b)
        {
            if ((m_ClickDelegate != null))
            {
                m_ClickDelegate(ref a, ref b);
                return;
            }
        }

        /// <summary>
        /// Handler from add_DblClick. The one-field-per-helper rule applies to every delegate field
        /// below.
        /// </summary>
        public __ecGraph_DblClickEventHandler m_DblClickDelegate;

        /// <summary>
        /// Same pattern as Click: forwarding by reference, and a silent return when this helper
        /// serves another event.
        /// </summary>
        public void DblClick(ref double a, ref double b)
        {
            if ((m_DblClickDelegate != null))
            {
                m_DblClickDelegate(ref a, ref b);
                return;
            }
        }

        /// <summary>
        /// Set by add_MouseMove; remove_MouseMove compares it with Equals.
        /// </summary>
        public __ecGraph_MouseMoveEventHandler m_MouseMoveDelegate;

        /// <summary>
        /// On a helper created by add_MouseMove this forwards X and Y by reference; on helpers
        /// created for other events the null field makes it a no-op.
        /// </summary>
        public void MouseMove(ref double a, ref double b)
        {
            if ((m_MouseMoveDelegate != null))
            {
                m_MouseMoveDelegate(ref a, ref b);
                return;
            }
        }

        /// <summary>
        /// Set by add_KeyPress; its delegate type takes a short key code before the two
        /// coordinates.
        /// </summary>
        public __ecGraph_KeyPressEventHandler m_KeyPressDelegate;

        /// <summary>
        /// Passes the key code a and the coordinates b and c in the interface's order. A handler
        /// that writes to a changes the key code the control reads back.
        /// </summary>
        public void KeyPress(ref short a, ref double b, ref double c)
        {
            if ((m_KeyPressDelegate != null))
            {
                m_KeyPressDelegate(ref a, ref b, ref c);
                return;
            }
        }

        /// <summary>
        /// Set by add_NewGraphInFront.
        /// </summary>
        public __ecGraph_NewGraphInFrontEventHandler m_NewGraphInFrontDelegate;

        /// <summary>
        /// Parameterless notification, so nothing flows back to the control from the handler.
        /// </summary>
        public void NewGraphInFront()
        {
            if ((m_NewGraphInFrontDelegate != null))
            {
                m_NewGraphInFrontDelegate();
                return;
            }
        }

        /// <summary>
        /// Set by add_GraphScaleChanged.
        /// </summary>
        public __ecGraph_GraphScaleChangedEventHandler m_GraphScaleChangedDelegate;

        /// <summary>
        /// No arguments come with this notification; a null delegate makes the call a no-op.
        /// </summary>
        public void GraphScaleChanged()
        {
            if ((m_GraphScaleChangedDelegate != null))
            {
                m_GraphScaleChangedDelegate();
                return;
            }
        }

        /// <summary>
        /// Set by add_GraphPositionChanged.
        /// </summary>
        public __ecGraph_GraphPositionChangedEventHandler m_GraphPositionChangedDelegate;

        public void GraphPositionChanged()
        {
            if ((m_GraphPositionChangedDelegate != null))
            {
                m_GraphPositionChangedDelegate();
                return;
            }
        }

        /// <summary>
        /// Set by add_LegendPositionChanged.
        /// </summary>
        public __ecGraph_LegendPositionChangedEventHandler m_LegendPositionChangedDelegate;

        public void LegendPositionChanged()
        {
            if ((m_LegendPositionChangedDelegate != null))
            {
                m_LegendPositionChangedDelegate();
                return;
            }
        }

        /// <summary>
        /// Set by add_ErrorMsg; the strings arrive as BSTRs and reach the handler as managed
        /// strings.
        /// </summary>
        public __ecGraph_ErrorMsgEventHandler m_ErrorMsgDelegate;

        /// <summary>
        /// a is the Source and b the Description, in the interface's order. Reassigning either in
        /// the handler sends the new string back as a BSTR.
        /// </summary>
        public void ErrorMsg(ref string a, ref string b)
        {
            if ((m_ErrorMsgDelegate != null))
            {
                m_ErrorMsgDelegate(ref a, ref b);
                return;
            }
        }

        /// <summary>
        /// Internal, so helpers are created only from this assembly, by the provider's add_
        /// methods. The explicit zero and nulls repeat the field defaults, and the cookie stays 0
        /// until Advise returns.
        /// </summary>
        internal __ecGraph_SinkHelper()
        {
            m_dwCookie = 0;
            m_ClickDelegate = null;
            m_DblClickDelegate = null;
            m_MouseMoveDelegate = null;
            m_KeyPressDelegate = null;
            m_NewGraphInFrontDelegate = null;
            m_GraphScaleChangedDelegate = null;
            m_GraphPositionChangedDelegate = null;
            m_LegendPositionChangedDelegate = null;
            m_ErrorMsgDelegate = null;
        }
    }

    internal sealed partial class __ecGraph_EventProvider : __ecGraph_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and never cleared, so Init can look up the connection point
        /// again after a full teardown.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by all nine events and kept in the order handlers were added. It is null before
        /// the first add and again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means the connection point was not yet looked up or was already released; the add_
        /// methods test it to decide whether to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only from add_ methods, with the provider lock held and m_ConnectionPoint null.
        /// It looks up the connection point and starts an empty helper list, so both fields become
        /// non-null together.
        /// </summary>
        private void Init()
        {
            IConnectionPoint tempConnectionPoint = null;
            // Interface ID passed to FindConnectionPoint, built from its 16-byte form.
            Guid tempGuid = new Guid(new byte[]
                { 0x70, 0x24, 0xD8, 0x65, 0xBE, 0x1C, 0xC4, 0x40, 0xA5,
                     0x23, 0xB2, 0xAF, 0x6F, 0x17, 0xE3, 0x4B});
            // A failing HRESULT from FindConnectionPoint surfaces as an exception. Both fields
            // then stay null, and the add_ call fails before any helper is advised.
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // Init runs only while the list is null, either before the first add or after the last
            // remove, so no helpers are lost here.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes one Click handler by giving it a helper of its own. Adding the same handler
        /// twice advises two helpers with separate cookies, and each one needs its own
        /// remove_Click.
        /// </summary>
        public void add_Click(__ecGraph_ClickEventHandler handler)
        {
            // The lock serializes every add and remove on this provider, so Init, the list and the
            // connection point stay consistent when several threads subscribe at once.
            System.Threading.Monitor.Enter(this);
            try
            {
                // True on the first subscription of any event, or on the first one after all were
                // removed.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                // Advise comes first, so a failing Advise leaves the list unchanged. The cookie
                // and handler are stored only once the connection exists.
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ClickDelegate = handler;
                // Listing the helper is what lets remove_Click find it and its cookie later.
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first helper whose Click delegate equals handler. Delegate equality
        /// compares target and method, so a new delegate for the same method and target also
        /// matches. A handler that was never added, or a call after everything was removed, does
        /// nothing.
        /// </summary>
        public void remove_Click(__ecGraph_ClickEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count is taken before the loop; it stays valid because the loop stops right
                    // after the one RemoveAt. It counts helpers of every event, not just Click.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_ClickDelegate != null) && (helper.m_ClickDelegate.Equals(handler)))
                        {
                            // The helper leaves the list before Unadvise. If Unadvise throws, the
                            // helper is already gone, and the exception passes out after the lock
                            // is released.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before removal, so 1 means the list is now empty.
                            // Example: one Click handler and one KeyPress handler give count 2
                            // here, and the connection point stays; removing the KeyPress handler
                            // afterwards sees count 1 and tears it down.
                            if ((count == 1))
                            {
                                // Releases the runtime wrapper for the connection point. Nulling
                                // both fields returns the provider to its starting state, so the
                                // next add_ calls Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Only one helper is removed per call, even if the same handler was
                            // added more than once.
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
        /// Same steps as add_Click, storing the handler in the DblClick field; the helper joins the
        /// same shared list and connection point.
        /// </summary>
        public void add_DblClick(__ecGraph_DblClickEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_DblClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_DblClick(__ecGraph_DblClickEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers for other events have a null DblClick field and are skipped, so
                        // a Click handler is never removed here.
                        if ((helper.m_DblClickDelegate != null) && (helper.m_DblClickDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Teardown depends on the total helper count, so it happens here only
                            // if this DblClick helper was the last subscription of any kind.
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// If Advise throws, no helper is listed, and the finally block still releases the lock.
        /// </summary>
        public void add_MouseMove(__ecGraph_MouseMoveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The scan runs in insertion order, so with duplicates the helper added earliest is
        /// removed first.
        /// </summary>
        public void remove_MouseMove(__ecGraph_MouseMoveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_MouseMoveDelegate != null) && (helper.m_MouseMoveDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same subscription steps as add_Click, using the KeyPress field.
        /// </summary>
        public void add_KeyPress(__ecGraph_KeyPressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                // Each Advise yields its own cookie, which is how remove_KeyPress later
                // disconnects exactly this helper.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_KeyPressDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and teardown as remove_Click, matching on the KeyPress field.
        /// </summary>
        public void remove_KeyPress(__ecGraph_KeyPressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_KeyPressDelegate != null) && (helper.m_KeyPressDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Subscribes a parameterless handler; the steps match the other add_ methods.
        /// </summary>
        public void add_NewGraphInFront(__ecGraph_NewGraphInFrontEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_NewGraphInFrontDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removing the last helper of any event here also releases the connection point.
        /// </summary>
        public void remove_NewGraphInFront(__ecGraph_NewGraphInFrontEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_NewGraphInFrontDelegate != null) && (helper.m_NewGraphInFrontDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same subscription steps, using the GraphScaleChanged field.
        /// </summary>
        public void add_GraphScaleChanged(__ecGraph_GraphScaleChangedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GraphScaleChangedDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches only on the GraphScaleChanged field, removing at most one helper.
        /// </summary>
        public void remove_GraphScaleChanged(__ecGraph_GraphScaleChangedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_GraphScaleChangedDelegate != null) && (helper.m_GraphScaleChangedDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same subscription steps, using the GraphPositionChanged field.
        /// </summary>
        public void add_GraphPositionChanged(__ecGraph_GraphPositionChangedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GraphPositionChangedDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches only on the GraphPositionChanged field; an unknown handler leaves everything
        /// unchanged.
        /// </summary>
        public void remove_GraphPositionChanged(__ecGraph_GraphPositionChangedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_GraphPositionChangedDelegate != null) && (helper.m_GraphPositionChangedDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same subscription steps, using the LegendPositionChanged field.
        /// </summary>
        public void add_LegendPositionChanged(__ecGraph_LegendPositionChangedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_LegendPositionChangedDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches only on the LegendPositionChanged field, using the same count-based teardown.
        /// </summary>
        public void remove_LegendPositionChanged(__ecGraph_LegendPositionChangedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_LegendPositionChangedDelegate != null) && (helper.m_LegendPositionChangedDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Same subscription steps, using the ErrorMsg field.
        /// </summary>
        public void add_ErrorMsg(__ecGraph_ErrorMsgEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }

                int cookie = 0;
                __ecGraph_SinkHelper helper = new __ecGraph_SinkHelper();
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ErrorMsgDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches only on the ErrorMsg field. If the provider already tore down, the null list
        /// makes this a no-op.
        /// </summary>
        public void remove_ErrorMsg(__ecGraph_ErrorMsgEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ecGraph_SinkHelper helper = (__ecGraph_SinkHelper)m_aEventSinkHelpers[i];
                        if ((helper.m_ErrorMsgDelegate != null) && (helper.m_ErrorMsgDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Only casts obj; no connection point is looked up until the first add. An object that
        /// does not implement IConnectionPointContainer makes the cast throw InvalidCastException
        /// here.
        /// </summary>
        public __ecGraph_EventProvider(object obj)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)obj;
        }

        public void Dispose()
        {
            // Cleanup does the finalizer's work here. SuppressFinalize then keeps the runtime from
            // doing it a second time.
            Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
