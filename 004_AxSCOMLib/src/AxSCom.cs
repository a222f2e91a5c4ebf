/*
 * Hosts a serial communication ActiveX control, identified by the class id in the Clsid attribute,
 * as a Windows Forms control so that forms can place it and call it like a managed object. Every
 * property and method forwards to the control's _DSCom interface held in ocx, and throws
 * InvalidActiveXStateException while that interface is not available. AxHost drives the lifecycle:
 * AttachInterfaces fills ocx from the created object, CreateSink connects an event sink to the
 * control's _DSComEvents connection point, and DetachSink disconnects it. Five events keep their
 * subscribers in private delegate fields, and the internal RaiseOn methods invoke those delegates.
 */
using AxSCOMLib;
using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;


namespace AxSCOMLib {
	/// <summary>
	/// OnComm is the event a designer wires up by default, for example when the control is
	/// double-clicked on a form. The Clsid attribute carries the same GUID that the constructor
	/// passes to AxHost.
	/// </summary>
	[DefaultEvent("OnComm")]
	[AxHost.Clsid("{41257c33-e153-408f-833e-cfbd47b0ccd5}")]
	[DesignTimeVisible(true)]
	public class AxSCom : System.Windows.Forms.AxHost
	{
		/// <summary>
		/// Typed interface to the hosted control. It is null until AttachInterfaces succeeds, and
		/// every member checks it first, so a call made before then fails with
		/// InvalidActiveXStateException rather than a NullReferenceException.
		/// </summary>
		private SCOMLib._DSCom ocx;

		/// <summary>
		/// Sink object built in CreateSink with a reference back to this wrapper. It is the object
		/// handed to the control's connection point for _DSComEvents calls.
		/// </summary>
		private AxSComEventMulticaster eventMulticaster;
		/// <summary>
		/// Connection handle returned when the sink is attached; DetachSink calls Disconnect on it.
		/// It stays null if CreateSink failed before the assignment.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;

		/// <summary>
		/// Backing delegates for the five events. Each holds the combined handler list built by the
		/// add and remove accessors and is null while nothing is subscribed.
		/// </summary>
		private EventHandler onComm;

		/// <summary>
		/// OnComm uses the plain EventHandler and EventArgs signature, while this field and the
		/// three after it use dedicated delegate types whose second argument is a per-event object.
		/// </summary>
		private _DSComEvents_OnModemEventHandler onModem;

		private _DSComEvents_OnFileInfoEventHandler onFileInfo;

		private _DSComEvents_OnDataPacketEventHandler onDataPacket;

		private _DSComEvents_OnConnectEventHandler onConnect;

		/// <summary>
		/// Passes the class id without braces to AxHost, which uses it to create the ActiveX object
		/// when the control needs it. It is the same GUID as in the Clsid attribute.
		/// </summary>
		public AxSCom() : base("41257c33-e153-408f-833e-cfbd47b0ccd5")
		{
			// Registers AboutBox so that the host's About command calls into the control; that
			// path throws too if the control is not yet attached.
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}

		/// <summary>
		/// DispId 1 ties this property to the member of the same id on the control's dispatch
		/// interface. The Hidden setting stops the designer from writing the value into form
		/// initialization code, so the control's own state decides it at run time.
		/// </summary>
		[DispId(1)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Break
		{
			get
			{
				// Same guard as every member below: when ocx is null, the exception names the
				// member and says whether the access was a get, a set or a method call.
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Break", AxHost.ActiveXInvokeKind.PropertyGet);
				// The value is read from the control on every access; the wrapper keeps no copy,
				// so two reads can differ.
				return ocx.Break;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Break", AxHost.ActiveXInvokeKind.PropertySet);
				// Written through immediately with no checks here, so any range or state errors
				// come from the control itself.
				ocx.Break = value;
			}
		}

		/// <summary>
		/// The order of the two attributes differs from property to property and has no effect;
		/// only the DispId value links the property to the control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(2)]
		public virtual int CDTimeout
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CDTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
				// Typed int on the managed side; the control's value passes through unchanged.
				return ocx.CDTimeout;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CDTimeout", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CDTimeout = value;
			}
		}

