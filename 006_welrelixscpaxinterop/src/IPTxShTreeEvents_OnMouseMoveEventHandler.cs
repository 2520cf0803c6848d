/*
 * Mouse-move handler signature taking button, shift state and x/y position, all input only.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComVisible(false)]
    public delegate void IPTxShTreeEvents_OnMouseMoveEventHandler([In] short aButton, [In] short aShift, [In] float ax, [In] float ay);
}
