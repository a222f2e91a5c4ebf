/*
 * Declares the nine add/remove pairs a caller uses to hook the chart's __ecGraph events, and the
 * finalizer path of the event provider those calls reach. The provider keeps a connection point
 * and a list of sink helpers, each holding the cookie its Advise returned. Cleanup walks that list
 * while holding a lock on the provider, unadvises each cookie, and then releases the connection
 * point's runtime wrapper. When no connection point was ever obtained, Cleanup does nothing.
 */
using System;
using System.Runtime.InteropServices;

namespace ecGraphOcx
{
    /// <summary>
    /// The add_/remove_ pairs for the __ecGraph events. On a COM object the runtime hands these
    /// calls to __ecGraph_EventProvider, named below.
    /// </summary>
    [ComVisible(false)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComEventInterface(typeof(__ecGraph), typeof(__ecGraph_EventProvider))]
    public interface __ecGraph_Event
    {
        /// <summary>
        /// Each pair takes the delegate type of one event; as the example program shows, handlers
        /// with ref parameters can write values back to the caller that fired the event.
        /// </summary>
        void add_Click(__ecGraph_ClickEventHandler handler);
        void remove_Click(__ecGraph_ClickEventHandler handler);
        void add_DblClick(__ecGraph_DblClickEventHandler handler);
        void remove_DblClick(__ecGraph_DblClickEventHandler handler);
        void add_MouseMove(__ecGraph_MouseMoveEventHandler handler);
        void remove_MouseMove(__ecGraph_MouseMoveEventHandler handler);
        void add_KeyPress(__ecGraph_KeyPressEventHandler handler);
        void remove_KeyPress(__ecGraph_KeyPressEventHandler handler);
        void add_NewGraphInFront(__ecGraph_NewGraphInFrontEventHandler handler);
        void remove_NewGraphInFront(__ecGraph_NewGraphInFrontEventHandler handler);
        void add_GraphScaleChanged(__ecGraph_GraphScaleChangedEventHandler handler);
        void remove_GraphScaleChanged(__ecGraph_GraphScaleChangedEventHandler handler);
        void add_GraphPositionChanged(__ecGraph_GraphPositionChangedEventHandler handler);
        void remove_GraphPositionChanged(__ecGraph_GraphPositionChangedEventHandler handler);
        void add_LegendPositionChanged(__ecGraph_LegendPositionChangedEventHandler handler);
        void remove_LegendPositionChanged(__ecGraph_LegendPositionChangedEventHandler handler);
        void add_ErrorMsg(__ecGraph_ErrorMsgEventHandler handler);
        void remove_ErrorMsg(__ecGraph_ErrorMsgEventHandler handler);
    }

    internal sealed partial class __ecGraph_EventProvider
    {
        /// <summary>
        /// Unadvises every sink still listed and releases the connection point. A finalizer must
        /// not throw, so failures are dropped.
        /// </summary>
        ~__ecGraph_EventProvider()
        {
            Cleanup();
        }

        private void Cleanup()
        {
            // Locking the provider stops the sink list from changing while it is walked. Enter
            // sits before the try, so the Exit in finally only runs once the lock is actually
            // held.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (__ecGraph_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    // The release comes after every cookie is unadvised, because Unadvise is
                    // called through this object. An Unadvise that throws skips the release and
                    // the rest of the list.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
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
    }
}
