/*
 * Declares a void, argument-free delegate type that is hidden from COM.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShOpenSaveDlgEvents_OnFormCloseEventHandler();
}
