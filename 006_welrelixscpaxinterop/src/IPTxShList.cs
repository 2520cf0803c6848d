/*
 * Declares the managed COM bindings for a shell list view control and its helpers. IPTxShList is
 * the control's dual interface: its methods navigate, run commands, sort, search and hit-test, and
 * its Items, Selected, Folder and StartSearch members hand back item, folder and search objects.
 * IPTxShListColumns and IPTxShListColumn expose the column layout. IPTxShListEvents is a
 * dispatch-only interface whose methods are invoked by DispId to report events, and the delegates
 * copy those event signatures. Many events pass ref flags that a handler sets to cancel, allow or
 * claim an action, and the new value goes back to the caller.
 */
namespace welrelix.scpax.interop
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// This interface is dual and non-extensible with no InterfaceType attribute, so early-bound
    /// calls use vtable slots in declaration order: the methods first, then the one-line properties
    /// at the end. Reordering, adding or removing any member shifts every later slot.
    /// </summary>
    [ComImport()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [DefaultMemberAttribute("_ObjectDefault")]
    [GuidAttribute("C8E24C34-E2CA-11D1-81A0-000021559381")]
    public interface IPTxShList
    {
        
        /// <summary>
        /// aLevels is passed as a plain 32-bit int with no range check on this side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(8)]
        void GoUp([InAttribute()] int aLevels);
        
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX, so automation hosts can find this member by that
        /// number.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-552)]
        void AboutBox();
        
        /// <summary>
        /// Both the aEditNow flag and the result cross as VARIANT_BOOL, where true is -1, not 1.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(9)]
        bool CreateNewFolder([InAttribute()] bool aEditNow);
        
        /// <summary>
        /// -550 is the standard DISPID_REFRESH.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-550)]
        void Refresh();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(10)]
        void Synchronize([InAttribute()] bool aApplyToGroup);
        
        /// <summary>
        /// aCmd is a BSTR command string, the same kind of argument IPTxShListItem.DoCommand takes
        /// for a single item.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(31)]
        void DoCommandForAllSelected([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string aCmd);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(32)]
        void DoCommandForFolder([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string aCmd);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(33)]
        void SortByColumn([InAttribute()] int aColumn, [InAttribute()] bool aAscending);
        
        /// <summary>
        /// The returned IPTxShListSearch works from its filter flags and Direction, so set those
        /// before calling its Next.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(38)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShListSearch StartSearch();
        
        /// <summary>
        /// x and y are floats, the same type the mouse and context-menu events use for positions.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(39)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShListItem HitTest([InAttribute()] float x, [InAttribute()] float y);
        
        /// <summary>
        /// This is a separate slot from HitTest: it returns an IPTxShHitTestInfo instead of the
        /// item at the point.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(40)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShHitTestInfo HitTestInfo([InAttribute()] float x, [InAttribute()] float y);
        
        /// <summary>
        /// The caption crosses as a BSTR, and the icon index crosses as a plain int with no check
        /// on this side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(41)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShListItem AddCustomItem([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string aCaption, [InAttribute()] int AIconIndex);
        /// <summary>
        /// These one-line properties carry no MarshalAs attributes. In COM interop a string
        /// defaults to BSTR and an interface type to an interface pointer, which matches the
        /// explicit markings on the methods above.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)] welrelix.scpax.interop.IPTxShListItems Items { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(5)] string FileFilter { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(6)] bool AutoFill { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(7)] bool DynamicRefresh { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(11)] bool HotTrack { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(12)] bool MultiSelect { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(13)] bool GridLines { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(14)] bool RowSelect { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(15)] bool Checkboxes { get; set; }
        /// <summary>
        /// The DispIds in this block do not follow declaration order: Folder, ViewStyle and
        /// Selected (1 to 3) come last. The vtable follows declaration order, not DispId.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] welrelix.scpax.interop.IPTxShFolder Folder { get; }
        /// <summary>
        /// The enum crosses as its underlying integer, so its member values must match the numbers
        /// the component uses.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] welrelix.scpax.interop.TPTxViewStyle ViewStyle { get; set; }
        /// <summary>
        /// Returns one item. The shell menu events that concern the selection pass an
        /// IPTxShListSearch instead.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] welrelix.scpax.interop.IPTxShListItem Selected { get; }
    }
    
    /// <summary>
    /// Width, MinWidth and MaxWidth are floats, while WidthType is a read-only int. Each accessor
    /// takes its own vtable slot in the order written, getter before setter.
    /// </summary>
    [ComImport()]
    [GuidAttribute("C8E24C36-E2CA-11D1-81A0-000021559381")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    public interface IPTxShListColumn
    {
        
        [DispIdAttribute(1)]
        float Width
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(1)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(1)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(2)]
        int WidthType
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(2)]
            get;
        }
        
        /// <summary>
        /// TPTxAlignment crosses as its underlying integer in both directions.
        /// </summary>
        [DispIdAttribute(3)]
        TPTxAlignment Alignment
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(3)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(3)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(4)]
        string Caption
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(4)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(4)]
            [param: InAttribute()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispIdAttribute(5)]
        bool AutoSize
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(5)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(5)]
            [param: InAttribute()]
            set;
        }
        
        /// <summary>
        /// Nothing on this side checks that MinWidth is at most Width or MaxWidth; each float goes
        /// to the component unchanged.
        /// </summary>
        [DispIdAttribute(6)]
        float MinWidth
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(6)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(6)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(7)]
        float MaxWidth
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(7)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(7)]
            [param: InAttribute()]
            set;
        }
    }
    
    /// <summary>
    /// Count here is a 16-bit short, so it can report at most 32,767 columns, unlike the int Count
    /// of the item and menu collections.
    /// </summary>
    [ComImport()]
    [GuidAttribute("C8E24C37-E2CA-11D1-81A0-000021559381")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    public interface IPTxShListColumns : System.Collections.IEnumerable
    {
        
        /// <summary>
        /// FHidden keeps this member out of type browsers. The new keyword hides the inherited
        /// IEnumerable declaration, so foreach reaches this slot together with its custom
        /// marshaling of the enumerator.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        new System.Collections.IEnumerator GetEnumerator();
        
        [DispIdAttribute(1)]
        short Count
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(1)]
            get;
        }
        
        /// <summary>
        /// DispId 0 makes this indexer the collection's default member. IndexerName keeps its
        /// metadata name ControlDefault while C# callers use this[] syntax.
        /// </summary>
        [IndexerNameAttribute("ControlDefault")]
        [DispIdAttribute(0)]
        IPTxShListColumn this[[InAttribute()] int Index]
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [DispIdAttribute(0)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// SpecialName with DispId 4 is a second route to a column by index. It has its own vtable
        /// slot after the indexer's getter, so both must stay where they are.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShListColumn get_Item([InAttribute()] int Index);
        
        /// <summary>
        /// BeginUpdate and EndUpdate are independent COM calls. Nothing on this side tracks whether
        /// they are paired, so calling EndUpdate from a finally block keeps them matched even when
        /// an exception occurs.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(5)]
        void BeginUpdate();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(6)]
        void EndUpdate();
    }
    
    /// <summary>
    /// ComVisible(false) keeps this delegate out of type library export. Its parameter list matches
    /// OnAfterAddItem.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IPTxShListEvents_OnAfterAddItemEventHandler([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);
    
    /// <summary>
    /// This interface is dispatch-only (InterfaceIsIDispatch and no FDual flag), so each method is
    /// reached through IDispatch::Invoke by its DispId. Declaration order does not matter here,
    /// unlike the dual interfaces.
    /// </summary>
    [ComImport()]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [GuidAttribute("C8E24C35-E2CA-11D1-81A0-000021559381")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface IPTxShListEvents
    {
        
        /// <summary>
        /// aCancel is in/out: a handler sets it to true to keep aItem from being added, and the new
        /// value is returned to the caller.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(1)]
        [PreserveSig()]
        void OnBeforeAddItem([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [InAttribute(), OutAttribute()] ref bool aCancel);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(2)]
        [PreserveSig()]
        void OnAfterAddItem([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);
        
        /// <summary>
        /// -600 through -604 are the standard stock-event DispIds for click, double-click, key
        /// down, key press and key up.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-600)]
        [PreserveSig()]
        void OnClick();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-601)]
        [PreserveSig()]
        void OnDblClick();
        
        /// <summary>
        /// aKeyCode is passed by reference, so a handler can replace it and the new code goes back
        /// to the caller; aShift is read-only.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-602)]
        [PreserveSig()]
        void OnKeyDown([InAttribute(), OutAttribute()] ref short aKeyCode, [InAttribute()] short aShift);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-604)]
        [PreserveSig()]
        void OnKeyUp([InAttribute(), OutAttribute()] ref short aKeyCode, [InAttribute()] short aShift);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(-603)]
        [PreserveSig()]
        void OnKeyPress([InAttribute(), OutAttribute()] ref short aKeyAscii);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(3)]
        [PreserveSig()]
        void OnBeforeLabelEdit([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [InAttribute(), OutAttribute()] ref bool aCancel);
        
        /// <summary>
        /// aNewLabel is an in/out BSTR, so a handler's replacement text is returned to the caller
        /// along with aCancel.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(4)]
        [PreserveSig()]
        void OnAfterLabelEdit([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [InAttribute(), OutAttribute()] [MarshalAs(UnmanagedType.BStr)] ref string aNewLabel, [InAttribute(), OutAttribute()] ref bool aCancel);
        
        /// <summary>
        /// DispIds 100 to 102 are not stock numbers. Positions arrive as floats and can be passed
        /// straight to HitTest.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(100)]
        [PreserveSig()]
        void OnMouseDown([InAttribute()] short aButton, [InAttribute()] short aShift, [InAttribute()] float ax, [InAttribute()] float ay);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(101)]
        [PreserveSig()]
        void OnMouseMove([InAttribute()] short aButton, [InAttribute()] short aShift, [InAttribute()] float ax, [InAttribute()] float ay);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(102)]
        [PreserveSig()]
        void OnMouseUp([InAttribute()] short aButton, [InAttribute()] short aShift, [InAttribute()] float ax, [InAttribute()] float ay);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(5)]
        [PreserveSig()]
        void OnDeleteItem([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(6)]
        [PreserveSig()]
        void OnPopupHint([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string aHint);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(7)]
        [PreserveSig()]
        void OnFolderChanged();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(8)]
        [PreserveSig()]
        void OnBeforeSelectionChange([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [InAttribute(), OutAttribute()] ref bool aCancel);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(9)]
        [PreserveSig()]
        void OnAfterSelectionChange([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(10)]
        [PreserveSig()]
        void OnBeforeStateChange([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [InAttribute(), OutAttribute()] ref bool aCancel);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(11)]
        [PreserveSig()]
        void OnAfterStateChange([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);
        
        /// <summary>
        /// Per the matching delegate's doc comment, setting aHandled to true stops the default
        /// change of directory.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(12)]
        [PreserveSig()]
        void OnBeforeOpen([InAttribute(), OutAttribute()] ref bool aHandled);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(13)]
        [PreserveSig()]
        void OnBeforeFill();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(14)]
        [PreserveSig()]
        void OnAfterFill();
        
        /// <summary>
        /// Per the matching delegate's doc comment, aMenu is where custom items go and
        /// aNextCustomMenuId is the ID to use for one. Setting aCancelMenu to true stops the menu
        /// from showing.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(15)]
        [PreserveSig()]
        void OnBeforeShellMenuPopup([InAttribute()] [MarshalAs(UnmanagedType.Interface)] DorraFenContextMenu aMenu, [InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListSearch aSelectedItems, [InAttribute()] int aNextCustomMenuId, [InAttribute(), OutAttribute()] ref bool aCancelMenu);
        
        /// <summary>
        /// aSelectedMenuItemId identifies the chosen entry. Setting aCancelDefaultBehaviour to true
        /// suppresses the default handling.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(16)]
        [PreserveSig()]
        void OnAfterShellMenuSelection([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListSearch aSelectedItems, [InAttribute()] int aSelectedMenuItemId, [InAttribute(), OutAttribute()] ref bool aCancelDefaultBehaviour);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(17)]
        [PreserveSig()]
        void OnItemContextMenu([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [InAttribute()] float ax, [InAttribute()] float ay, [InAttribute(), OutAttribute()] ref bool aCancelDefaultMenu);
        
        /// <summary>
        /// aEffect, aButton and aShift are in/out. aState, passed by value, appears only here and
        /// not in OnOleDragDrop.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(18)]
        [PreserveSig()]
        void OnOleDragOver([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [InAttribute(), OutAttribute()] ref int aEffect, [InAttribute(), OutAttribute()] ref short aButton, [InAttribute(), OutAttribute()] ref short aShift, [InAttribute()] float ax, [InAttribute()] float ay, [InAttribute()] short aState);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(19)]
        [PreserveSig()]
        void OnOleDragDrop([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [InAttribute(), OutAttribute()] ref int aEffect, [InAttribute(), OutAttribute()] ref short aButton, [InAttribute(), OutAttribute()] ref short aShift, [InAttribute()] float ax, [InAttribute()] float ay);
        
        /// <summary>
        /// aAllowedEffects is in/out, so a handler can narrow the effects offered for the drag.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(20)]
        [PreserveSig()]
        void OnOleStartDrag([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [InAttribute(), OutAttribute()] ref int aAllowedEffects);
        
        /// <summary>
        /// aDefaultCursors is in/out next to aEffect, so a handler can write back whether the
        /// default drag cursors should be used.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(21)]
        [PreserveSig()]
        void OnOleGiveFeedback([InAttribute(), OutAttribute()] ref int aEffect, [InAttribute(), OutAttribute()] ref bool aDefaultCursors);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(22)]
        [PreserveSig()]
        void OnOleCompleteDrag([InAttribute(), OutAttribute()] ref int aEffect);
        
        /// <summary>
        /// aAllowCheck has the opposite sense to the aCancel flags: a handler sets it to false to
        /// prevent the check, and leaving it true allows it.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(23)]
        [PreserveSig()]
        void OnBeforeCheck([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aCheckItem, [InAttribute()] bool aNewCheckState, [InAttribute(), OutAttribute()] ref bool aAllowCheck);
        
        /// <summary>
        /// This reports the old check state, not the new one.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(24)]
        [PreserveSig()]
        void OnAfterCheck([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aCheckItem, [InAttribute()] bool aOldCheckState);
    }
    
    /// <summary>
    /// Like the delegate above, these are ComVisible(false) and copy their event methods' parameter
    /// lists, including the interface and ref markings.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IPTxShListEvents_OnAfterSelectionChangeEventHandler([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);
    
    [ComVisibleAttribute(false)]
    public delegate void IPTxShListEvents_OnAfterShellMenuSelectionEventHandler([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListSearch aSelectedItems, [InAttribute()] int aSelectedMenuItemId, [InAttribute(), OutAttribute()] ref bool aCancelDefaultBehaviour);
    
    [ComVisibleAttribute(false)]
    public delegate void IPTxShListEvents_OnAfterStateChangeEventHandler([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);
    
    [ComVisibleAttribute(false)]
    public delegate void IPTxShListEvents_OnAfterCheckEventHandler([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aCheckItem, [InAttribute()] bool aOldCheckState);
    
    [ComVisibleAttribute(false)]
    public delegate void IPTxShListEvents_OnAfterFillEventHandler();
    
    /// <summary>
    /// aNewLabel keeps its BStr marshaling and ref passing, so a handler's new text can flow back
    /// the same way it does in OnAfterLabelEdit.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IPTxShListEvents_OnAfterLabelEditEventHandler([InAttribute()] [MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [InAttribute(), OutAttribute()] [MarshalAs(UnmanagedType.BStr)] ref string aNewLabel, [InAttribute(), OutAttribute()] ref bool aCancel);
}
