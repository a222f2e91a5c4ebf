/*
 * Event flags for the 3964 protocol that can be combined with bitwise OR.
 */
namespace SCOMLib
{
    public enum SCOMOCX_3964_EVENTS
    {
        /// <summary>
        /// Each member is a single bit. EV_3964_FROM_RX (0x20000000) and EV_3964_FROM_TX
        /// (0x10000000) sit far above the low-byte values 1 to 0x80, so they never collide with
        /// them.
        /// </summary>
        EV_3964_ACK = 0x40,
        EV_3964_FROM_RX = 0x20000000,
        EV_3964_FROM_TX = 0x10000000,
        EV_3964_NAK = 0x80,
        EV_3964_RX_PACKET = 0x10,
        EV_3964_SYN_MASTER = 4,
        EV_3964_SYN_OK = 1,
        EV_3964_SYN_RETRY = 2,
        EV_3964_SYN_TIMEOUT = 8,
        EV_3964_TX_PACKET = 0x20
    }
}
