/*
 * Priority levels in ascending order from VERY_LOW at 0 to ULTRA_HIGH at 5.
 */
namespace SCOMLib
{
    public enum SCOMOCX_PRIORITY
    {
        PRIORITY_HIGH = 3,
        PRIORITY_LOW = 1,
        PRIORITY_MEDIUM = 2,
        PRIORITY_ULTRA_HIGH = 5,
        PRIORITY_VERY_HIGH = 4,
        PRIORITY_VERY_LOW = 0
    }
}
