/*
 * MouseMove handler signature; X and Y are passed by reference in both directions.
 */
using System.Runtime.InteropServices;

namespace ecGraphOcx
{
    [ComVisible(false)]
    public delegate void __ecGraph_MouseMoveEventHandler([In][Out] ref double X, [In][Out] ref double Y);
}
