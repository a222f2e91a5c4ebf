/*
 * Declares the dispatch-only COM interface through which the graph control raises its nine events,
 * each tied to a fixed DispId from 1 to 9. Event code implements it as a sink and registers that
 * sink with the control, which then calls these methods through IDispatch by DispId. Coordinates,
 * the key code and the error strings are passed by reference in both directions, so a sink may
 * change them before the call returns.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ecGraphOcx
{
    [ComImport]
    [Guid("65D82470-1CBE-40C4-A523-B2AF6F17E34B")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __ecGraph
    {
        /// <summary>
        /// The control dispatches on these DispIds, so renumbering a member would send its calls to
        /// a different method.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void Click([In][Out] ref double X, [In][Out] ref double Y);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void DblClick([In][Out] ref double X, [In][Out] ref double Y);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void MouseMove([In][Out] ref double X, [In][Out] ref double Y);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void KeyPress([In][Out] ref short KeyAscii, [In][Out] ref double X, [In][Out] ref double Y);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void NewGraphInFront();

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void GraphScaleChanged();

        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void GraphPositionChanged();

        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void LegendPositionChanged();

        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig]
        void ErrorMsg([In][Out][MarshalAs(UnmanagedType.BStr)] ref string Source, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string Description);
    }
}
