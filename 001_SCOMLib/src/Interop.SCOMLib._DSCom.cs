namespace SCOMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// This is a dispatch-only interface, so calls go through IDispatch by DispId. Each DispId must
    /// stay equal to the one on SComClass, while member order does not matter.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("41257C31-E153-408F-833E-CFBD47B0CCD5"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DSCom
    {
        /// <summary>
        /// cbData is a short, which caps the count at 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x54)]
        short ComOutput(short hWnd, [MarshalAs(UnmanagedType.BStr)] string lpData, short cbData);
        /// <summary>
        /// A ref VARIANT lets the control hand the received data back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x55)]
        short ComInput(short hWnd, [MarshalAs(UnmanagedType.Struct)] ref object lpData, short cbData);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x56)]
        short PortPresent(short PortNumber);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x57)]
        bool SetProtFlags(int Flags, int Data, int FlagsEx, int DataEx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x58)]
        bool GetProtFlags(ref int Flags, ref int Data, ref int FlagsEx, ref int DataEx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x59)]
        int ReadBytes(int DataAddress, int DataCount);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(90)]
        int WriteBytes(int DataAddress, int DataCount);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
    }
}
