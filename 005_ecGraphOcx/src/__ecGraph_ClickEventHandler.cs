/*
 * Click handler signature; changes a handler makes to X or Y go back to the caller.
 */
using System.Runtime.InteropServices;

namespace ecGraphOcx
{
    [ComVisible(false)]
    public delegate void __ecGraph_ClickEventHandler([In][Out] ref double X, [In][Out] ref double Y);
}
