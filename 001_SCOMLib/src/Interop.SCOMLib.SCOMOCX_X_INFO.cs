/*
 * Transfer progress codes, using 0 to 4, 6, 7 and 10.
 */
namespace SCOMLib
{
    public enum SCOMOCX_X_INFO
    {
        SCOM_BREAK = 2,
        SCOM_QUEUEFIN = 10,
        SCOM_RETRY = 4,
        SCOM_RXFIN = 6,
        SCOM_RXING = 1,
        SCOM_SYN = 3,
        SCOM_TXFIN = 7,
        SCOM_TXING = 0
    }
}
