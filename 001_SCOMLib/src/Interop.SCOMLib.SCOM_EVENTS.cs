/*
 * Event codes 1 to 7. Code 7 is comEvEOF here but SCOMM_EV_CHAR in SCOMOCX_EVENTS.
 */
namespace SCOMLib
{
    public enum SCOMM_EVENTS
    {
        comEvCD = 5,
        comEvCTS = 3,
        comEvDSR = 4,
        comEvEOF = 7,
        comEvReceive = 2,
        comEvRing = 6,
        comEvSend = 1
    }
}
