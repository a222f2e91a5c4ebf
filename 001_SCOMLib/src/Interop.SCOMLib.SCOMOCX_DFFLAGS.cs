/*
 * Data filter flags held in the top byte of a 32-bit value.
 */
namespace SCOMLib
{
    public enum SCOMOCX_DFFLAGS
    {
        /// <summary>
        /// -16777216 is 0xFF000000 read as a signed int. Every other member here falls inside that
        /// mask, from 0x1000000 (bit 24) up to 0x10000000 (bit 28).
        /// </summary>
        FLAG_DATA_FILTER_BITS = -16777216,
        FLAG_DATA_FILTER_RX_STRIP_FF = 0x10000000,
        FLAG_DATA_FILTER_RX_STRIP_NULL = 0x1000000,
        FLAG_DATA_FILTER_TX_ADD_NULL = 0x4000000,
        FLAG_DATA_FILTER_TX_DOUBLE_FF = 0x8000000,
        FLAG_DATA_FILTER_TX_STRIP_NULL = 0x2000000
    }
}
