/*
 * Context-menu handler signature receiving the node and position; the bool is by reference, so the
 * handler's assignment reaches the caller.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnNodeContextMenuEventHandler([In][MarshalAs(UnmanagedType.Interface)] IPTxShTreeNode aNode, [In] float ax, [In] float ay, [In][Out] ref bool aCancelDefaultMenu);
}
