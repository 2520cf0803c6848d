/*
 * Declares another parameterless void delegate, marked ComVisible false so COM ignores it.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShOpenSaveDlgEvents_OnTypeChangedEventHandler();
}
