namespace SCOMLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control's default interface under its coclass name; it carries _DSCom's Guid.
    /// </summary>
    [ComImport, Guid("41257C31-E153-408F-833E-CFBD47B0CCD5"), CoClass(typeof(SComClass))]
    public interface SCom : _DSCom, _DSComEvents_Event
    {
    }
}
