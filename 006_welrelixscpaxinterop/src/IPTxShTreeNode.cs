/*
 * Declares the managed view of a COM tree node object. Each member maps to a property or method
 * that the COM object implements, so callers can read and change node state, move to neighbouring
 * nodes and run edits through the runtime's interop layer. The navigation members return further
 * IPTxShTreeNode references, so a caller can go from any node to its parent, children, siblings or
 * root and keep walking. The interface is dual: early-bound calls use vtable slots in declaration
 * order, and late-bound callers use the DispIds. Both must stay in step with the COM type library.
 */
namespace welrelix.scpax.interop {
    using System.Runtime.InteropServices;
    using System;
    
    
    /// <summary>
    /// ComImport with this Guid makes a cast of a COM object to this interface perform
    /// QueryInterface for that IID, so changing the Guid makes every such cast fail. There is no
    /// InterfaceType attribute, so the interface is treated as dual. The IDispatch methods fill the
    /// first vtable slots and the members below follow in declaration order. Reordering, inserting
    /// or removing a member shifts every later slot, and calls then reach the wrong native method.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    [System.Runtime.InteropServices.GuidAttribute("C8E24C3E-E2CA-11D1-81A0-000021559381")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface IPTxShTreeNode : System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the IEnumVARIANT
        /// that the COM object returns as a managed IEnumerator, which is what lets foreach work on
        /// a node through its IEnumerable base. FHidden only keeps the member out of type browsers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// DispId 0 is DISPID_VALUE, the default member. Together with the DefaultMember attribute
        /// on the interface, it is what late-bound callers and reflection reach when they use the
        /// object without naming a member. Marshalling as Struct means the value arrives as a
        /// VARIANT and surfaces as a boxed object, or as null for an empty VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        object _ObjectDefault {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(0)]
            [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Interface marshalling turns a returned null interface pointer into a null reference.
        /// Code that chains Child, Next, Previous, Parent or Root should therefore check each step
        /// before going on.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        IPTxShTreeNode Child {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// ChildCount has only a getter, so the count can be read here but never assigned through
        /// this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        int ChildCount {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            get;
        }
        
        /// <summary>
        /// A bool in a COM interface marshals as VARIANT_BOOL by default, so the COM side sees -1
        /// for true and 0 for false. The same holds for every bool property, parameter and return
        /// value in this file. The setter's In direction means the value only travels into the COM
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        bool Expanded {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// FirstSibling, Next, LastSibling and Previous carry DispIds 4, 9, 8 and 11. Their vtable
        /// slots come from their position in this declaration, not from those numbers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        IPTxShTreeNode FirstSibling {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// BStr marshalling copies the returned BSTR into a managed string, and the runtime then
        /// frees the native BSTR. A null BSTR comes back as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        string FullPath {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Image and SelectedImage are plain 32-bit ints. This is the same type that
        /// GetImageIndexForFile and GetImageIndexForExtension in IPTxShUtils return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        int Image {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Index has only a getter, so a node's position is read here and never assigned.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        int Index {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        IPTxShTreeNode LastSibling {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        IPTxShTreeNode Next {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        IPTxShTreeNode Parent {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        IPTxShTreeNode Previous {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(11)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        IPTxShTreeNode Root {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(12)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        bool Selected {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(13)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(13)]
            [param: In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        int SelectedImage {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Tag moves both ways as a VARIANT. The setter converts the managed object into a VARIANT
        /// by its runtime type, so only values the interop layer can place in a VARIANT can be
        /// stored, such as numbers, strings, bools, COM objects and null. Other types fail at the
        /// call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        object Tag {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(15)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(15)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Struct)]
            set;
        }
        
        /// <summary>
        /// The setter hands the string to the COM object as a BSTR allocated for the call and
        /// released afterwards. The getter returns a managed copy.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        string Text {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Visible can only be read; there is no setter to assign it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        bool Visible {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            get;
        }
        
        /// <summary>
        /// A method declared between properties still takes the next vtable slot in declaration
        /// order. EnsureVisible must therefore stay between Visible and Editable for early-bound
        /// calls to land correctly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        bool EnsureVisible();
        
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        bool Editable {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(19)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        string PathName {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        string DisplayName {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        bool Bold {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            [param: In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        bool Highlight {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(23)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(23)]
            [param: In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        bool Checked {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            [param: In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        bool HasChildren {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// The command travels as a BSTR. No member here uses PreserveSig, so a failing HRESULT
        /// from DoCommand, as from every member, is thrown as a managed exception, usually a
        /// COMException.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        void DoCommand([In()] [MarshalAs(UnmanagedType.BStr)] string aCmd);
        
        /// <summary>
        /// EditText and EndEdit use DispIds 29 and 30, while DoCommand uses 26. Late-bound callers
        /// dispatch by these numbers, so they must match the type library rather than a running
        /// count.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        bool EditText();
        
        /// <summary>
        /// aCancel is passed into the COM object only, as a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        void EndEdit([In()] bool aCancel);
        
        /// <summary>
        /// The id list comes back as a 32-bit int, which is the type that FindCSIDLFromIdList and
        /// CSIDLEqualsIdList in IPTxShUtils accept.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        int AbsoluteIdList {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(31)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        bool IsCustom {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(32)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        int Attributes {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(33)]
            get;
        }
        
        /// <summary>
        /// Size is a 32-bit signed int whose largest value is 2,147,483,647, while Size64 returns a
        /// 64-bit long. A size of 3,000,000,000 can only be carried by Size64.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        int Size {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(34)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        long Size64 {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(35)]
            get;
        }
        
        /// <summary>
        /// IsFileSystem, IsFileSystemAncestor, IsFolder and IsFile, at DispIds 36 to 39, all have
        /// getters only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        bool IsFileSystem {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(36)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        bool IsFileSystemAncestor {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(37)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        bool IsFolder {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(38)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        bool IsFile {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(39)]
            get;
        }
    }
}
