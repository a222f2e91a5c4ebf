/*
 * Receive-side file options numbered 1 to 8. Every value fits in the low four bits.
 */
namespace SCOMLib
{
    public enum SCOMOCX_FOFLAGS1
    {
        FO_ZM_RX_APPEND = 3,
        FO_ZM_RX_CHANGE_NAME = 8,
        FO_ZM_RX_IF_ABSENT = 6,
        FO_ZM_RX_IF_CRC = 2,
        FO_ZM_RX_IF_DIFFERENT = 5,
        FO_ZM_RX_NEWER = 7,
        FO_ZM_RX_NEWER_OR_LONGER = 1,
        FO_ZM_RX_REPLACE = 4
    }
}
