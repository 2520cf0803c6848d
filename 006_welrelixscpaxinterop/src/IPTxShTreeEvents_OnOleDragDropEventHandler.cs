/*
 * Drop handler signature receiving dragged data as a COM interface; effect, button and shift are
 * by reference, so changes return to the caller, while position is input only.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnOleDragDropEventHandler([In][MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [In][Out] ref int aEffect, [In][Out] ref short aButton, [In][Out] ref short aShift, [In] float ax, [In] float ay);
}
