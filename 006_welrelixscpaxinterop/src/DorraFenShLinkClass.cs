/*
 * Wraps a licensed COM shell-link object whose contents can be cleared, saved to a file and loaded
 * from a file. Each method is an extern stub that the runtime forwards to the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("C8E24C05-E2CA-11D1-81A0-000021559381")]
    public class DorraFenShLinkClass : IPTxShLink, DorraFenShLink
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void Clear();

        /// <summary>
        /// The file name is marshalled as a BSTR. A failing HRESULT from the COM call comes back to
        /// the caller as a COMException.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern void SaveToFile([In][MarshalAs(UnmanagedType.BStr)] string aFileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void LoadFromFile([In][MarshalAs(UnmanagedType.BStr)] string aFileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
    }
}
