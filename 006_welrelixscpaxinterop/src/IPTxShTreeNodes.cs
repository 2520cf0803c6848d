/*
 * Declares the managed view of a COM collection of tree nodes. Callers can count it, index into
 * it, enumerate it with foreach, clear it, delete a given node and fetch a first node, and each
 * call crosses to the COM object through the runtime's interop layer. Elements come back as
 * IPTxShTreeNode references, and a null interface pointer arrives as null.
 */
namespace welrelix.scpax.interop {
    using System.Runtime.InteropServices;
    using System;
    
    
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("C8E24C3F-E2CA-11D1-81A0-000021559381")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface IPTxShTreeNodes : System.Collections.IEnumerable {
        
        /// <summary>
        /// This uses the same DISPID_NEWENUM pattern as IPTxShTreeNode; the marshaler turns the
        /// returned IEnumVARIANT into an IEnumerator so that foreach works on the collection.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// IndexerName renames the indexer's accessor to get_ControlDefault, which leaves the name
        /// get_Item free for the separate method below. The indexer holds DispId 0, the default
        /// member, while get_Item is dispatched as DispId 1.
        /// </summary>
        [System.Runtime.CompilerServices.IndexerNameAttribute("ControlDefault")]
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        IPTxShTreeNode this[[In()] int Index] {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
            [System.Runtime.InteropServices.DispIdAttribute(0)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int Count {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
        }
        
        /// <summary>
        /// Declaration order, not DispId, fixes the vtable slots. Count, Clear and get_Item follow
        /// the indexer in that order even though their DispIds are 2, 3 and 1, so moving any of
        /// them breaks early-bound calls.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void Clear();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShTreeNode get_Item([In()] int Index);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void Delete([In()] [MarshalAs(UnmanagedType.Interface)] IPTxShTreeNode aNodeToDelete);
        
        /// <summary>
        /// The first node comes back through interface marshalling, so a null pointer from the COM
        /// object arrives as a null reference that callers must check.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShTreeNode GetFirstNode();
    }
}
