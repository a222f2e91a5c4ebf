/*
 * Connect status codes 0x20, 0x21, 0x22 and 0x26 (32, 33, 34 and 38).
 */
namespace SCOMLib
{
    public enum SCOMOCX_CONNECT_INFO
    {
        SCOM_CONNECT_FAILED = 0x22,
        SCOM_CONNECT_INFO = 0x20,
        SCOM_CONNECT_OK = 0x21,
        SCOM_CONNECT_TAPI_RING = 0x26
    }
}
