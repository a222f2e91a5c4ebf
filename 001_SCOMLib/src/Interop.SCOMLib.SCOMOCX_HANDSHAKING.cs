/*
 * Handshake modes built from three bits: XON/XOFF is 1, the RTS/CTS pair is 2, and the DTR/DSR
 * pair is 4.
 */
namespace SCOMLib
{
    public enum SCOMOCX_HANDSHAKING
    {
        /// <summary>
        /// Paired names share a value, and combinations are sums of the bits. For example,
        /// DSRCTSXONXOFF and DTRRTSXONXOFF are both 4|2|1 = 7.
        /// </summary>
        SCOMM_HANDSHAKE_CTS = 2,
        SCOMM_HANDSHAKE_CTSXONXOFF = 3,
        SCOMM_HANDSHAKE_DSR = 4,
        SCOMM_HANDSHAKE_DSRCTS = 6,
        SCOMM_HANDSHAKE_DSRCTSXONXOFF = 7,
        SCOMM_HANDSHAKE_DSRXONXOFF = 5,
        SCOMM_HANDSHAKE_DTR = 4,
        SCOMM_HANDSHAKE_DTRRTS = 6,
        SCOMM_HANDSHAKE_DTRRTSXONXOFF = 7,
        SCOMM_HANDSHAKE_DTRXONXOFF = 5,
        SCOMM_HANDSHAKE_NONE = 0,
        SCOMM_HANDSHAKE_RTS = 2,
        SCOMM_HANDSHAKE_RTSXONXOFF = 3,
        SCOMM_HANDSHAKE_XONXOFF = 1
    }
}
