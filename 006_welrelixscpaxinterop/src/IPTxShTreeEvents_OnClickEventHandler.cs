/*
 * Declares a COM-hidden delegate with no parameters and a void return.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnClickEventHandler();
}
