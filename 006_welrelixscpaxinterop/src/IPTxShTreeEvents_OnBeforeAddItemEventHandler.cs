/*
 * Declares a COM-hidden delegate given a node interface; since aCancel is an out parameter, the
 * handler must assign it on every path before returning.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnBeforeAddItemEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
}
