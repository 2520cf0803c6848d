using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {
    // delegate declarations

    /// <summary>Callback handler for OnBeforeAddItem event</summary>
    /// <param name="aItem">IPTxShListItem; Shell item (file system object) that will be added</param>
    /// <param name="aCancel">TPTxNkBool; Callback may set to true to prevent addition of item</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeAddItemEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [In, Out] ref bool aCancel);

    /// <summary>Callback handler for OnBeforeCheck event</summary>
    /// <param name="aCheckItem">IPTxShListItem; List item being examined for checked status (may be NULL)</param>
    /// <param name="aNewCheckState">boolean; New state of aCheckItem in case the user performed a new check/uncheck
    ///  action</param>
    /// <param name="aAllowCheck">TPTxNkBool; Set to not TRUE if check should be prevented (OnBeforeCheck only)</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeCheckEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxShListItem aCheckItem, [In] bool aNewCheckState, [In, Out] ref bool aAllowCheck);

    /// <summary>Callback handler for OnBeforeFill event
    /// </summary>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeFillEventHandler();

    /// <summary>Callback handler for OnBeforeLabelEdit event
    /// </summary>
    /// <param name="aItem">IPTxShListItem; List item that will be edited</param>
    /// <param name="aCancel">TPTxNkBool; Callback may set this to true to prevent edit</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeLabelEditEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [In, Out] ref bool aCancel);

    /// <summary>Callback hander for OnBeforeOpen event
    /// </summary>
    /// <param name="aHandled">TPTxNkBool; Callback may set this parameter to TRUE to prevent the default action of
    ///  changing directories, possibly because it handled the event another way</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeOpenEventHandler([In, Out] ref bool aHandled);

    /// <summary>Callback handler for OnBeforeSelectionChange
    ///  event</summary>
    /// <param name="aItem">IPTxShListItem; Item that will receive or lose selection highlight (list item will not be
    ///  NULL)</param>
    /// <param name="aCancel">TPTxNkBool; Callback may set this to true to prevent a selection change</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeSelectionChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [In, Out] ref bool aCancel);

    /// <summary>Callback handler for
    ///  OnBeforeShellMenuPopup event</summary>
    /// <param name="aMenu">DorraFenContextMenu; Menu for selected item and where to add custom items</param>
    /// <param name="aSelectedItems">IPTxShListSearch; List of items selected in the list view</param>
    /// <param name="aNextCustomMenuId">integer; ID th use for a custom menu item</param>
    /// <param name="aCancelMenu">TPTxNkBool; Callback may set this to true to prevent menu showing</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeShellMenuPopupEventHandler([In, MarshalAs(UnmanagedType.Interface)] DorraFenContextMenu aMenu, [In, MarshalAs(UnmanagedType.Interface)] IPTxShListSearch aSelectedItems, [In] int aNextCustomMenuId, [In, Out] ref bool aCancelMenu);

    /// <summary>Callback handler for OnBeforeStateChange event
    /// </summary>
    /// <param name="aItem">IPTxShListItem; Item that will receive new state</param>
    /// <param name="aCancel">TPTxNkBool; Callback may set this to true to prevent the state change event</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnBeforeStateChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [In, Out] ref bool aCancel);

    /// <summary>Callback handler for OnClick event
    /// </summary>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnClickEventHandler();

    /// <summary>Callback handler for OnDblClick event
    /// </summary>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnDblClickEventHandler();

    /// <summary>Callback handler for OnDeleteItem event
    /// </summary>
    /// <param name="aItem">IPTxShListItem; Item just deleted</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnDeleteItemEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem);

    /// <summary>Callback handler for OnFolderChanged
    /// </summary>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnFolderChangedEventHandler();

    /// <summary>Callback handler for OnItemContextMenu</summary>
    /// <param name="aItem">IPTxShListItem; List item clicked (list item will not be NULL)</param>
    /// <param name="aCancelDefaultMenu">TPTxNkBool; Set to TRUE to prevent the shell context menu and/or custom menus
    ///  handling the event instead</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnItemContextMenuEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxShListItem aItem, [In, MarshalAs(UnmanagedType.R4)] float ax, [In, MarshalAs(UnmanagedType.R4)] float ay, [In, Out] ref bool aCancelDefaultMenu);

    /// <summary>Callback handler for OnKeyDown event</summary>
    /// <param name="aKeyCode">short; The key code of the key pressed</param>
    /// <param name="aShift">short; State of shift, ctrl and alt keys</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnKeyDownEventHandler([In, Out] ref short aKeyCode, [In, MarshalAs(UnmanagedType.I2)] short aShift);

    /// <summary>Callback handler for OnKeyPress event</summary>
    /// <param name="aKeyAscii">short; Ascii code of key pressed</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnKeyPressEventHandler([In, Out] ref short aKeyAscii);

    /// <summary>Callback handler for OnKeyUp event</summary>
    /// <param name="aKeyCode">short; Key code of the key released</param>
    /// <param name="aShift">short; State of shift, ctrl and alt keys</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnKeyUpEventHandler([In, Out] ref short aKeyCode, [In, MarshalAs(UnmanagedType.I2)] short aShift);

    /// <summary>Callback handler for OnMouseDown event</summary>
    /// <param name="aButton">short; Which mouse button was pressed</param>
    /// <param name="aShift">short; Which special keys were down when button was pressed</param>
    /// <param name="ax">float; X position of mouse when button was pressed</param>
    /// <param name="ay">float; Y position</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnMouseDownEventHandler([In, MarshalAs(UnmanagedType.I2)] short aButton, [In, MarshalAs(UnmanagedType.I2)] short aShift, [In, MarshalAs(UnmanagedType.R4)] float ax, [In, MarshalAs(UnmanagedType.R4)] float ay);

    /// <summary>Callback handler for OnMouseMove event</summary>
    /// <param name="aButton">short; Which mouse button is down while moving</param>
    /// <param name="aShift">short; Which special keys are down while moving</param>
    /// <param name="ax">float; X position of mouse while moving</param>
    /// <param name="ay">float; Y position</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnMouseMoveEventHandler([In, MarshalAs(UnmanagedType.I2)] short aButton, [In, MarshalAs(UnmanagedType.I2)] short aShift, [In, MarshalAs(UnmanagedType.R4)] float ax, [In, MarshalAs(UnmanagedType.R4)] float ay);

    /// <summary>Callback handler for OnMouseUp event</summary>
    /// <param name="aButton">short; Which mouse button was released</param>
    /// <param name="aShift">short; Which special keys were down when button was released</param>
    /// <param name="ax">float; X position of mouse when button was released</param>
    /// <param name="ay">float; Y position</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnMouseUpEventHandler([In, MarshalAs(UnmanagedType.I2)] short aButton, [In, MarshalAs(UnmanagedType.I2)] short aShift, [In, MarshalAs(UnmanagedType.R4)] float ax, [In, MarshalAs(UnmanagedType.R4)] float ay);

    /// <summary>Callback handler for OnOleCompleteDrag event</summary>
    /// <param name="aEffect">NkOleDropEffects; The kind of target move/copy operation that was done</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnOleCompleteDragEventHandler([In, Out] ref int aEffect);

    /// <summary>Callback handler
    ///  for OnOleDragDrop event</summary>
    /// <param name="AData">IPTxDataObject; OLE data object being dragged</param>
    /// <param name="aEffect">NkOleDropEffects; What the drop target should do with the data</param>
    /// <param name="aButton">short; Mouse button used to drop objects (left or right)</param>
    /// <param name="aShift">short; Special keys pressed at drop time</param>
    /// <param name="ax">float; X position of mouse at drop time</param>
    /// <param name="ay">float; Y position</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnOleDragDropEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [In, Out] ref int aEffect, [In, Out] ref short aButton, [In, Out] ref short aShift, [In, MarshalAs(UnmanagedType.R4)] float ax, [In, MarshalAs(UnmanagedType.R4)] float ay);

    /// <summary>Callback handler
    ///  for OnOleDragOver event</summary>
    /// <param name="AData">IPTxDataObject; OLE data object being dragged</param>
    /// <param name="aEffect">NkOleDropEffects; What the drop target should do with the data</param>
    /// <param name="aButton">short; Mouse button(s) currently down</param>
    /// <param name="aShift">short; Special keys currently pressed</param>
    /// <param name="ax">float; X position of mouse</param>
    /// <param name="ay">float; Y position</param>
    /// <param name="aState">short; Transition state of drag move/drop</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnOleDragOverEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [In, Out] ref int aEffect, [In, Out] ref short aButton, [In, Out] ref short aShift, [In, MarshalAs(UnmanagedType.R4)] float ax, [In, MarshalAs(UnmanagedType.R4)] float ay, [In, MarshalAs(UnmanagedType.I2)] short aState);

    /// <summary>Callback handler for OnOleGiveFeedback event</summary>
    /// <param name="aEffect">NkOleDropEffects; The kind of target move/copy operation that was done</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnOleGiveFeedbackEventHandler([In, Out] ref int aEffect, [In, Out] ref bool aDefaultCursors);

    /// <summary>Callback handler for OnOleStartDrag event</summary>
    /// <param name="AData">IPTxDataObject; OLE data object created for the drag operation</param>
    /// <param name="aAllowedEffects">NkOleDragDropEffects; Effects for the drop target to have for the dragged data
    ///  </param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnOleStartDragEventHandler([In, MarshalAs(UnmanagedType.Interface)] IPTxDataObject AData, [In, Out] ref int aAllowedEffects);

    /// <summary>Callback handler for OnPopupHint event</summary>
    /// <param name="aHint">WideString; Hint to be displayed in popup window</param>
    [ComVisible(false)]
    public delegate void IPTxShListEvents_OnPopupHintEventHandler([In, MarshalAs(UnmanagedType.BStr)] string aHint);

    /// <summary>IPTxShListItem Interface</summary>
    [Guid("C8E24C32-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [DefaultMember("_ObjectDefault")]
    [ComImport]
    public interface IPTxShListItem {
        /// <summary>
        /// The interface is dual (its TypeLibType combines the dual, nonextensible and
        /// dispatchable flags). Without an InterfaceType attribute, early-bound calls go through
        /// the vtable, so members must keep this declaration order. Moving, adding or removing one
        /// shifts every later slot, and calls then reach the wrong native method. This hidden
        /// member has DispId 0 and is named by DefaultMember, so a late-bound caller that uses the
        /// item as a plain value reads this property.
        /// </summary>
        [DispId(0x0)]
        object _ObjectDefault
        {
            // Struct marshals the return as a VARIANT, so the object can arrive as any automation
            // type, and an empty variant arrives as null.
            [return: MarshalAs(UnmanagedType.Struct)]
            [DispId(0x0)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            get;
        }

        /// <summary>Returns/sets the selected state of the list item (see DorraFenShLv.SetItemSelected)</summary>
        [DispId(0x1)]
        bool Selected
        {
            // Getter and setter each take their own vtable slot, getter first, in the order of the
            // type library. Both carry the property's DispId 0x1, so IDispatch callers reach the
            // same member. In a COM interface a bool crosses as a VARIANT_BOOL, where true is -1,
            // not 1.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x1)]
            get;
            // The In on the implicit value parameter makes the new state flow only to the
            // component; nothing is copied back.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x1)]
            [param: In]
            set;
        }

        /// <summary>Returns/sets the icon image associated with the list item</summary>
        [DispId(0x2)]
        int Image
        {
            // The image number crosses as a plain 32-bit int with no check on this side, so any
            // range rule belongs to the component.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x2)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x2)]
            [param: In]
            set;
        }

        /// <summary>Returns/sets the label of the list item</summary>
        [DispId(0x3)]
        string Text
        {
            // BStr marshals the label as a BSTR. The runtime copies the returned BSTR into a
            // managed string and then frees the native one.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x3)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            // A null managed string is sent as a null BSTR.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x3)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>Returns/sets the data associated with the item</summary>
        [DispId(0x4)]
        object Tag
        {
            // The tag travels as a VARIANT in both directions, so a stored value must be a type
            // the runtime can convert to a VARIANT. What comes back is whatever type that VARIANT
            // held.
            [DispId(0x4)]
            [return: MarshalAs(UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Same DispId as the getter; only the slot order tells them apart in the vtable.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x4)]
            [param: In, MarshalAs(UnmanagedType.Struct)]
            set;
        }

        /// <summary>Returns the index (into the list items collection of the parent control) of the list item</summary>
        [DispId(0x5)]
        int Index
        {
            // Read-only. Per its doc comment the value is a position in the parent control's items
            // collection, the same kind of index that IPTxShListItems takes in its indexer,
            // get_Item and Delete.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x5)]
            get;
        }

        /// <summary>Returns if the item is able to be renamed in place</summary>
        [DispId(0x6)]
        bool Editable
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x6)]
            get;
        }

        /// <summary>Returns full file system name of item, if in file system</summary>
        [DispId(0x7)]
        string PathName
        {
            // The doc comment ties the result to items in the file system. IsFileSystem (DispId
            // 0x16) tells which case applies before this is relied on.
            [DispId(0x7)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>Returns friendly name of item</summary>
        [DispId(0x8)]
        string DisplayName
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x8)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }

        /// <summary>Returns ('B'),(sets 'S') if text of list item should be shown bold</summary>
        [DispId(0x9)]
        bool Bold
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x9)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x9)]
            [param: In]
            set;
        }

        /// <summary>Scrolls list as needed to show item in list</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xa)]
        void EnsureVisible([In] bool aPartialOk);

        /// <summary>Returns ('B'). sets ('S') the item's checked state if list view is check enabled (see DorraFenShLv.Check-
        ///  Boxes)</summary>
        [DispId(0xb)]
        bool Checked
        {
            // The doc comment limits this to list views with check boxes enabled. The value still
            // crosses as a VARIANT_BOOL.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0xb)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0xb)]
            [param: In]
            set;
        }

        /// <summary>Returns ('B'), sets ('S') if item appears selected or not</summary>
        [DispId(0xc)]
        bool Highlight
        {
            // Per its doc comment, Highlight changes only whether the item appears selected.
            // Selected (DispId 0x1) is a separate member, so setting one sends nothing to the
            // other's slot.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0xc)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0xc)]
            [param: In]
            set;
        }

        /// <summary>Executes the indicated command on the item (see PTXSLIC...)</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xd)]
        void DoCommand([In, MarshalAs(UnmanagedType.BStr)] string aCmd);

        /// <summary>Opens the item (same as double-clicking on a list item)</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xe)]
        void Open();

        /// <summary>Places the item in label edit mode (if the list view is editable)</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xf)]
        bool EditText();

        /// <summary>Completes or cancel edit mode on the item</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10)]
        void EndEdit([In] bool aCancel);

        /// <summary>Returns absolute PIDL for item</summary>
        [DispId(0x11)]
        int AbsoluteIdList
        {
            // The value comes back as a raw int, not an IntPtr, so the runtime applies no pointer
            // marshaling or lifetime handling to it.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x11)]
            get;
        }

        /// <summary>Returns TRUE if item is from a custom folder</summary>
        [DispId(0x12)]
        bool IsCustom
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x12)]
            get;
        }

        /// <summary>Returns attributes of item like IsFileSystem, IsFolder, etc.</summary>
        [DispId(0x13)]
        int Attributes
        {
            // Per its doc comment this int holds several attributes at once. The Is* properties
            // below (DispIds 0x16 to 0x19) are separate read-only slots, not values derived from
            // it on this side.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x13)]
            get;
        }

        /// <summary>
        /// No doc comment here. Size is a signed 32-bit int, so it cannot express a value above
        /// 2,147,483,647. Size64 (DispId 0x15) is the 64-bit counterpart, reaching
        /// 9,223,372,036,854,775,807.
        /// </summary>
        [DispId(0x14)]
        int Size
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x14)]
            get;
        }

        /// <summary>
        /// A C# long here is an 8-byte integer slot; keep it long so the vtable signature matches
        /// the component.
        /// </summary>
        [DispId(0x15)]
        long Size64
        {
            [DispId(0x15)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>Returns TRUE of item is within the physical file system</summary>
        [DispId(0x16)]
        bool IsFileSystem
        {
            // IsFileSystem and IsFileSystemAncestor differ: the first covers the item itself, the
            // second an ancestor, per their doc comments.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x16)]
            get;
        }

        /// <summary>Returns TRUE if item has an ancestor in the physical file system</summary>
        [DispId(0x17)]
        bool IsFileSystemAncestor
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x17)]
            get;
        }

        /// <summary>Returns TRUE if item represents a folder</summary>
        [DispId(0x18)]
        bool IsFolder
        {
            // IsFolder and IsFile are separate read-only slots; neither is computed from the other
            // here.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x18)]
            get;
        }

        /// <summary>Returns TRUE if item represents a file</summary>
        [DispId(0x19)]
        bool IsFile
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x19)]
            get;
        }
    }

    /// <summary>IPTxShListItems Interface</summary>
    [Guid("C8E24C33-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport]
    public interface IPTxShListItems : IEnumerable {
        /// <summary>Returns an enumerator for this collection</summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        new IEnumerator GetEnumerator();

        /// <summary>Returns the number of items in the collection</summary>
        [DispId(0x1)]
        int Count
        {
            // Each read is a fresh COM call; nothing is cached on the managed side, so read Count
            // again after Clear or Delete.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x1)]
            get;
        }

        /// <summary>Returns the item having the given index</summary>
        [IndexerName("ControlDefault")]
        [DispId(0x0)]
        IPTxShListItem this[[In] int Index]
        {
            // IndexerName gives C# callers this[] syntax while the metadata name stays
            // ControlDefault. DispId 0 makes it the collection's default member, and TypeLibFunc
            // FHidden hides it from type browsers. get_Item (DispId 0x4) is a separate slot with the
            // same doc comment, so both must stay declared where they are.
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            [DispId(0x0)]
            get;
        }

        /// <summary>Clears (deletes) all items in the collection</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3)]
        void Clear();

        /// <summary>Returns the item having the given index</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShListItem get_Item([In] int Index);

        /// <summary>Deletes the item having the given index</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x5)]
        void Delete([In] int aIndex);
    }

    /// <summary>IPTxShListSearch Interface</summary>
    [Guid("C8E24C31-E2CA-11D1-81A0-000021559381")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport]
    public interface IPTxShListSearch : IEnumerable {
        /// <summary>Returns an enumerator for this collection</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();

        /// <summary>Returns/sets the list item at currently at the current search position</summary>
        [DispId(0x1)]
        IPTxShListItem CurrentItem
        {
            // Per its doc comment, setting this moves the current search position. The value
            // crosses as an interface pointer in both directions.
            [DispId(0x1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In, MarshalAs(UnmanagedType.Interface)]
            [DispId(0x1)]
            set;
        }

        /// <summary>Returns search direction to take with Next function</summary>
        [DispId(0x2)]
        TPTxLvSearchDirection Direction
        {
            // TPTxLvSearchDirection crosses as its underlying integer, so its member values must
            // match the numbers the component expects.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x2)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [DispId(0x2)]
            set;
        }

        /// <summary>Returns, 'B' or sets,'S' flag to specify no filter state bits</summary>
        [DispId(0x3)]
        bool None
        {
            // The flags None, Cut, DropHighlighted, Focused, Selected and Activating (DispIds 0x3
            // to 0x8) are the criteria Next works from, per its doc comment. Set them before
            // calling Next.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x3)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [DispId(0x3)]
            set;
        }

        /// <summary>Returns, 'B' or sets,'S' flag to specify items marked cut</summary>
        [DispId(0x4)]
        bool Cut
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x4)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x4)]
            [param: In]
            set;
        }

        /// <summary>Returns, 'B' or sets,'S' flag to specify items hightlighted during drag-and-drop</summary>
        [DispId(0x5)]
        bool DropHighlighted
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x5)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [DispId(0x5)]
            set;
        }

        /// <summary>Returns, 'B' or sets,'S' flag to specify items in shell item with focus</summary>
        [DispId(0x6)]
        bool Focused
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x6)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [DispId(0x6)]
            set;
        }

        /// <summary>Returns, 'B' or sets,'S' flag to specify items selected</summary>
        [DispId(0x7)]
        bool Selected
        {
            // This Selected is a search filter flag. It shares only the name with the item's
            // Selected property (IPTxShListItem, DispId 0x1), not a slot or a DispId.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x7)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x7)]
            [param: In]
            set;
        }

        /// <summary>Returns, 'B' or sets,'S' flag to specify items that can be activated</summary>
        [DispId(0x8)]
        bool Activating
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(0x8)]
            get;
            [DispId(0x8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>Returns the next item based on the search criteria settings</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPTxShListItem Next();
    }

    /// <summary>IPTxShOpenSaveDlg Interface</summary>
    [Guid("C8E24C38-E2CA-11D1-81A0-000021559381")]
    [DefaultMember("_ObjectDefault")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport]
    public interface IPTxShOpenSaveDlg {
        /// <summary>Displays the version/copyright dialog box</summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();

        /// <summary>Returns: TRUE if the 'Open' button was pushed. FALSE if the 'Cancel' button was pushed.</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1)]
        bool ShowOpen();

        /// <summary>Returns TRUE if the 'Save As' button was pushed. FALSE if the 'Cancel' button was pushed.</summary>
        [DispId(0x2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool ShowSave();
        [global::System.Runtime.InteropServices.DispIdAttribute(5)] string FileName { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(6)] string FileTitle { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(7)] welrelix.scpax.interop.IPTxStrings Files { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(8)] string Filter { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(9)] int FilterIndex { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(-515)] int hWnd { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(10)] int FormWidth { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(11)] int FormHeight { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(12)] int FormLeft { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(13)] int FormTop { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(14)] int FormWindowState { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(15)] int FormSplitterPos { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(16)] string InitialDir { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(17)] string Title { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(18)] bool AllowMultiSelect { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(19)] bool CreatePrompt { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(20)] bool ExtensionDifferent { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(21)] bool FileMustExist { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(22)] bool HideReadOnly { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(23)] bool NoChangeDir { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(0)] object _ObjectDefault { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(24)] bool NoDereferenceLinks { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(25)] bool NoReadOnlyReturn { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(26)] bool NoValidate { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(27)] bool ReadOnly { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(28)] bool ShowHelp { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(29)] bool AllowTree { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] string DefaultExt { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(30)] bool ShowTree { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(31)] bool OleDrag { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(32)] bool OleDrop { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(33)] bool ShowHidden { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(34)] bool OverwritePrompt { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(35)] int OwnerHWND { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(-512)] stdole.StdFont FormFont { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(4)] bool Executing { get; }
    }

}
