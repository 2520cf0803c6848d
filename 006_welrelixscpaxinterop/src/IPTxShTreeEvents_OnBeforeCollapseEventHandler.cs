/*
 * Declares a COM-hidden delegate receiving a node interface and an out cancel flag, which every
 * handler must set before it returns.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnBeforeCollapseEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
}
