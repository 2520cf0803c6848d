/*
 * Declares a COM-hidden delegate receiving a node interface and an integer menu id, plus a ref
 * flag that arrives already set, so a handler may keep it or change it.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aSelectedNode, [System.Runtime.InteropServices.InAttribute()] int aSelectedMenuId, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool aCancelDefaultBehaviour);
}
