/*
 * Declares a COM-hidden delegate type that takes no arguments and returns nothing.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShOpenSaveDlgEvents_OnSelectionChangedEventHandler();
}
