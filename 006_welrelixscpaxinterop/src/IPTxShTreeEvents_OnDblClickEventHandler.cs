/*
 * Declares a parameterless void delegate type that is not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnDblClickEventHandler();
}
