/*
 * The same four connect status numbers as SCOMOCX_CONNECT_INFO, under SCOMM_ names.
 */
namespace SCOMLib
{
    public enum SCOMOCX_CONNECT_INFO2
    {
        SCOMM_CONNECT_FAILED = 0x22,
        SCOMM_CONNECT_INFO = 0x20,
        SCOMM_CONNECT_OK = 0x21,
        SCOMM_CONNECT_TAPI_RING = 0x26
    }
}
