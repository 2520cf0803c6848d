using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    /// <summary>
    /// Events bind through the IPTxShFolderBrowseDlgEvents name given in ComSourceInterfaces.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("C8E24C0B-E2CA-11D1-81A0-000021559381")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("welrelix.scpax.interop.IPTxShFolderBrowseDlgEvents\0\0")]
    public class DorraFenShFolderBrowseDlgClass : IPTxShFolderBrowseDlg, DorraFenShFolderBrowseDlg, IPTxShFolderBrowseDlgEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();

        /// <summary>
        /// With no MarshalAs, the returned bool crosses COM as VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern bool Show();
        public virtual extern event IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler OnFormShow;
        public virtual extern event IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler OnFormClose;
        public virtual extern event IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler OnSelectionChanged;
    }
}
