/*
 * Parameterless handler signature for the GraphScaleChanged notification from the control.
 */
using System.Runtime.InteropServices;

namespace ecGraphOcx
{
    [ComVisible(false)]
    public delegate void __ecGraph_GraphScaleChangedEventHandler();
}
