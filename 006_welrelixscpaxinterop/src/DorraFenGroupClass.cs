/*
 * Wraps a licensed COM group control with a settable frame style and back color, and exposes its
 * mouse events as .NET events. Adding a handler to any event hooks a managed sink to the
 * IPTxGroupEvents connection point named in ComSourceInterfaces. Removing the last handler unhooks
 * that sink.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [Guid("C8E24C06-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("welrelix.scpax.interop.IPTxGroupEvents\0\0")]
    [DefaultMember("_ObjectDefault")]
    public class DorraFenGroupClass : IPTxGroup, DorraFenGroup, IPTxGroupEvents_Event
    {
        /// <summary>
        /// DispId -552 is the standard OLE about-box dispatch ID, so late-bound hosts that ask for
        /// the about box reach this member without the type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
        public virtual extern event IPTxGroupEvents_OnClickEventHandler OnClick;
        public virtual extern event IPTxGroupEvents_OnDblClickEventHandler OnDblClick;
        public virtual extern event IPTxGroupEvents_OnMouseDownEventHandler OnMouseDown;
        public virtual extern event IPTxGroupEvents_OnMouseMoveEventHandler OnMouseMove;
        public virtual extern event IPTxGroupEvents_OnMouseUpEventHandler OnMouseUp;
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] public virtual extern welrelix.scpax.interop.TPTxFrameStyle FrameStyle { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(-501)] public virtual extern uint BackColor { get; set; }
    }
}
