/*
 * Transfer protocol codes.
 */
namespace SCOMLib
{
    public enum SCOMOCX_PROTOCOLS
    {
        /// <summary>
        /// The values run from 0 to 9, with 6 carried by both ZMODEM_SAFE and ZMODEM_SAVE.
        /// Converting 6 back to a name therefore yields only one of the two.
        /// </summary>
        PROTOCOL_3964 = 7,
        PROTOCOL_ASCII = 0,
        PROTOCOL_KERMIT = 9,
        PROTOCOL_XMODEM = 1,
        PROTOCOL_XMODEMCRC = 2,
        PROTOCOL_YMODEM = 3,
        PROTOCOL_YMODEMBATCH = 4,
        PROTOCOL_YMODEMBATCH_G = 8,
        PROTOCOL_ZMODEM = 5,
        PROTOCOL_ZMODEM_SAFE = 6,
        PROTOCOL_ZMODEM_SAVE = 6
    }
}
