namespace SCOMLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The add_/remove_ pairs for the _DSComEvents events. On a COM object the runtime hands these
    /// calls to _DSComEvents_EventProvider, named below.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden), ComEventInterface(typeof(_DSComEvents), typeof(_DSComEvents_EventProvider))]
    public interface _DSComEvents_Event
    {
        void add_OnComm(_DSComEvents_OnCommEventHandler handler);
        void remove_OnComm(_DSComEvents_OnCommEventHandler handler);
        void add_OnModem(_DSComEvents_OnModemEventHandler handler);
        void remove_OnModem(_DSComEvents_OnModemEventHandler handler);
        void add_OnFileInfo(_DSComEvents_OnFileInfoEventHandler handler);
        void remove_OnFileInfo(_DSComEvents_OnFileInfoEventHandler handler);
        void add_OnDataPacket(_DSComEvents_OnDataPacketEventHandler handler);
        void remove_OnDataPacket(_DSComEvents_OnDataPacketEventHandler handler);
        void add_OnConnect(_DSComEvents_OnConnectEventHandler handler);
        void remove_OnConnect(_DSComEvents_OnConnectEventHandler handler);
    }
}
