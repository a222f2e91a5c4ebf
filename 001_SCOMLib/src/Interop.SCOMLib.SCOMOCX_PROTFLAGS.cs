/*
 * Protocol option flags. Each member is a distinct single bit, so members can be combined with OR.
 */
namespace SCOMLib
{
    public enum SCOMOCX_PROTFLAGS
    {
        /// <summary>
        /// The bits are grouped by protocol. ZMODEM uses 1, 2, 0x20 and 0x40; YMODEM uses 0x100 and
        /// 0x200; SET_SYN_TIMEOUT is 0x800; and the ASCII options span 0x1000 up to 0x100000.
        /// </summary>
        FLAG_ASCII_ADD_CR_BEFORE_LF = 0x20000,
        FLAG_ASCII_ADD_LF_AFTER_CR = 0x10000,
        FLAG_ASCII_RX_CONTINUE_ON_EOF = 0x40000,
        FLAG_ASCII_STRIP_CR = 0x1000,
        FLAG_ASCII_STRIP_EOF = 0x4000,
        FLAG_ASCII_STRIP_LF = 0x2000,
        FLAG_ASCII_STRIP_NULL = 0x8000,
        FLAG_ASCII_TIMEOUT = 0x100000,
        FLAG_ASCII_TX_STOP_ON_EOF = 0x80000,
        FLAG_SET_SYN_TIMEOUT = 0x800,
        FLAG_YMODEM_LNAI = 0x200,
        FLAG_YMODEM_USE_G = 0x100,
        FLAG_ZMODEM_CRC32 = 0x20,
        FLAG_ZMODEM_FDX = 1,
        FLAG_ZMODEM_LNAI = 0x40,
        FLAG_ZMODEM_OVIO = 2
    }
}
