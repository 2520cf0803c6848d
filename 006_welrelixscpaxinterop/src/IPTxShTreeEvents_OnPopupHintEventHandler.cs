/*
 * Popup-hint handler signature receiving the hint text marshaled from a COM BSTR.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnPopupHintEventHandler([In][MarshalAs(UnmanagedType.BStr)] string aHint);
}
