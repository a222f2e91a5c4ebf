/*
 * File option flags; FO_ZM_ZF1_MASK is 0x8f.
 */
namespace SCOMLib
{
    public enum SCOMOCX_FOFLAGS0
    {
        FO_HONOR_DIR = 0x10,
        FO_HONOR_OPTIONS = 0x20,
        FO_ZM_RESUME = 0x40,
        FO_ZM_SKIP_IF_ABSENT = 0x80,
        /// <summary>
        /// 0x8f covers the low four bits plus 0x80, so it includes SKIP_IF_ABSENT but not 0x10,
        /// 0x20 or 0x40.
        /// </summary>
        FO_ZM_ZF1_MASK = 0x8f
    }
}
