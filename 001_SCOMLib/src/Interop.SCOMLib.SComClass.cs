namespace SCOMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// COM creates this class from the Guid, and FLicensed marks it as a licensed control. Its
    /// events come from _DSComEvents, which is named in the double-null-terminated source list.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ComSourceInterfaces("SCOMLib._DSComEvents\0\0"), Guid("41257C33-E153-408F-833E-CFBD47B0CCD5"), ClassInterface(ClassInterfaceType.None)]
    public class SComClass : _DSCom, SCom, _DSComEvents_Event
    {
        /// <summary>
        /// These DispIds must match those on _DSCom, because dispatch calls bind by DispId. They
        /// run 0x54–0x5a (84–90). cbData is a short, so it caps at 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x54)]
        public virtual extern short ComOutput(short hWnd, [MarshalAs(UnmanagedType.BStr)] string lpData, short cbData);
        /// <summary>
        /// lpData is marshalled as a VARIANT by reference, so the control can return the input in
        /// it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x55)]
        public virtual extern short ComInput(short hWnd, [MarshalAs(UnmanagedType.Struct)] ref object lpData, short cbData);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x56)]
        public virtual extern short PortPresent(short PortNumber);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x57)]
        public virtual extern bool SetProtFlags(int Flags, int Data, int FlagsEx, int DataEx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x58)]
        public virtual extern bool GetProtFlags(ref int Flags, ref int Data, ref int FlagsEx, ref int DataEx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x59)]
        public virtual extern int ReadBytes(int DataAddress, int DataCount);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(90)]
        public virtual extern int WriteBytes(int DataAddress, int DataCount);
        /// <summary>
        /// -552 is the standard DispId for AboutBox.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
    }
}
