/*
 * Declares the managed face of a COM control class. The runtime creates the native object and
 * routes each extern member to it, which is why none of these members has a managed body. Methods
 * and properties are matched to the native side by DispId, and the same numbers appear on the
 * _DSCom dispatch interface, so a call through either type reaches the same native member. The
 * add_/remove_ pairs at the end are the event accessors for the _DSComEvents source interface.
 */
namespace SCOMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid makes new SComClass() create the registered COM class with that
    /// class id. FLicensed and FControl mark it in the type library as a licensed ActiveX control.
    /// ClassInterface None stops a managed class interface from being generated.
    /// ComSourceInterfaces names the event interface, and the two NUL characters end its list of
    /// names.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ComSourceInterfaces("SCOMLib._DSComEvents\0\0"), Guid("41257C33-E153-408F-833E-CFBD47B0CCD5"), ClassInterface(ClassInterfaceType.None)]
    public class SComClass : _DSCom, SCom, _DSComEvents_Event
    {
        /// <summary>
        /// The seven methods take DispIds 0x54 to 90 (84 to 90) and must equal those on _DSCom,
        /// since dispatch calls are resolved by number, not by name. ComOutput sends its data as a
        /// BSTR with a separate short count.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x54)]
        public virtual extern short ComOutput(short hWnd, [MarshalAs(UnmanagedType.BStr)] string lpData, short cbData);
        /// <summary>
        /// lpData is a by-reference VARIANT (UnmanagedType.Struct on an object), so the native side
        /// can replace it with a value of any variant type. cbData is a short, which caps the count
        /// at 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x55)]
        public virtual extern short ComInput(short hWnd, [MarshalAs(UnmanagedType.Struct)] ref object lpData, short cbData);
        /// <summary>
        /// PortPresent takes the port number as a short. Its result is a short code that is not
        /// mapped to any enum here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x56)]
        public virtual extern short PortPresent(short PortNumber);
        /// <summary>
        /// SetProtFlags sends four ints, and GetProtFlags below reads the same four back through
        /// ref parameters. Because they are ref, C# requires the caller to initialise the variables
        /// before the get call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x57)]
        public virtual extern bool SetProtFlags(int Flags, int Data, int FlagsEx, int DataEx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x58)]
        public virtual extern bool GetProtFlags(ref int Flags, ref int Data, ref int FlagsEx, ref int DataEx);
        /// <summary>
        /// ReadBytes and WriteBytes take the buffer address as a plain 32-bit int rather than an
        /// IntPtr. The caller therefore supplies the raw address value and a count, and nothing
        /// here checks either one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x59)]
        public virtual extern int ReadBytes(int DataAddress, int DataCount);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(90)]
        public virtual extern int WriteBytes(int DataAddress, int DataCount);
        /// <summary>
        /// -552 is the standard dispatch id for an ActiveX control's about box.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Properties use DispIds 1 to 83 in declaration order. Each has a getter and a setter,
        /// even the ones that read like status such as CDHolding or InBufferCount, so whether a
        /// write is honoured is up to the native control.
        /// </summary>
        [DispId(1)] public virtual extern bool Break { get; set; }
        [DispId(2)] public virtual extern int CDTimeout { get; set; }
        [DispId(3)] public virtual extern bool CDHolding { get; set; }
        [DispId(4)] public virtual extern short CommEvent { get; set; }
        [DispId(5)] public virtual extern short CommID { get; set; }
        [DispId(6)] public virtual extern short CommPort { get; set; }
        [DispId(7)] public virtual extern bool CTSHolding { get; set; }
        [DispId(8)] public virtual extern int CTSTimeout { get; set; }
        [DispId(9)] public virtual extern bool DSRHolding { get; set; }
        [DispId(10)] public virtual extern int DSRTimeout { get; set; }
        [DispId(11)] public virtual extern bool DTREnable { get; set; }
        [DispId(12)] public virtual extern short Handshaking { get; set; }
        /// <summary>
        /// InBufferCount and OutBufferCount are short and cannot report more than 32767.
        /// InBufferCountEx and OutBufferCountEx at DispIds 57 and 58 are their int-typed
        /// counterparts.
        /// </summary>
        [DispId(13)] public virtual extern short InBufferCount { get; set; }
        [DispId(14)] public virtual extern short InBufferSize { get; set; }
        [DispId(15)] public virtual extern short OutBufferCount { get; set; }
        [DispId(16)] public virtual extern short OutBufferSize { get; set; }
        [DispId(17)] public virtual extern short RThreshold { get; set; }
        [DispId(18)] public virtual extern bool RTSEnable { get; set; }
        /// <summary>
        /// Settings is one string, so any parsing and validation of its contents happen in the
        /// native control, not here.
        /// </summary>
        [DispId(19)] public virtual extern string Settings { get; set; }
        [DispId(20)] public virtual extern short SThreshold { get; set; }
        /// <summary>
        /// Input and Output are object, marshalled as VARIANT. A caller must check the runtime type
        /// of what Input returns before using it.
        /// </summary>
        [DispId(21)] public virtual extern object Input { get; set; }
        [DispId(22)] public virtual extern object Output { get; set; }
        [DispId(23)] public virtual extern short InputLen { get; set; }
        [DispId(24)] public virtual extern bool PortOpen { get; set; }
        [DispId(25)] public virtual extern int Interval { get; set; }
        /// <summary>
        /// Protocol, Handshaking, ComType and Priority are typed as short or int, not as the enums
        /// in this library. Enum values have to be cast when assigned, and nothing stops an
        /// out-of-range number.
        /// </summary>
        [DispId(26)] public virtual extern short Protocol { get; set; }
        [DispId(27)] public virtual extern string ModemPhoneNumber { get; set; }
        [DispId(28)] public virtual extern string ModemAnswerString { get; set; }
        [DispId(29)] public virtual extern string ModemInitString { get; set; }
        [DispId(30)] public virtual extern bool ModemConnect { get; set; }
        [DispId(31)] public virtual extern int ModemTimeout { get; set; }
        [DispId(32)] public virtual extern string ModemResult { get; set; }
        [DispId(33)] public virtual extern string FileName { get; set; }
        [DispId(34)] public virtual extern int FileSize { get; set; }
        [DispId(35)] public virtual extern bool FileTransmit { get; set; }
        [DispId(36)] public virtual extern bool FileReceive { get; set; }
        [DispId(37)] public virtual extern bool JobProcessing { get; set; }
        [DispId(38)] public virtual extern string FileDownLoadDir { get; set; }
        [DispId(39)] public virtual extern string ParityReplace { get; set; }
        [DispId(40)] public virtual extern short ComErrors { get; set; }
        [DispId(41)] public virtual extern bool NullDiscard { get; set; }
        [DispId(42)] public virtual extern short InputMode { get; set; }
        [DispId(43)] public virtual extern string ZRelease { get; set; }
        [DispId(44)] public virtual extern bool S3964Master { get; set; }
        [DispId(45)] public virtual extern bool S3964UseBCC { get; set; }
        [DispId(46)] public virtual extern int S3964TQ { get; set; }
        [DispId(47)] public virtual extern int S3964TZ { get; set; }
        [DispId(48)] public virtual extern short S3964Retry { get; set; }
        [DispId(49)] public virtual extern short Priority { get; set; }
        [DispId(50)] public virtual extern short ComType { get; set; }
        [DispId(51)] public virtual extern bool YieldState { get; set; }
        [DispId(52)] public virtual extern short EventChar { get; set; }
        [DispId(53)] public virtual extern short TAPIDeviceId { get; set; }
        [DispId(54)] public virtual extern string TAPIDeviceName { get; set; }
        [DispId(55)] public virtual extern int BufferScale { get; set; }
        [DispId(56)] public virtual extern short TAPIDeviceCount { get; set; }
        [DispId(57)] public virtual extern int InBufferCountEx { get; set; }
        [DispId(58)] public virtual extern int OutBufferCountEx { get; set; }
        [DispId(59)] public virtual extern int YZMODEMBufferSize { get; set; }
        /// <summary>
        /// DPStart, DPStop and Trigger are object, so the native control decides which VARIANT
        /// types it accepts for them.
        /// </summary>
        [DispId(60)] public virtual extern object DPStart { get; set; }
        [DispId(61)] public virtual extern object DPStop { get; set; }
        [DispId(62)] public virtual extern int DPTimeout { get; set; }
        [DispId(63)] public virtual extern int DPLimitLen { get; set; }
        [DispId(64)] public virtual extern short XOFFChar { get; set; }
        [DispId(65)] public virtual extern short XONChar { get; set; }
        [DispId(66)] public virtual extern bool DPCollect { get; set; }
        /// <summary>
        /// hCom is a separate int property from the hWnd window handle at the end.
        /// </summary>
        [DispId(67)] public virtual extern int hCom { get; set; }
        [DispId(68)] public virtual extern int FileOptions { get; set; }
        [DispId(69)] public virtual extern string FileSN { get; set; }
        [DispId(70)] public virtual extern int DataFilter { get; set; }
        [DispId(71)] public virtual extern short FIFOControl { get; set; }
        [DispId(72)] public virtual extern object Trigger { get; set; }
        [DispId(73)] public virtual extern short TriggerAction { get; set; }
        [DispId(74)] public virtual extern int TriggerSignaled { get; set; }
        [DispId(75)] public virtual extern int S3964Event { get; set; }
        [DispId(76)] public virtual extern bool S3964ReportEvent { get; set; }
        [DispId(77)] public virtual extern int TFQFileCount { get; set; }
        /// <summary>
        /// TFQFileSize is the only double-typed property; the other sizes, such as FileSize, are
        /// int.
        /// </summary>
        [DispId(78)] public virtual extern double TFQFileSize { get; set; }
        [DispId(79)] public virtual extern int FileError { get; set; }
        [DispId(80)] public virtual extern bool Connect { get; set; }
        [DispId(81)] public virtual extern string ConnectResult { get; set; }
        [DispId(82)] public virtual extern string ConnectAddress { get; set; }
        [DispId(83)] public virtual extern int ConnectTimeout { get; set; }
        /// <summary>
        /// -515 is the standard dispatch id for a control's window handle. ComAliasName records
        /// that the type library declared it through an alias resolving to a 32-bit int.
        /// </summary>
        [DispId(-515), ComAliasName("System.Int32")] public virtual extern int hWnd { get; set; }
        /// <summary>
        /// These accessors follow the pattern that _DSComEvents_EventProvider implements, where a
        /// removal is matched to a subscription by delegate Equals. A remove_ therefore needs an
        /// equal delegate to stop delivery.
        /// </summary>
        public virtual extern void add_OnComm(_DSComEvents_OnCommEventHandler handler);
        public virtual extern void remove_OnComm(_DSComEvents_OnCommEventHandler handler);
        public virtual extern void add_OnModem(_DSComEvents_OnModemEventHandler handler);
        public virtual extern void remove_OnModem(_DSComEvents_OnModemEventHandler handler);
        public virtual extern void add_OnFileInfo(_DSComEvents_OnFileInfoEventHandler handler);
        public virtual extern void remove_OnFileInfo(_DSComEvents_OnFileInfoEventHandler handler);
        public virtual extern void add_OnDataPacket(_DSComEvents_OnDataPacketEventHandler handler);
        public virtual extern void remove_OnDataPacket(_DSComEvents_OnDataPacketEventHandler handler);
        public virtual extern void add_OnConnect(_DSComEvents_OnConnectEventHandler handler);
        public virtual extern void remove_OnConnect(_DSComEvents_OnConnectEventHandler handler);
    }
}
