/*
 * Wraps a licensed COM context-menu control so that managed code can create it with new and call
 * it through the runtime-callable wrapper. Each member is an extern stub, and the runtime forwards
 * each call to the COM object through the interface member it maps to.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("C8E24C0D-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    public class DorraFenContextMenuClass : IPTxContextMenu, DorraFenContextMenu
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void ConnectTo(
          [In] int aHandle,
          [In] bool aTakeOwnership);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern int Disconnect();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IPTxMenuItem Show([In] int aParentWindow, [In] float ax, [In] float ay);
        [DispId(3)] public virtual extern IPTxMenuItems MenuItems { get; }
    }
}
