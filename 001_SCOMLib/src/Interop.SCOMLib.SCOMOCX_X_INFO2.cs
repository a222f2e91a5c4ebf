/*
 * The same transfer progress numbers as SCOMOCX_X_INFO, under SCOMM_ names.
 */
namespace SCOMLib
{
    public enum SCOMOCX_X_INFO2
    {
        SCOMM_BREAK = 2,
        SCOMM_QUEUEFIN = 10,
        SCOMM_RETRY = 4,
        SCOMM_RXFIN = 6,
        SCOMM_RXING = 1,
        SCOMM_SYN = 3,
        SCOMM_TXFIN = 7,
        SCOMM_TXING = 0
    }
}
