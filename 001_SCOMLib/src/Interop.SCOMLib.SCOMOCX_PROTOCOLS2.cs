/*
 * A single extra protocol code.
 */
namespace SCOMLib
{
    public enum SCOMOCX_PROTOCOLS2
    {
        /// <summary>
        /// 3 here equals PROTOCOL_YMODEM in SCOMOCX_PROTOCOLS, so the number alone does not tell
        /// which protocol is meant.
        /// </summary>
        PROTOCOL_XMODEM1K = 3
    }
}
