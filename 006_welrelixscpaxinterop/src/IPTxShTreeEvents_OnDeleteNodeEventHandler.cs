/*
 * Handler signature for node deletion, receiving the node as a COM interface.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnDeleteNodeEventHandler([In][MarshalAs(UnmanagedType.Interface)] IPTxShTreeNode aNode);
}
