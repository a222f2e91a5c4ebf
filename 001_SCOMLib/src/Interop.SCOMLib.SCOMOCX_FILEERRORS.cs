/*
 * File transfer result codes. Zero means no error, and every failure is negative.
 */
namespace SCOMLib
{
    public enum SCOMOCX_FILEERRORS
    {
        /// <summary>
        /// The failures run from -9999 (timeout) to -9992 (invalid settings), so a sign test
        /// separates success from error.
        /// </summary>
        SCOMM_ERROR_BADLINE = -9997,
        SCOMM_ERROR_BADSTRUCT = -9994,
        SCOMM_ERROR_CANCELED = -9998,
        SCOMM_ERROR_GOTCAN = -9996,
        SCOMM_ERROR_INVSETTINGS = -9992,
        SCOMM_ERROR_NOHEADER = -9995,
        SCOMM_ERROR_NOMEMORY = -9993,
        SCOMM_ERROR_TIMEOUT = -9999,
        SCOMM_NOERROR = 0
    }
}
