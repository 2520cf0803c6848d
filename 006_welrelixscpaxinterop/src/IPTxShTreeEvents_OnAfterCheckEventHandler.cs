/*
 * Declares a COM-hidden void delegate receiving a node interface pointer and a boolean check
 * state, which is passed by value, so a handler's changes to it stay local.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnAfterCheckEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aCheckNode, [System.Runtime.InteropServices.InAttribute()] bool aOldCheckState);
}
