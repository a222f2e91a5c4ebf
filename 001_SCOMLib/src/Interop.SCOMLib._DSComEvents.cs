/*
 * Declares a COM dispatch event interface with five events, and one delegate per event whose
 * parameters match it, so .NET handlers can receive calls made through IDispatch.
 */
namespace SCOMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Calls arrive through IDispatch::Invoke and bind by DispId rather than by position, so the
    /// declaration order here (5, 4, 3, 2 after 1) does not affect dispatch.
    /// </summary>
    [ComImport, Guid("41257C32-E153-408F-833E-CFBD47B0CCD5"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DSComEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void OnComm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        void OnConnect(short Action, int TimeLeft);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        void OnDataPacket(short Action, [MarshalAs(UnmanagedType.Struct)] ref object Data);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void OnFileInfo(short Action, int Data);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void OnModem(short Action, int TimeLeft);
    }

    /// <summary>
    /// ComVisible(false) hides these delegates from COM clients.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DSComEvents_OnCommEventHandler();

    [ComVisible(false)]
    public delegate void _DSComEvents_OnConnectEventHandler(short Action, int TimeLeft);

    [ComVisible(false)]
    public delegate void _DSComEvents_OnDataPacketEventHandler(short Action, [MarshalAs(UnmanagedType.Struct)] ref object Data);

    [ComVisible(false)]
    public delegate void _DSComEvents_OnFileInfoEventHandler(short Action, int Data);

    [ComVisible(false)]
    public delegate void _DSComEvents_OnModemEventHandler(short Action, int TimeLeft);
}
