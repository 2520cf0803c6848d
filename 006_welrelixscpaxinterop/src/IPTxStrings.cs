/*
 * Declares a dual COM interface over a collection of VARIANT elements so that managed code can
 * index, count, add, remove, clear and enumerate it. Elements are marshalled as object, and
 * foreach works through the IEnumVARIANT marshaler.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    /// <summary>
    /// Member order sets the vtable slots of this dual interface. Inserting or reordering members
    /// would send early-bound calls to the wrong slot.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [Guid("C8E24C42-E2CA-11D1-81A0-000021559381")]
    public interface IPTxStrings : IEnumerable
    {
        [IndexerName("ControlDefault")]
        [DispId(0)]
        object this[[In] int Index]
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;

            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0)]
            [param: In]
            [param: MarshalAs(UnmanagedType.Struct)]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        int Count();

        /// <summary>
        /// get_Item and set_Item form a second indexed accessor at DispId 2, separate from the
        /// default indexer at DispId 0. Both take an int index and exchange a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_Item([In] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(2)]
        void set_Item([In] int Index, [In][MarshalAs(UnmanagedType.Struct)] object Value);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Remove([In] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void Clear();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        int Add([In][MarshalAs(UnmanagedType.Struct)] object Item);

        /// <summary>
        /// DispId -4 is the standard new-enum ID. The custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
}
