/*
 * The same three port state numbers as SCOMOCX_PORT_STATE, under SCOMM_ names.
 */
namespace SCOMLib
{
    public enum SCOMOCX_PORT_STATEX
    {
        SCOMM_PORT_AVAILABLE_BUSY = 2,
        SCOMM_PORT_AVAILABLE_READY = 1,
        SCOMM_PORT_UNAVAILABLE = 0
    }
}
