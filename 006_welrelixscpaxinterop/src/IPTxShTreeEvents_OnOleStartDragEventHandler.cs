/*
 * Drag-start handler signature receiving the data object as a COM interface and the allowed
 * effects by reference.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnOleStartDragEventHandler([In][MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [In][Out] ref int aAllowedEffects);
}
