/*
 * Declares a hidden dual COM interface for a group control, with an about box, a frame style and a
 * back color.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [Guid("C8E24C24-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    [DefaultMember("_ObjectDefault")]
    public interface IPTxGroup
    {
        [DispId(-552)]
        void AboutBox();
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] welrelix.scpax.interop.TPTxFrameStyle FrameStyle { get; set; }
        /// <summary>
        /// DispIds -552 and -501 are the standard OLE dispatch IDs for the about box and the back
        /// color; BackColor travels as an unsigned 32-bit value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-501)] uint BackColor { get; set; }
    }
}
