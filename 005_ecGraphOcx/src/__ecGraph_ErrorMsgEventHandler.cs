/*
 * ErrorMsg handler signature; Source and Description are BSTR strings passed by reference in both
 * directions.
 */
using System.Runtime.InteropServices;

namespace ecGraphOcx
{
    [ComVisible(false)]
    public delegate void __ecGraph_ErrorMsgEventHandler([In][Out][MarshalAs(UnmanagedType.BStr)] ref string Source, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string Description);
}
