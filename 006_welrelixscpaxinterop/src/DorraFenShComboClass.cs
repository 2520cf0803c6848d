/*
 * Wraps a licensed COM combo control that lists shell folders. Managed code can select a folder,
 * move up levels and link the combo to companion list and tree controls. Calls go from these
 * extern stubs through the runtime-callable wrapper to the COM object. Events come back through
 * the IPTxShComboEvents connection point, which is hooked when a handler is first added. Selection
 * can be read as an index, an item or a folder, and late-bound callers that name no member reach
 * _ObjectDefault.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("C8E24C09-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [DefaultMember("_ObjectDefault")]
    [ComSourceInterfaces("welrelix.scpax.interop.IPTxShComboEvents\0\0")]
    public class DorraFenShComboClass : IPTxShCombo, DorraFenShCombo, IPTxShComboEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();

        /// <summary>
        /// Synchronize and Refresh run inside the COM object. The wrapper only marshals the bool
        /// argument and forwards the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void Synchronize([In] bool aApplyToGroup);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void Refresh();

        /// <summary>
        /// aLevels is marshalled as a 32-bit int and forwarded unchanged. Nothing on the managed
        /// side checks its range, so any limit on zero, negative or too-large values comes from the
        /// control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void GoUp([In] int aLevels);

        /// <summary>
        /// Items is a method rather than a property, so callers must write Items(). It returns the
        /// collection as a COM interface pointer wrapped by the runtime.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IPTxShComboItems Items();
        /// <summary>
        /// Each event maps to the same-named member of IPTxShComboEvents_Event. A sink is
        /// registered with the control's connection point only when a handler is added, so events
        /// raised before any handler is attached are not seen.
        /// </summary>
        public virtual extern event IPTxShComboEvents_OnClickEventHandler OnClick;
        public virtual extern event IPTxShComboEvents_OnDblClickEventHandler OnDblClick;
        public virtual extern event IPTxShComboEvents_OnKeyDownEventHandler OnKeyDown;
        public virtual extern event IPTxShComboEvents_OnKeyUpEventHandler OnKeyUp;
        public virtual extern event IPTxShComboEvents_OnKeyPressEventHandler OnKeyPress;
        public virtual extern event IPTxShComboEvents_OnMouseDownEventHandler OnMouseDown;
        public virtual extern event IPTxShComboEvents_OnMouseMoveEventHandler OnMouseMove;
        public virtual extern event IPTxShComboEvents_OnMouseUpEventHandler OnMouseUp;
        public virtual extern event IPTxShComboEvents_OnAfterSelChangeEventHandler OnAfterSelChange;
        public virtual extern event IPTxShComboEvents_OnDeleteItemEventHandler OnDeleteItem;
        public virtual extern event IPTxShComboEvents_OnCloseUpEventHandler OnCloseUp;
        public virtual extern event IPTxShComboEvents_OnSelEndOkEventHandler OnSelEndOk;
        public virtual extern event IPTxShComboEvents_OnSelEndCancelEventHandler OnSelEndCancel;
        public virtual extern event IPTxShComboEvents_OnBeforeAddItemEventHandler OnBeforeAddItem;
        /// <summary>
        /// The negative DispIds are the standard OLE stock-property IDs: -501 back color, -513 fore
        /// color, -512 font and -515 window handle. Generic ActiveX hosts can therefore find these
        /// properties without the type library.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-501)] public virtual extern uint BackColor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(-513)] public virtual extern uint ForeColor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] public virtual extern bool Enabled { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] public virtual extern bool Visible { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(-512)] public virtual extern stdole.StdFont Font { get; set; }
        /// <summary>
        /// hWnd is read-only and comes back as a 32-bit int rather than an IntPtr, so callers must
        /// convert it before passing it where a handle type is expected.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-515)] public virtual extern int hWnd { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] public virtual extern float IndentSize { get; set; }
        /// <summary>
        /// ShList and ShTree take other wrapped controls. Setting them passes those objects' COM
        /// interfaces into this combo.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)] public virtual extern welrelix.scpax.interop.DorraFenShList ShList { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(11)] public virtual extern welrelix.scpax.interop.DorraFenShTree ShTree { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(8)] public virtual extern int SelectedIndex { get; set; }
        /// <summary>
        /// SelectedItem has no setter, so code can change the selection only through SelectedIndex
        /// or SelectedFolder.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)] public virtual extern welrelix.scpax.interop.IPTxShComboItem SelectedItem { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(17)] public virtual extern welrelix.scpax.interop.IPTxShFolder SelectedFolder { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(13)] public virtual extern int DropDownLines { get; set; }
        /// <summary>
        /// _IUnk comes back as a plain object, so callers must cast it or query it for the
        /// interface they need.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)] public virtual extern object _IUnk { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(14)] public virtual extern bool VirtualFolders { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(15)] public virtual extern bool IncludeNonFolders { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(16)] public virtual extern bool AutoDropDownLines { get; set; }
        /// <summary>
        /// DispId 0 is the OLE default-value ID, and the class's DefaultMember names this property.
        /// Late-bound access on the object without a member name therefore reads _ObjectDefault.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(0)] public virtual extern object _ObjectDefault { get; }
    }
}
