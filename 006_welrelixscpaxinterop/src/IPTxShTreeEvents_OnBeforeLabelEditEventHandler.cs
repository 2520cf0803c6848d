/*
 * Declares a COM-hidden delegate receiving a node interface and an out cancel flag that a handler
 * must assign on every return path.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnBeforeLabelEditEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
}
