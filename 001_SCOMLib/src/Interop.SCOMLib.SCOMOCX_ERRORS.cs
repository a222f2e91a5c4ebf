/*
 * Port error codes.
 */
namespace SCOMLib
{
    public enum SCOMOCX_ERRORS
    {
        /// <summary>
        /// The 0x3e9 to 0x3f3 values run from 1001 to 1011, and the transmit and receive failures
        /// use 0x7d0 and 0x7d1 (2000 and 2001). MSCOMOCX_ERRORS and SCOMM_ERRORS reuse these
        /// numbers under other names.
        /// </summary>
        SCOMM_ER_BREAK = 0x3e9,
        SCOMM_ER_CDTO = 0x3ef,
        SCOMM_ER_CTSTO = 0x3ea,
        SCOMM_ER_DCB = 0x3f3,
        SCOMM_ER_DSRTO = 0x3eb,
        SCOMM_ER_FRAME = 0x3ec,
        SCOMM_ER_OVERRUN = 0x3ee,
        SCOMM_ER_RXFAILED = 0x7d1,
        SCOMM_ER_RXOVER = 0x3f0,
        SCOMM_ER_RXPARITY = 0x3f1,
        SCOMM_ER_TXFAILED = 0x7d0,
        SCOMM_ER_TXFULL = 0x3f2
    }
}
