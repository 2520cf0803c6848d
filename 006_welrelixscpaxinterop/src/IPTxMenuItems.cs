/*
 * Binds a native menu item tree as two dual COM interfaces. IPTxMenuItem is one node: its Items
 * returns the node's child collection, and its Parent leads back up. IPTxMenuItems is that
 * collection, which callers count, index, enumerate with foreach, and edit by appending,
 * inserting, deleting, clearing or finding by command ID. Early-bound calls go through vtable
 * slots in declaration order, and late-bound calls go through the DispIds, so both must match the
 * component's type library.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    /// <summary>
    /// There is no InterfaceType attribute, so the runtime treats this interface as dual, and each
    /// getter and setter takes its own vtable slot in the order written.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [Guid("C8E24C45-E2CA-11D1-81A0-000021559381")]
    public interface IPTxMenuItem
    {
        /// <summary>
        /// Returned as an interface pointer, this is the reverse of the Items property on the
        /// parent node.
        /// </summary>
        [DispId(1)]
        IPTxMenuItem Parent
        {
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(2)]
        bool IsParent
        {
            [DispId(2)]
            get;
        }

        [DispId(3)]
        string Caption
        {
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            // The In setter sends the caption to the component as a BSTR, and nothing is copied
            // back.
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [DispId(3)]
            set;
        }

        [DispId(4)]
        bool BarBreak
        {
            [DispId(4)]
            get;
            [param: In]
            [DispId(4)]
            set;
        }

        [DispId(5)]
        bool Break
        {
            [DispId(5)]
            get;
            [param: In]
            [DispId(5)]
            set;
        }

        /// <summary>
        /// FindItemById on the collection takes this kind of value, not a position.
        /// </summary>
        [DispId(6)]
        int CommandId
        {
            [DispId(6)]
            get;
            [param: In]
            [DispId(6)]
            set;
        }

        [DispId(7)]
        bool Checked
        {
            [DispId(7)]
            get;
            [param: In]
            [DispId(7)]
            set;
        }

        [DispId(8)]
        bool DefaultItem
        {
            [DispId(8)]
            get;
            [param: In]
            [DispId(8)]
            set;
        }

        [DispId(9)]
        bool Enabled
        {
            [DispId(9)]
            get;
            [param: In]
            [DispId(9)]
            set;
        }

        [DispId(10)]
        bool RadioCheck
        {
            [DispId(10)]
            get;
            [param: In]
            [DispId(10)]
            set;
        }

        [DispId(11)]
        int Position
        {
            [DispId(11)]
            get;
        }

        [DispId(12)]
        IPTxMenuItems Items
        {
            [DispId(12)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

    }

    /// <summary>
    /// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the control's IEnumVARIANT as an
    /// IEnumerator, which lets foreach walk the items.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [Guid("C8E24C46-E2CA-11D1-81A0-000021559381")]
    public interface IPTxMenuItems : IEnumerable
    {
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Each read is a separate COM call, so read Count again after AppendItem, InsertItem,
        /// DeleteItem or Clear instead of keeping an old value.
        /// </summary>
        [DispId(1)]
        int Count
        {
            [DispId(1)]
            get;
        }

        /// <summary>
        /// This uses DispId 2, not 0, so the indexer is not the collection's default member for
        /// late-bound callers, although C# still gets this[] syntax.
        /// </summary>
        [DispId(2)]
        IPTxMenuItem this[[In] int aIndex]
        {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Both arguments cross by value, the caption as a BSTR, and the result comes back as an
        /// interface pointer.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(3)]
        IPTxMenuItem AppendItem([In] int aCommandId, [In][MarshalAs(UnmanagedType.BStr)] string aCaption);
        /// <summary>
        /// InsertItem and DeleteItem address items by position. FindItemById takes an ID instead,
        /// and Position and CommandId are separate properties on each item.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(4)]
        IPTxMenuItem InsertItem([In] int aPosition, [In] int aCommandId, [In][MarshalAs(UnmanagedType.BStr)] string aCaption);
        [DispId(5)]
        void Clear();
        /// <summary>
        /// Takes a position, so to delete by command ID, find the item with FindItemById and pass
        /// its Position.
        /// </summary>
        [DispId(6)]
        void DeleteItem([In] int aSubItemPosition);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(7)]
        IPTxMenuItem FindItemById([In] int aID);
    }
}
