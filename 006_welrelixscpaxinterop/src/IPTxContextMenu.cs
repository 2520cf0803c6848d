/*
 * Declares a dual COM interface for a context menu object that is attached to a handle, exposes
 * its menu items and is shown at a point over a parent window.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [Guid("C8E24C44-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IPTxContextMenu
    {
        [DispId(1)]
        void ConnectTo([In] int aHandle, [In] bool aTakeOwnership);
        [DispId(2)]
        int Disconnect();
        [DispId(3)]
        IPTxMenuItems MenuItems { get; }
        /// <summary>
        /// Show takes a parent window handle and float coordinates and returns an IPTxMenuItem,
        /// marshaled back as a COM interface pointer.
        /// </summary>
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxMenuItem Show([In] int aParentWindow, [In] float ax, [In] float ay);
    }
}
