/*
 * Declares a parameterless delegate returning nothing, excluded from COM visibility.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShOpenSaveDlgEvents_OnFormShowEventHandler();
}
