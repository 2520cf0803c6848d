/*
 * Wraps a licensed COM folder-browse dialog. Managed code sets its options, owner window, base
 * folder and form geometry, calls Show, and then reads the selected folder or path name. Show
 * returns a bool from the control. The dialog raises OnFormShow, OnFormClose and
 * OnSelectionChanged through its IPTxShFolderBrowseDlgEvents connection point, which is hooked
 * when a handler is first added.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("C8E24C0B-E2CA-11D1-81A0-000021559381")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("welrelix.scpax.interop.IPTxShFolderBrowseDlgEvents\0\0")]
    public class DorraFenShFolderBrowseDlgClass : IPTxShFolderBrowseDlg, DorraFenShFolderBrowseDlg, IPTxShFolderBrowseDlgEvents_Event
    {
        /// <summary>
        /// DispId -552 is the standard OLE about-box ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();

        /// <summary>
        /// Show forwards to the COM object and marshals its bool result back unchanged. The wrapper
        /// adds no meaning to true or false, so the control decides what each one means.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern bool Show();
        /// <summary>
        /// Attach handlers before calling Show. Otherwise any events the dialog raises while Show
        /// runs are missed, because no sink is registered yet.
        /// </summary>
        public virtual extern event IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler OnFormShow;
        public virtual extern event IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler OnFormClose;
        public virtual extern event IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler OnSelectionChanged;
        /// <summary>
        /// FormWindowState is a raw int rather than an enum, so the value set here goes to the
        /// control unchecked.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)] public virtual extern System.Int32 FormWindowState { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(8)] public virtual extern System.String Title { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(9)] public virtual extern System.Boolean OkEnabled { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(10)] public virtual extern System.String StatusText { get; set; }
        /// <summary>
        /// SelectedPathName is a string marshalled as a BSTR. SelectedFolder and BaseFolder
        /// exchange IPTxShFolder interface pointers wrapped by the runtime.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)] public virtual extern System.String SelectedPathName { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(12)] public virtual extern IPTxShFolder SelectedFolder { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(13)] public virtual extern IPTxShFolder BaseFolder { get; set; }
        /// <summary>
        /// hWnd is read-only and OwnerHWND is settable. Both are plain 32-bit ints, so window
        /// handles must be converted to and from int when they are set or read.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-515)] public virtual extern System.Int32 hWnd { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(14)] public virtual extern System.Boolean CreateDeleteButtons { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(15)] public virtual extern System.Boolean ContextMenus { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(16)] public virtual extern System.Boolean ReadOnly { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(17)] public virtual extern System.Boolean IncludeNonFolders { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(18)] public virtual extern System.Boolean OleDrag { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(19)] public virtual extern System.Boolean OleDrop { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(20)] public virtual extern System.Boolean CreateFolderIcon { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(21)] public virtual extern System.Boolean DeleteFolderIcon { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(22)] public virtual extern System.Boolean VirtualFolders { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(23)] public virtual extern System.Boolean ShowHidden { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(24)] public virtual extern System.Int32 OwnerHWND { get; set; }
        /// <summary>
        /// FormFont uses the stock font DispId -512 and takes a stdole.StdFont, which is the OLE
        /// font object and not a System.Drawing.Font.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-512)] public virtual extern stdole.StdFont FormFont { get; set; }
        /// <summary>
        /// Executing has no setter, so it can only be read from the control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] public virtual extern System.Boolean Executing { get; }
        /// <summary>
        /// FormWidth, FormHeight, FormLeft and FormTop are plain ints forwarded without checks, so
        /// any unit, bound or clipping comes from the control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] public virtual extern System.Int32 FormWidth { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(4)] public virtual extern System.Int32 FormHeight { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(5)] public virtual extern System.Int32 FormLeft { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(6)] public virtual extern System.Int32 FormTop { get; set; }
    }
}
