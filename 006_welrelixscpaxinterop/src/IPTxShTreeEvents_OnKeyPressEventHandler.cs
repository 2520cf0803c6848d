/*
 * Key-press handler signature; the key value is by reference and may be replaced.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnKeyPressEventHandler([In][Out] ref short aKeyAscii);
}
