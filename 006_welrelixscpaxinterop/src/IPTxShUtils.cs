/*
 * Declares the interface of a COM helper object that offers shell utility calls. These cover
 * creating a folder, looking up image-list handles and icon indexes, registering and unregistering
 * icons, checking the running system and shell, and mapping id lists to TPTxCSIDL values. Nothing
 * is kept on the managed side; each method is an independent call into the COM object, and a
 * failing HRESULT is thrown as a managed exception.
 */
namespace welrelix.scpax.interop {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Declared in order, the DispIds run 1, 13, 14, 15, 2, 4, 3, 5 and onward. Early-bound calls
    /// use declaration order for vtable slots, while late-bound calls use the DispIds, so each
    /// member must keep both its position and its number.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("C8E24C22-E2CA-11D1-81A0-000021559381")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface IPTxShUtils {
        
        /// <summary>
        /// aNewName is an out BSTR that the COM object allocates. The marshaller copies it into a
        /// managed string and frees the native one, and the bool result comes back separately as a
        /// VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        bool CreateNewFolder([In()] [MarshalAs(UnmanagedType.BStr)] string aCreateHerePath, [MarshalAs(UnmanagedType.BStr)] out string aNewName);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        int GetImageIndexForFile([In()] [MarshalAs(UnmanagedType.BStr)] string aFileName, [In()] bool aOpenImage);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        int GetImageIndexForExtension([In()] [MarshalAs(UnmanagedType.BStr)] string aExtension, [In()] bool aOpenImage);
        
        /// <summary>
        /// The image-list handle is typed as OLE_HANDLE, which travels as a 32-bit int, so it is
        /// returned as an int rather than an IntPtr. The list size is chosen by the
        /// TPTxSysImageListSize value passed in.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_HANDLE")]
        int GetSystemImageList([In()] welrelix.scpax.interop.TPTxSysImageListSize aSize);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool IsWin95();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        bool IsOSR2orGreater();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        bool IsWinNT();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        bool HasWin95Shell();
        
        /// <summary>
        /// The version comes back as a 4-byte float.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        float GetComCtl32Ver();
        
        /// <summary>
        /// DispId -552 is the standard DISPID_ABOUTBOX, which COM hosts call to show an object's
        /// about dialog.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        void AboutBox();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        welrelix.scpax.interop.TPTxCSIDL FindCSIDLFromIdList([In()] int aIdList);
        
        /// <summary>
        /// The icon file path goes in as a BSTR, and the string result is copied out of a returned
        /// BSTR that the runtime then frees.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string RegisterIconFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string aIconFile);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        void UnregisterIcon([In()] [MarshalAs(UnmanagedType.BStr)] string aRegisteredExtension);
        
        /// <summary>
        /// This takes the id list as an int, the same type IPTxShTreeNode.AbsoluteIdList returns,
        /// together with a TPTxCSIDL value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        bool CSIDLEqualsIdList([In()] int aIdList, [In()] welrelix.scpax.interop.TPTxCSIDL aCSIDL);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        bool IsNetworkDriveConnected([In()] [MarshalAs(UnmanagedType.BStr)] string aDrive);
    }
}
