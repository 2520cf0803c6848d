/*
 * Drag-completion handler signature; the effect value is by reference and can be rewritten.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnOleCompleteDragEventHandler([In][Out] ref int aEffect);
}
