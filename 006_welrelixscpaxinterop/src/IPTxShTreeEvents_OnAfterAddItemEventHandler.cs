/*
 * Declares a COM-hidden void delegate taking one node, which marshaling passes in as a COM
 * interface pointer.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnAfterAddItemEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode);
}
