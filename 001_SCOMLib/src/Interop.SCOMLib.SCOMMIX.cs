/*
 * Names two port-number limits, MAXCOM at 0xff (255) and LASTCOM at 0xfe (254).
 */
namespace SCOMLib
{
    public enum SCOMMIX
    {
        MAXCOM = 0xff,
        LASTCOM = 0xfe
    }
}