		/// <summary>
		/// Each property here has a setter, and the wrapper forwards every write regardless;
		/// whether the control accepts a write is up to the control.
		/// </summary>
		[DispId(3)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CDHolding
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CDHolding", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CDHolding;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CDHolding", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CDHolding = value;
			}
		}

		/// <summary>
		/// Declared short, so only values from -32768 to 32767 can pass through this property in
		/// either direction.
		/// </summary>
		[DispId(4)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short CommEvent
		{
			get
			{
				// Because the throw happens here and not inside ocx, the exception names CommEvent
				// and PropertyGet, which shows which access ran before attachment.
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CommEvent", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CommEvent;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CommEvent", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CommEvent = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(5)]
		public virtual short CommID
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CommID", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CommID;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CommID", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CommID = value;
			}
		}

		/// <summary>
		/// A short value forwarded as given; nothing here checks it against ports that exist.
		/// </summary>
		[DispId(6)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short CommPort
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CommPort", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CommPort;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CommPort", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CommPort = value;
			}
		}

		/// <summary>
		/// Read and written the same way as CDHolding, through its own DispId 7.
		/// </summary>
		[DispId(7)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CTSHolding
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CTSHolding", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CTSHolding;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CTSHolding", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CTSHolding = value;
			}
		}

		/// <summary>
		/// An int-typed value, unlike the short-typed values around it; the wrapper does not
		/// convert between them.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(8)]
		public virtual int CTSTimeout
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CTSTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CTSTimeout;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CTSTimeout", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CTSTimeout = value;
			}
		}

		[DispId(9)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool DSRHolding
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DSRHolding", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DSRHolding;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DSRHolding", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DSRHolding = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(10)]
		public virtual int DSRTimeout
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DSRTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DSRTimeout;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DSRTimeout", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DSRTimeout = value;
			}
		}

		[DispId(11)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool DTREnable
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DTREnable", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DTREnable;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DTREnable", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DTREnable = value;
			}
		}

		/// <summary>
		/// Forwarded as a short with no mapping to named values in this wrapper.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(12)]
		public virtual short Handshaking
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Handshaking", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Handshaking;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Handshaking", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Handshaking = value;
			}
		}

		/// <summary>
		/// Through this short-typed property a count can only range from -32768 to 32767;
		/// InBufferCountEx at DispId 57 carries the same kind of name with an int type.
		/// </summary>
		[DispId(13)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short InBufferCount
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InBufferCount", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.InBufferCount;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InBufferCount", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.InBufferCount = value;
			}
		}

		/// <summary>
		/// A caller holding an int must cast to short. An unchecked cast of 40000 gives -25536, and
		/// that is the value the control then receives.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(14)]
		public virtual short InBufferSize
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InBufferSize", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.InBufferSize;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InBufferSize", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.InBufferSize = value;
			}
		}

		/// <summary>
		/// Short-typed like InBufferCount; OutBufferCountEx at DispId 58 is the int-typed property
		/// with a matching name.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(15)]
		public virtual short OutBufferCount
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OutBufferCount", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.OutBufferCount;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OutBufferCount", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.OutBufferCount = value;
			}
		}

		[DispId(16)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short OutBufferSize
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OutBufferSize", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.OutBufferSize;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OutBufferSize", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.OutBufferSize = value;
			}
		}

		[DispId(17)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short RThreshold
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RThreshold", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.RThreshold;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RThreshold", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.RThreshold = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(18)]
		public virtual bool RTSEnable
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RTSEnable", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.RTSEnable;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RTSEnable", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.RTSEnable = value;
			}
		}

		/// <summary>
		/// A string forwarded as is; any format the control expects is checked by the control, not
		/// here.
		/// </summary>
		[DispId(19)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string Settings
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Settings", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Settings;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Settings", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Settings = value;
			}
		}

		[DispId(20)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short SThreshold
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SThreshold", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.SThreshold;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SThreshold", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.SThreshold = value;
			}
		}

		/// <summary>
		/// Typed object, so the value crosses to the control as a COM VARIANT. The kind of value
		/// that comes back is decided by the control, and the caller must check it before casting.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(21)]
		public virtual object Input
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Input", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Input;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Input", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Input = value;
			}
		}

		/// <summary>
		/// Also VARIANT-typed; whatever object is assigned is marshaled as given, and the control
		/// decides which kinds it accepts.
		/// </summary>
		[DispId(22)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object Output
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Output", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Output;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Output", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Output = value;
			}
		}

		/// <summary>
		/// Short-typed, with the same range limit as the other short properties.
		/// </summary>
		[DispId(23)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short InputLen
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InputLen", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.InputLen;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InputLen", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.InputLen = value;
			}
		}

		/// <summary>
		/// A bool forwarded to the control; any failure on write surfaces as an exception from ocx,
		/// not from this wrapper.
		/// </summary>
		[DispId(24)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool PortOpen
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("PortOpen", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PortOpen;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("PortOpen", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PortOpen = value;
			}
		}

		/// <summary>
		/// Int-typed and passed through without unit conversion.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(25)]
		public virtual int Interval
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Interval", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Interval;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Interval", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Interval = value;
			}
		}

		[DispId(26)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short Protocol
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Protocol", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Protocol;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Protocol", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Protocol = value;
			}
		}

		/// <summary>
		/// String property forwarded without trimming or validation.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(27)]
		public virtual string ModemPhoneNumber
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemPhoneNumber", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ModemPhoneNumber;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemPhoneNumber", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ModemPhoneNumber = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(28)]
		public virtual string ModemAnswerString
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemAnswerString", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ModemAnswerString;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemAnswerString", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ModemAnswerString = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(29)]
		public virtual string ModemInitString
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemInitString", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ModemInitString;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemInitString", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ModemInitString = value;
			}
		}

		/// <summary>
		/// A bool written straight to the control; the call returns only after ocx returns.
		/// </summary>
		[DispId(30)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ModemConnect
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemConnect", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ModemConnect;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemConnect", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ModemConnect = value;
			}
		}

		[DispId(31)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ModemTimeout
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ModemTimeout;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemTimeout", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ModemTimeout = value;
			}
		}

		[DispId(32)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ModemResult
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemResult", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ModemResult;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ModemResult", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ModemResult = value;
			}
		}

		/// <summary>
		/// The string is passed as given; the wrapper does not resolve or check paths.
		/// </summary>
		[DispId(33)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string FileName
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileName;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileName = value;
			}
		}

		/// <summary>
		/// Int-typed, so values above 2147483647 cannot be represented through this property.
		/// </summary>
		[DispId(34)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int FileSize
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileSize", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileSize;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileSize", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileSize = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(35)]
		public virtual bool FileTransmit
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileTransmit", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileTransmit;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileTransmit", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileTransmit = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(36)]
		public virtual bool FileReceive
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileReceive", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileReceive;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileReceive", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileReceive = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(37)]
		public virtual bool JobProcessing
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("JobProcessing", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.JobProcessing;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("JobProcessing", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.JobProcessing = value;
			}
		}

		[DispId(38)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string FileDownLoadDir
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileDownLoadDir", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileDownLoadDir;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileDownLoadDir", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileDownLoadDir = value;
			}
		}

		[DispId(39)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ParityReplace
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ParityReplace", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ParityReplace;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ParityReplace", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ParityReplace = value;
			}
		}

		/// <summary>
		/// Short-typed and forwarded both ways without interpretation.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(40)]
		public virtual short ComErrors
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ComErrors", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ComErrors;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ComErrors", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ComErrors = value;
			}
		}

		[DispId(41)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool NullDiscard
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("NullDiscard", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.NullDiscard;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("NullDiscard", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.NullDiscard = value;
			}
		}

		[DispId(42)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short InputMode
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InputMode", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.InputMode;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InputMode", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.InputMode = value;
			}
		}

		[DispId(43)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ZRelease
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ZRelease", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ZRelease;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ZRelease", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ZRelease = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(44)]
		public virtual bool S3964Master
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964Master", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.S3964Master;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964Master", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.S3964Master = value;
			}
		}

		[DispId(45)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool S3964UseBCC
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964UseBCC", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.S3964UseBCC;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964UseBCC", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.S3964UseBCC = value;
			}
		}

		[DispId(46)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int S3964TQ
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964TQ", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.S3964TQ;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964TQ", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.S3964TQ = value;
			}
		}

		[DispId(47)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int S3964TZ
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964TZ", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.S3964TZ;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964TZ", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.S3964TZ = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(48)]
		public virtual short S3964Retry
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964Retry", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.S3964Retry;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964Retry", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.S3964Retry = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(49)]
		public virtual short Priority
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Priority", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Priority;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Priority", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Priority = value;
			}
		}

		[DispId(50)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short ComType
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ComType", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ComType;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ComType", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ComType = value;
			}
		}

		[DispId(51)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool YieldState
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("YieldState", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.YieldState;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("YieldState", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.YieldState = value;
			}
		}

		[DispId(52)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short EventChar
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("EventChar", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.EventChar;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("EventChar", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.EventChar = value;
			}
		}

		[DispId(53)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short TAPIDeviceId
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TAPIDeviceId", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TAPIDeviceId;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TAPIDeviceId", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TAPIDeviceId = value;
			}
		}

		[DispId(54)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string TAPIDeviceName
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TAPIDeviceName", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TAPIDeviceName;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TAPIDeviceName", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TAPIDeviceName = value;
			}
		}

		/// <summary>
		/// Int-typed, forwarded unchanged.
		/// </summary>
		[DispId(55)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int BufferScale
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BufferScale", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.BufferScale;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BufferScale", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.BufferScale = value;
			}
		}

		[DispId(56)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short TAPIDeviceCount
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TAPIDeviceCount", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TAPIDeviceCount;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TAPIDeviceCount", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TAPIDeviceCount = value;
			}
		}

		/// <summary>
		/// The int-typed member at DispId 57, next to the short-typed InBufferCount at DispId 13.
		/// </summary>
		[DispId(57)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int InBufferCountEx
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InBufferCountEx", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.InBufferCountEx;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("InBufferCountEx", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.InBufferCountEx = value;
			}
		}

		/// <summary>
		/// The int-typed member at DispId 58, next to the short-typed OutBufferCount.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(58)]
		public virtual int OutBufferCountEx
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OutBufferCountEx", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.OutBufferCountEx;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OutBufferCountEx", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.OutBufferCountEx = value;
			}
		}

		[DispId(59)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int YZMODEMBufferSize
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("YZMODEMBufferSize", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.YZMODEMBufferSize;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("YZMODEMBufferSize", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.YZMODEMBufferSize = value;
			}
		}

		/// <summary>
		/// VARIANT-typed like Input and Output; the object's runtime type is kept as marshaled from
		/// the control.
		/// </summary>
		[DispId(60)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object DPStart
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPStart", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DPStart;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPStart", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DPStart = value;
			}
		}

		/// <summary>
		/// VARIANT-typed, handled the same way as DPStart.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(61)]
		public virtual object DPStop
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPStop", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DPStop;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPStop", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DPStop = value;
			}
		}

		[DispId(62)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DPTimeout
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DPTimeout;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPTimeout", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DPTimeout = value;
			}
		}

		[DispId(63)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DPLimitLen
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPLimitLen", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DPLimitLen;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPLimitLen", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DPLimitLen = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(64)]
		public virtual short XOFFChar
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("XOFFChar", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.XOFFChar;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("XOFFChar", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.XOFFChar = value;
			}
		}

		[DispId(65)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short XONChar
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("XONChar", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.XONChar;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("XONChar", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.XONChar = value;
			}
		}

		[DispId(66)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool DPCollect
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPCollect", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DPCollect;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DPCollect", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DPCollect = value;
			}
		}

		/// <summary>
		/// Browsable(false) keeps this out of the property grid, unlike most properties here.
		/// ComAliasName records the alias System.Int32 for the member's type, and the managed type
		/// is a 32-bit int.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(67)]
		[ComAliasName("System.Int32")]
		public virtual int hCom
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("hCom", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.hCom;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("hCom", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.hCom = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(68)]
		public virtual int FileOptions
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileOptions", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileOptions;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileOptions", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileOptions = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(69)]
		public virtual string FileSN
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileSN", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileSN;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileSN", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileSN = value;
			}
		}

		[DispId(70)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DataFilter
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DataFilter", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DataFilter;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("DataFilter", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DataFilter = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(71)]
		public virtual short FIFOControl
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FIFOControl", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FIFOControl;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FIFOControl", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FIFOControl = value;
			}
		}

		/// <summary>
		/// Another VARIANT-typed property; the wrapper neither converts nor inspects the object.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(72)]
		public virtual object Trigger
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Trigger", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Trigger;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Trigger", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Trigger = value;
			}
		}

		[DispId(73)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short TriggerAction
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TriggerAction", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TriggerAction;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TriggerAction", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TriggerAction = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(74)]
		public virtual int TriggerSignaled
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TriggerSignaled", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TriggerSignaled;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TriggerSignaled", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TriggerSignaled = value;
			}
		}

		[DispId(75)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int S3964Event
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964Event", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.S3964Event;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964Event", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.S3964Event = value;
			}
		}

		[DispId(76)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool S3964ReportEvent
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964ReportEvent", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.S3964ReportEvent;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("S3964ReportEvent", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.S3964ReportEvent = value;
			}
		}

		[DispId(77)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int TFQFileCount
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TFQFileCount", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TFQFileCount;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TFQFileCount", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TFQFileCount = value;
			}
		}

		/// <summary>
		/// The only double-typed property in the wrapper; the value is returned as the control
		/// reports it.
		/// </summary>
		[DispId(78)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double TFQFileSize
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TFQFileSize", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TFQFileSize;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("TFQFileSize", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TFQFileSize = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(79)]
		public virtual int FileError
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileError", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FileError;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("FileError", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FileError = value;
			}
		}

		/// <summary>
		/// A bool forwarded to the control, with the same guard as the others.
		/// </summary>
		[DispId(80)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Connect
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Connect", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Connect;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Connect", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Connect = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(81)]
		public virtual string ConnectResult
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ConnectResult", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ConnectResult;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ConnectResult", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ConnectResult = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(82)]
		public virtual string ConnectAddress
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ConnectAddress", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ConnectAddress;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ConnectAddress", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ConnectAddress = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(83)]
		public virtual int ConnectTimeout
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ConnectTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ConnectTimeout;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ConnectTimeout", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ConnectTimeout = value;
			}
		}

		/// <summary>
		/// DispId -515 is the standard OLE dispatch id for a window handle property. Like hCom, it
		/// is hidden from the property grid and typed as a 32-bit int.
		/// </summary>
		[Browsable(false)]
		[DispId(-515)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("System.Int32")]
		public virtual int hWnd
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.hWnd;
			}
			set
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.hWnd = value;
			}
		}

		/// <summary>
		/// Handlers are combined into onComm. Synchronized on both accessors locks this instance,
		/// so concurrent subscribe and unsubscribe calls do not lose each other's updates.
		/// </summary>
		public event EventHandler OnComm
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				// Combine with a null field returns the new handler alone, so the first
				// subscription needs no special case. Adding A, then B, then A gives the list A,
				// B, A, and A then runs twice.
				onComm = (EventHandler)Delegate.Combine(onComm, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				// Remove drops the last matching occurrence, so A, B, A becomes A, B. It returns
				// null once the list is empty, which the null check in RaiseOnOnComm relies on,
				// and removing a handler that was never added leaves the list unchanged.
				onComm = (EventHandler)Delegate.Remove(onComm, value);
			}
		}

		/// <summary>
		/// Same accessor pattern as OnComm. All five events lock on this same instance, so their
		/// accessors never run at the same time.
		/// </summary>
		public event _DSComEvents_OnModemEventHandler OnModem
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onModem = (_DSComEvents_OnModemEventHandler)Delegate.Combine(onModem, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onModem = (_DSComEvents_OnModemEventHandler)Delegate.Remove(onModem, value);
			}
		}

		/// <summary>
		/// Combine and Remove behave as for OnComm, on the onFileInfo field.
		/// </summary>
		public event _DSComEvents_OnFileInfoEventHandler OnFileInfo
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onFileInfo = (_DSComEvents_OnFileInfoEventHandler)Delegate.Combine(onFileInfo, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onFileInfo = (_DSComEvents_OnFileInfoEventHandler)Delegate.Remove(onFileInfo, value);
			}
		}

		/// <summary>
		/// Same pattern, on the onDataPacket field.
		/// </summary>
		public event _DSComEvents_OnDataPacketEventHandler OnDataPacket
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onDataPacket = (_DSComEvents_OnDataPacketEventHandler)Delegate.Combine(onDataPacket, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onDataPacket = (_DSComEvents_OnDataPacketEventHandler)Delegate.Remove(onDataPacket, value);
			}
		}

		/// <summary>
		/// Same pattern, on the onConnect field.
		/// </summary>
		public event _DSComEvents_OnConnectEventHandler OnConnect
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onConnect = (_DSComEvents_OnConnectEventHandler)Delegate.Combine(onConnect, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onConnect = (_DSComEvents_OnConnectEventHandler)Delegate.Remove(onConnect, value);
			}
		}

		/// <summary>
		/// Forwards its three arguments unchanged and returns the control's short result. lpData
		/// and cbData are passed separately, and the wrapper does not compare cbData with the
		/// string's length.
		/// </summary>
		public virtual short ComOutput(short hWnd, string lpData, short cbData)
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("ComOutput", AxHost.ActiveXInvokeKind.MethodInvoke);
			// The result is returned without interpretation; any meaning of its values is defined
			// by the control.
			short num = ocx.ComOutput(hWnd, lpData, cbData);
			return num;
		}

		/// <summary>
		/// lpData is passed by reference, so after the call the caller's variable holds whatever
		/// object the control left there, possibly a different object from the one passed in.
		/// </summary>
		public virtual short ComInput(short hWnd, ref object lpData, short cbData)
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("ComInput", AxHost.ActiveXInvokeKind.MethodInvoke);
			short num = ocx.ComInput(hWnd, ref lpData, cbData);
			return num;
		}

		/// <summary>
		/// Forwards the short argument and returns the control's short answer unchanged.
		/// </summary>
		public virtual short PortPresent(short portNumber)
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("PortPresent", AxHost.ActiveXInvokeKind.MethodInvoke);
			short num = ocx.PortPresent(portNumber);
			return num;
		}

		/// <summary>
		/// Four ints are passed by value; the bool result is the control's answer and is not
		/// checked here.
		/// </summary>
		public virtual bool SetProtFlags(int flags, int data, int flagsEx, int dataEx)
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("SetProtFlags", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool flag = ocx.SetProtFlags(flags, data, flagsEx, dataEx);
			return flag;
		}

		/// <summary>
		/// All four arguments are ref: the control sees their values on entry and may overwrite
		/// them, so the caller reads results from its own variables after the call.
		/// </summary>
		public virtual bool GetProtFlags(ref int flags, ref int data, ref int flagsEx, ref int dataEx)
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("GetProtFlags", AxHost.ActiveXInvokeKind.MethodInvoke);
			bool flag = ocx.GetProtFlags(ref flags, ref data, ref flagsEx, ref dataEx);
			return flag;
		}

		/// <summary>
		/// Both ints go to the control as given, and its int result comes back unchanged; the
		/// wrapper does no range or count checks.
		/// </summary>
		public virtual int ReadBytes(int dataAddress, int dataCount)
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("ReadBytes", AxHost.ActiveXInvokeKind.MethodInvoke);
			int num = ocx.ReadBytes(dataAddress, dataCount);
			return num;
		}

		/// <summary>
		/// Forwarded the same way as ReadBytes.
		/// </summary>
		public virtual int WriteBytes(int dataAddress, int dataCount)
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("WriteBytes", AxHost.ActiveXInvokeKind.MethodInvoke);
			int num = ocx.WriteBytes(dataAddress, dataCount);
			return num;
		}

		/// <summary>
		/// Reachable both directly and through the delegate registered in the constructor; both
		/// paths throw if ocx is not yet set.
		/// </summary>
		public virtual void AboutBox()
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.AboutBox();
		}

		/// <summary>
		/// AxHost calls this to hook up events. Any exception is swallowed, which leaves the
		/// control usable for properties and methods but without event delivery, and leaves cookie
		/// null if the failure came before its assignment.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				// The sink is created first because the cookie constructor needs it, and it gets
				// this wrapper so it can refer back to it.
				eventMulticaster = new AxSComEventMulticaster(this);
				// Uses ocx, so it depends on AttachInterfaces having run. The typeof argument
				// selects the outgoing interface to connect, and the sink must implement that
				// interface or the connection attempt fails.
				this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(SCOMLib._DSComEvents));
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// AxHost calls this when the control's connection to the ActiveX object is being released.
		/// Disconnect ends the advise connection so the control stops calling the sink. Exceptions
		/// are swallowed, including the one raised when cookie is null because CreateSink never
		/// connected.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				// Every failure here is absorbed, so teardown continues even when the disconnect
				// did not succeed.
				this.cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// AxHost calls this after creating the ActiveX object. GetOcx returns that object, and the
		/// cast fixes it to the _DSCom interface that all members use.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				// If the cast throws, the catch keeps ocx at its previous value, null on first
				// attach, and every property and method then throws InvalidActiveXStateException.
				ocx = (SCOMLib._DSCom)GetOcx();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Invokes the OnComm handlers in subscription order with the sender and arguments it
		/// receives, and does nothing when none are subscribed. Internal, so code outside this
		/// assembly cannot raise the event.
		/// </summary>
		internal void RaiseOnOnComm(object sender, EventArgs e)
		{
			if (onComm != null)
			{
				// An exception thrown by a handler propagates to the caller and stops the
				// remaining handlers in the list from running.
				onComm(sender, e);
			}
		}

		/// <summary>
		/// Same null check and invocation as RaiseOnOnComm, with the modem event's argument object
		/// passed through unchanged.
		/// </summary>
		internal void RaiseOnOnModem(object sender, _DSComEvents_OnModemEvent e)
		{
			if (onModem != null)
			{
				onModem(sender, e);
			}
		}

		/// <summary>
		/// Passes the file-info argument object through to onFileInfo subscribers.
		/// </summary>
		internal void RaiseOnOnFileInfo(object sender, _DSComEvents_OnFileInfoEvent e)
		{
			if (onFileInfo != null)
			{
				onFileInfo(sender, e);
			}
		}

		/// <summary>
		/// Passes the data-packet argument object through to onDataPacket subscribers.
		/// </summary>
		internal void RaiseOnOnDataPacket(object sender, _DSComEvents_OnDataPacketEvent e)
		{
			if (onDataPacket != null)
			{
				onDataPacket(sender, e);
			}
		}

		/// <summary>
		/// The last of the five raise methods; like the others, it runs its handlers synchronously
		/// on the calling thread.
		/// </summary>
		internal void RaiseOnOnConnect(object sender, _DSComEvents_OnConnectEvent e)
		{
			if (onConnect != null)
			{
				onConnect(sender, e);
			}
		}
	}
}
