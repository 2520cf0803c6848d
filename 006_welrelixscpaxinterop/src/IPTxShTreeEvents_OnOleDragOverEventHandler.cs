/*
 * Drag-over handler signature like the drop one, adding an input-only state value; effect, button
 * and shift are by reference and return changes to the caller.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnOleDragOverEventHandler([In][MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [In][Out] ref int aEffect, [In][Out] ref short aButton, [In][Out] ref short aShift, [In] float ax, [In] float ay, [In] short aState);
}
