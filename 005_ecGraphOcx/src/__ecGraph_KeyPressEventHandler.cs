/*
 * KeyPress handler signature: a 16-bit key code plus X and Y, all by reference.
 */
using System.Runtime.InteropServices;

namespace ecGraphOcx
{
    [ComVisible(false)]
    public delegate void __ecGraph_KeyPressEventHandler([In][Out] ref short KeyAscii, [In][Out] ref double X, [In][Out] ref double Y);
}
