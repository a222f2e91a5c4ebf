/*
 * Trigger actions: add is 0, delete is 1 and clear is 2.
 */
namespace SCOMLib
{
    public enum SCOMOCX_WS_ACTION
    {
        SCOMM_TRIGGER_ADD = 0,
        SCOMM_TRIGGER_CLEAR = 2,
        SCOMM_TRIGGER_DEL = 1
    }
}
