/*
 * Declares a dual, non-extensible COM interface for a data object whose contents are cleared,
 * tested, read and written per integer format, with a separate list of file names.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [Guid("C8E24C43-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    public interface IPTxDataObject
    {
        [DispId(1)]
        void Clear();
        [DispId(2)]
        IPTxStrings Files
        {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// GetData and SetData marshal values as VARIANTs (UnmanagedType.Struct), so callers
        /// receive and pass a boxed object whose type depends on the format.
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetData([In] int AFormat);
        [DispId(4)]
        bool GetFormat([In] int AFormat);
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetData([In][MarshalAs(UnmanagedType.Struct)] object AData, [In] int AFormat);
    }
}
