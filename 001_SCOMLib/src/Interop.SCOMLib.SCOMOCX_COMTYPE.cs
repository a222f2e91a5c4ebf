/*
 * Connection type codes.
 */
namespace SCOMLib
{
    public enum SCOMOCX_COMTYPE
    {
        /// <summary>
        /// The values are not sequential: RS232 is 0, RS485 is 1, TAPI is 2, ISDN is 10, and the
        /// two socket types are 0x15 (21) and 0x16 (22).
        /// </summary>
        COMTYPE_ISDN = 10,
        COMTYPE_RS232 = 0,
        COMTYPE_RS485 = 1,
        COMTYPE_TAPI = 2,
        COMTYPE_WINSOCK_CLIENT = 0x16,
        COMTYPE_WINSOCK_SERVER = 0x15
    }
}
