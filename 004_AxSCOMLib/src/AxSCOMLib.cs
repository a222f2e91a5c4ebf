/*
 * Adapts the COM event interface of an ActiveX control to Windows Forms events. The multicaster
 * receives each callback from the COM side and packs its arguments into one of the argument
 * classes. It then hands that object to the owning AxSCom's RaiseOnOn method, with the control as
 * sender.
 */
using AxHost = System.Windows.Forms.AxHost;
using System;
using System.Runtime.InteropServices;
using SCOMLib;
namespace AxSCOMLib
{
public class _DSComEvents_OnModemEvent 
{
	public short action;
	public int timeLeft;
		
	public _DSComEvents_OnModemEvent (System.Int16 action, System.Int32 timeLeft) 
	{
		this.action = action;
		this.timeLeft = timeLeft;
	}
}
public class _DSComEvents_OnFileInfoEvent 
{
	public short action;
	public int data;
		
	public _DSComEvents_OnFileInfoEvent (System.Int16 action, System.Int32 data) 
	{
		this.action = action;
		this.data = data;
	}
}
public class _DSComEvents_OnDataPacketEvent 
{
	public short action;
	/// <summary>
	/// Left writable so a handler can swap the packet; the multicaster reads it back after the
	/// handlers run.
	/// </summary>
	public object data;
		
	public _DSComEvents_OnDataPacketEvent (System.Int16 action, System.Object data) 
	{
		this.action = action;
		this.data = data;
	}
}
public class _DSComEvents_OnConnectEvent 
{
	public short action;
	public int timeLeft;
		
	public _DSComEvents_OnConnectEvent (System.Int16 action, System.Int32 timeLeft) 
	{
		this.action = action;
		this.timeLeft = timeLeft;
	}
}
[ClassInterface(ClassInterfaceType.None)]
public class AxSComEventMulticaster : SCOMLib._DSComEvents
{
	/// <summary>
	/// Set only by the constructor; every callback dereferences it, so it must be non-null before
	/// COM fires an event.
	/// </summary>
	AxSCom parent;
		
	
	public AxSComEventMulticaster(AxSCom parent)
	{
		this.parent = parent;
	}	
	 
		
		
	public virtual void OnComm()
	{
		// OnComm carries no arguments, so a plain EventArgs is passed.
		System.EventArgs e = new System.EventArgs();
		parent.RaiseOnOnComm(parent, e);
	} 
	 
		
		
	public virtual void OnModem(System.Int16 action, System.Int32 timeLeft)
	{
		AxSCOMLib._DSComEvents_OnModemEvent e = new _DSComEvents_OnModemEvent(action, timeLeft);
		parent.RaiseOnOnModem(parent, e);
	} 
	 
		
		
	public virtual void OnFileInfo(System.Int16 action, System.Int32 data)
	{
		AxSCOMLib._DSComEvents_OnFileInfoEvent e = new _DSComEvents_OnFileInfoEvent(action, data);
		parent.RaiseOnOnFileInfo(parent, e);
	} 
	 
		
		
	public virtual void OnDataPacket(System.Int16 action, ref System.Object data)
	{
		AxSCOMLib._DSComEvents_OnDataPacketEvent e = new _DSComEvents_OnDataPacketEvent(action, data);
		parent.RaiseOnOnDataPacket(parent, e);
		// Copies the field back into the ref parameter, so a handler that assigns e.data changes
		// what the COM caller gets; if no handler assigns it, the original object is returned.
		data = e.data;
	} 
	 
		
		
	public virtual void OnConnect(System.Int16 action, System.Int32 timeLeft)
	{
		AxSCOMLib._DSComEvents_OnConnectEvent e = new _DSComEvents_OnConnectEvent(action, timeLeft);
		parent.RaiseOnOnConnect(parent, e);
	}
}
/// <summary>
/// Each delegate pairs the sender with one of the argument classes above.
/// </summary>
public delegate void _DSComEvents_OnConnectEventHandler(object sender, AxSCOMLib._DSComEvents_OnConnectEvent e);
public delegate void _DSComEvents_OnDataPacketEventHandler(object sender, AxSCOMLib._DSComEvents_OnDataPacketEvent e);
public delegate void _DSComEvents_OnFileInfoEventHandler(object sender, AxSCOMLib._DSComEvents_OnFileInfoEvent e);
public delegate void _DSComEvents_OnModemEventHandler(object sender, AxSCOMLib._DSComEvents_OnModemEvent e);
}
