/*
 * Declares the dispatch interface of the control. Every method and property is invoked through
 * IDispatch by its DispId, so these numbers, not member order or names, must agree with the native
 * type library. SComClass carries the same members with the same DispIds, so a caller can reach
 * the native object through either type.
 */
namespace SCOMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceIsIDispatch makes every call late-bound through IDispatch.Invoke. FHidden keeps the
    /// interface out of type-library browsers, and FDispatchable marks it as callable through
    /// dispatch.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("41257C31-E153-408F-833E-CFBD47B0CCD5"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DSCom
    {
        /// <summary>
        /// Methods occupy DispIds 0x54 to 90, and AboutBox uses the standard -552. Changing a
        /// number sends the call to a different native member or to none at all.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x54)]
        short ComOutput(short hWnd, [MarshalAs(UnmanagedType.BStr)] string lpData, short cbData);
        /// <summary>
        /// lpData is a by-reference VARIANT, so the native side can put a value of any variant type
        /// back into it. cbData is a short capped at 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x55)]
        short ComInput(short hWnd, [MarshalAs(UnmanagedType.Struct)] ref object lpData, short cbData);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x56)]
        short PortPresent(short PortNumber);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x57)]
        bool SetProtFlags(int Flags, int Data, int FlagsEx, int DataEx);
        /// <summary>
        /// GetProtFlags returns four ints through ref parameters that mirror the four inputs of
        /// SetProtFlags.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x58)]
        bool GetProtFlags(ref int Flags, ref int Data, ref int FlagsEx, ref int DataEx);
        /// <summary>
        /// Both buffer methods take a raw address as a 32-bit int and a count; neither value is
        /// checked here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x59)]
        int ReadBytes(int DataAddress, int DataCount);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(90)]
        int WriteBytes(int DataAddress, int DataCount);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
        /// <summary>
        /// Properties run from DispId 1 to 83 in declaration order. All are declared read-write,
        /// and the native control decides which writes it accepts.
        /// </summary>
        [DispId(1)] bool Break { get; set; }
        [DispId(2)] int CDTimeout { get; set; }
        [DispId(3)] bool CDHolding { get; set; }
        [DispId(4)] short CommEvent { get; set; }
        [DispId(5)] short CommID { get; set; }
        [DispId(6)] short CommPort { get; set; }
        [DispId(7)] bool CTSHolding { get; set; }
        [DispId(8)] int CTSTimeout { get; set; }
        [DispId(9)] bool DSRHolding { get; set; }
        [DispId(10)] int DSRTimeout { get; set; }
        [DispId(11)] bool DTREnable { get; set; }
        [DispId(12)] short Handshaking { get; set; }
        /// <summary>
        /// The short-typed buffer counts top out at 32767; the int-typed variants with Ex in their
        /// names sit at DispIds 57 and 58.
        /// </summary>
        [DispId(13)] short InBufferCount { get; set; }
        [DispId(14)] short InBufferSize { get; set; }
        [DispId(15)] short OutBufferCount { get; set; }
        [DispId(16)] short OutBufferSize { get; set; }
        [DispId(17)] short RThreshold { get; set; }
        [DispId(18)] bool RTSEnable { get; set; }
        [DispId(19)] string Settings { get; set; }
        [DispId(20)] short SThreshold { get; set; }
        /// <summary>
        /// Object-typed properties (Input, Output, DPStart, DPStop, Trigger) travel as VARIANT, so
        /// a managed caller has to inspect the runtime type it gets back.
        /// </summary>
        [DispId(21)] object Input { get; set; }
        [DispId(22)] object Output { get; set; }
        [DispId(23)] short InputLen { get; set; }
        [DispId(24)] bool PortOpen { get; set; }
        [DispId(25)] int Interval { get; set; }
        /// <summary>
        /// Protocol, Handshaking, Priority and ComType are plain shorts, so enum values from this
        /// library must be cast to short to be assigned.
        /// </summary>
        [DispId(26)] short Protocol { get; set; }
        [DispId(27)] string ModemPhoneNumber { get; set; }
        [DispId(28)] string ModemAnswerString { get; set; }
        [DispId(29)] string ModemInitString { get; set; }
        [DispId(30)] bool ModemConnect { get; set; }
        [DispId(31)] int ModemTimeout { get; set; }
        [DispId(32)] string ModemResult { get; set; }
        [DispId(33)] string FileName { get; set; }
        [DispId(34)] int FileSize { get; set; }
        [DispId(35)] bool FileTransmit { get; set; }
        [DispId(36)] bool FileReceive { get; set; }
        [DispId(37)] bool JobProcessing { get; set; }
        [DispId(38)] string FileDownLoadDir { get; set; }
        [DispId(39)] string ParityReplace { get; set; }
        [DispId(40)] short ComErrors { get; set; }
        [DispId(41)] bool NullDiscard { get; set; }
        [DispId(42)] short InputMode { get; set; }
        [DispId(43)] string ZRelease { get; set; }
        [DispId(44)] bool S3964Master { get; set; }
        [DispId(45)] bool S3964UseBCC { get; set; }
        [DispId(46)] int S3964TQ { get; set; }
        [DispId(47)] int S3964TZ { get; set; }
        [DispId(48)] short S3964Retry { get; set; }
        [DispId(49)] short Priority { get; set; }
        [DispId(50)] short ComType { get; set; }
        [DispId(51)] bool YieldState { get; set; }
        [DispId(52)] short EventChar { get; set; }
        [DispId(53)] short TAPIDeviceId { get; set; }
        [DispId(54)] string TAPIDeviceName { get; set; }
        [DispId(55)] int BufferScale { get; set; }
        [DispId(56)] short TAPIDeviceCount { get; set; }
        [DispId(57)] int InBufferCountEx { get; set; }
        [DispId(58)] int OutBufferCountEx { get; set; }
        [DispId(59)] int YZMODEMBufferSize { get; set; }
        [DispId(60)] object DPStart { get; set; }
        [DispId(61)] object DPStop { get; set; }
        [DispId(62)] int DPTimeout { get; set; }
        [DispId(63)] int DPLimitLen { get; set; }
        [DispId(64)] short XOFFChar { get; set; }
        [DispId(65)] short XONChar { get; set; }
        [DispId(66)] bool DPCollect { get; set; }
        [DispId(67)] int hCom { get; set; }
        [DispId(68)] int FileOptions { get; set; }
        [DispId(69)] string FileSN { get; set; }
        [DispId(70)] int DataFilter { get; set; }
        [DispId(71)] short FIFOControl { get; set; }
        [DispId(72)] object Trigger { get; set; }
        [DispId(73)] short TriggerAction { get; set; }
        [DispId(74)] int TriggerSignaled { get; set; }
        [DispId(75)] int S3964Event { get; set; }
        [DispId(76)] bool S3964ReportEvent { get; set; }
        [DispId(77)] int TFQFileCount { get; set; }
        /// <summary>
        /// TFQFileSize is declared as double, unlike the integer FileSize.
        /// </summary>
        [DispId(78)] double TFQFileSize { get; set; }
        [DispId(79)] int FileError { get; set; }
        [DispId(80)] bool Connect { get; set; }
        [DispId(81)] string ConnectResult { get; set; }
        [DispId(82)] string ConnectAddress { get; set; }
        [DispId(83)] int ConnectTimeout { get; set; }
        /// <summary>
        /// -515 is the standard window-handle dispatch id, here typed as a 32-bit int.
        /// </summary>
        [DispId(-515), ComAliasName("System.Int32")] int hWnd { get; set; }
    }
}
