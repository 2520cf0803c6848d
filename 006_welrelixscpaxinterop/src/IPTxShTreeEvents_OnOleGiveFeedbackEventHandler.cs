/*
 * Drag-feedback handler signature; both the effect and the cursor flag are by reference.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnOleGiveFeedbackEventHandler([In][Out] ref int aEffect, [In][Out] ref bool aDefaultCursors);
}
