/*
 * Declares a COM-hidden delegate that takes no arguments and returns void.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnAfterFillEventHandler();
}
