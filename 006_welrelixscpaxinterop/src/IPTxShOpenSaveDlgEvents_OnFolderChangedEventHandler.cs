/*
 * Declares a parameterless void delegate type that COM cannot see.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShOpenSaveDlgEvents_OnFolderChangedEventHandler();
}
