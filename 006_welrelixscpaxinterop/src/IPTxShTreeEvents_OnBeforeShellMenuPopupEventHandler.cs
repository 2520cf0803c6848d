/*
 * Declares a COM-hidden delegate whose handler receives a DorraFenContextMenu interface, a node
 * interface and an integer, and may change a cancel flag.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    /// <summary>
    /// Unlike the out flags in the other handlers, aCancelMenu is ref, so a handler that leaves it
    /// untouched keeps whatever value was passed in.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] welrelix.scpax.interop.DorraFenContextMenu aMenu, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aSelectedNode, [System.Runtime.InteropServices.InAttribute()] int aNextCustomMenuId, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool aCancelMenu);
}
