/*
 * FIFO levels, ordered from off (0) up to high (3).
 */
namespace SCOMLib
{
    public enum SCOMOCX_FIFO
    {
        SCOMM_FIFO_HIGH = 3,
        SCOMM_FIFO_LOW = 1,
        SCOMM_FIFO_MEDIUM = 2,
        SCOMM_FIFO_OFF = 0
    }
}
