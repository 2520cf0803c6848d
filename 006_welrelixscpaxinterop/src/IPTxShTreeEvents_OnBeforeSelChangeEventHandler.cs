/*
 * Declares a COM-hidden delegate given the node passed as aNodeToSelect, marshaled as an
 * interface, and an out cancel flag every handler must assign.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnBeforeSelChangeEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNodeToSelect, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
}
