/*
 * Timeout values whose numbers match their names when read as milliseconds, for example SEC_10 =
 * 0x2710 = 10000.
 */
namespace SCOMLib
{
    public enum SCOMOCX_TIMEOUTS
    {
        SEC0_05 = 50,
        SEC0_1 = 100,
        SEC0_3 = 300,
        SEC0_5 = 500,
        SEC_1 = 0x3e8,
        SEC_10 = 0x2710
    }
}
