/*
 * Port states: 0 means unavailable, and any nonzero value means the port exists, 1 ready and 2
 * busy.
 */
namespace SCOMLib
{
    public enum SCOMOCX_PORT_STATE
    {
        SCOM_PORT_AVAILABLE_BUSY = 2,
        SCOM_PORT_AVAILABLE_READY = 1,
        SCOM_PORT_UNAVAILABLE = 0
    }
}
