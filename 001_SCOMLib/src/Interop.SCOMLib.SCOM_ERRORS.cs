/*
 * Port error codes that use the SCOMOCX_ERRORS numbers 1001 to 1011 under comEvent names. For
 * example, comEventBreakDSRTO is 0x3eb, the same as SCOMM_ER_DSRTO.
 */
namespace SCOMLib
{
    public enum SCOMM_ERRORS
    {
        comEventBreak = 0x3e9,
        comEventBreakDSRTO = 0x3eb,
        comEventBreakRxOver = 0x3f0,
        comEventCDTO = 0x3ef,
        comEventCTSTO = 0x3ea,
        comEventDCB = 0x3f3,
        comEventFrame = 0x3ec,
        comEventOverrun = 0x3ee,
        comEventRxParity = 0x3f1,
        comEventTxFull = 0x3f2
    }
}
