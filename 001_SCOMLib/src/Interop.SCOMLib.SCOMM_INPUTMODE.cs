/*
 * Two input modes, text as 0 and binary as 1.
 */
namespace SCOMLib
{
    public enum SCOMM_INPUTMODE
    {
        comInputModeText = 0,
        comInputModeBinary = 1
    }
}
