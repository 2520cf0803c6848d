/*
 * Key-up handler signature; the key code is by reference, while shift is input only.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnKeyUpEventHandler([In][Out] ref short aKeyCode, [In] short aShift);
}
