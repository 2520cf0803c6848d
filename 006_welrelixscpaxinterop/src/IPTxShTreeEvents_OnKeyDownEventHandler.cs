/*
 * Key-down handler signature; the key code is by reference, so handlers may overwrite it.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnKeyDownEventHandler([In][Out] ref short aKeyCode, [In] short aShift);
}
