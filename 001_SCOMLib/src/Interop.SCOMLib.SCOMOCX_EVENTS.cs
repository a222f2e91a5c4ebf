/*
 * Event codes numbered 1 to 9. They are plain codes, not bits, so they cannot be combined.
 */
namespace SCOMLib
{
    public enum SCOMOCX_EVENTS
    {
        SCOMM_EV_3964 = 9,
        SCOMM_EV_CD = 5,
        SCOMM_EV_CHAR = 7,
        SCOMM_EV_CTS = 3,
        SCOMM_EV_DSR = 4,
        SCOMM_EV_RECEIVE = 2,
        SCOMM_EV_RING = 6,
        SCOMM_EV_SEND = 1,
        SCOMM_EV_TRIGGER = 8
    }
}
