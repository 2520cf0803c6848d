/*
 * Declares managed views of COM objects so .NET code can drive them: a dual control interface, its
 * item collection and items, a folder object, a browse dialog, a hit-test info interface, a link
 * interface, two event dispinterfaces, and delegates matching those events. Control flows from the
 * control's Items() to the collection, and from there to single items by index, by get_Item or by
 * foreach. Folder objects move between the control and the dialog through their SelectedFolder and
 * BaseFolder properties, and IPTxShFolder.Assign and IsEqual work on pairs of them. Calls on the
 * dual interfaces go through vtable slots in declaration order, while the two event interfaces are
 * reached only by DispId through IDispatch.
 */
namespace welrelix.scpax.interop {
    /// <summary>
    /// ComImport with the Guid tells the runtime this interface is defined by COM, so calls go to
    /// the COM object through this IID and no managed class implements it. FDual with no
    /// InterfaceType attribute leaves it dual, so each member takes a vtable slot after IDispatch's
    /// in the order written here, and moving, adding or removing a member shifts every slot after
    /// it. DefaultMember names _ObjectDefault, the DispId 0 property, as the member late-bound
    /// callers reach with an empty name.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C29-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IPTxShCombo {
        
        /// <summary>
        /// DispId -552 is the stock DISPID_ABOUTBOX, and because it is declared first it holds the
        /// first slot after IDispatch's methods.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// Without PreserveSig the runtime checks the HRESULT the object returns and throws a
        /// failing one as an exception, so the void return hides the status. The bool crosses as
        /// VARIANT_BOOL under default COM marshaling.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Synchronize([global::System.Runtime.InteropServices.InAttribute()] bool aApplyToGroup);
        
        /// <summary>
        /// InternalCall means the body comes from the runtime's COM call stub rather than managed
        /// code, so nothing can be added here.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Refresh();
        
        /// <summary>
        /// aLevels crosses unchanged as a 32-bit signed int, and no managed check limits it, so
        /// zero, negative or large values all reach the object as given.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GoUp([global::System.Runtime.InteropServices.InAttribute()] int aLevels);
        
        /// <summary>
        /// MarshalAs Interface on the return wraps the returned pointer in a runtime callable
        /// wrapper typed as IPTxShComboItems. Because this is a method, each call asks the object
        /// again rather than reading a cached field.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        IPTxShComboItems Items();
        /// <summary>
        /// Stock DISPID_BACKCOLOR, with the color carried as an unsigned 32-bit value. Each
        /// get-and-set property in this compact list still takes two consecutive slots, getter
        /// first, and a get-only one takes a single slot.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-501)] uint BackColor { get; set; }
        /// <summary>
        /// Stock DISPID_FORECOLOR, typed like BackColor so both colors pass through the same
        /// unsigned form.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-513)] uint ForeColor { get; set; }
        /// <summary>
        /// Custom DispId 1 rather than a stock number, so a late-bound caller must use 1 to reach
        /// it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] bool Enabled { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] bool Visible { get; set; }
        /// <summary>
        /// DispId -512 is the stock DISPID_FONT, and the value is the OLE font object from the
        /// stdole interop assembly, so callers pass a StdFont, not a System.Drawing.Font.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-512)] stdole.StdFont Font { get; set; }
        /// <summary>
        /// Stock DISPID_HWND, read only, and returned as a 32-bit int that a caller wraps in an
        /// IntPtr itself before passing it to Win32 calls.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-515)] int hWnd { get; }
        /// <summary>
        /// IndentSize is a float, marshaled as a 4-byte single with no conversion.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] float IndentSize { get; set; }
        /// <summary>
        /// Takes and returns an interface reference of the declared type, and setting it hands that
        /// reference to the control through its setter slot.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)] welrelix.scpax.interop.DorraFenShList ShList { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(11)] welrelix.scpax.interop.DorraFenShTree ShTree { get; set; }
        /// <summary>
        /// DispId 8 comes after 10 and 11 in declaration order. The vtable position follows this
        /// order and the DispId follows only the attribute, so sorting one to match the other would
        /// break early-bound callers.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)] int SelectedIndex { get; set; }
        /// <summary>
        /// Read only, so the selection is changed through SelectedIndex or SelectedFolder, and this
        /// returns an item wrapper typed as IPTxShComboItem.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)] welrelix.scpax.interop.IPTxShComboItem SelectedItem { get; }
        /// <summary>
        /// Read-write and at DispId 17, so it is the last DispId assigned even though it sits
        /// mid-list, and it exchanges IPTxShFolder references with the control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(17)] welrelix.scpax.interop.IPTxShFolder SelectedFolder { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(13)] int DropDownLines { get; set; }
        /// <summary>
        /// An object with default marshaling travels as a VARIANT, so the caller receives whatever
        /// managed form the runtime builds for the returned value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)] object _IUnk { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(14)] bool VirtualFolders { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(15)] bool IncludeNonFolders { get; set; }
        /// <summary>
        /// Sits beside DropDownLines at DispId 13, and both are plain read-write values with no
        /// managed link between them.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)] bool AutoDropDownLines { get; set; }
        /// <summary>
        /// This is the DispId 0 value property named by the DefaultMember attribute above. Here it
        /// occupies the last slot, unlike IPTxShComboItem where it is first, so each interface's
        /// position must be kept as it stands.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(0)] object _ObjectDefault { get; }
    }

    /// <summary>
    /// This is the control's event source. Its TypeLibType flags make it dispatchable and non-extensible but
    /// not dual. InterfaceIsIDispatch makes it a pure dispinterface, so events arrive by DispId rather
    /// than by slot. That is why the member order here does not have to follow the DispId order.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C2A-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IPTxShComboEvents {
        
        /// <summary>
        /// DispId -600 is the stock DISPID_CLICK. PreserveSig makes the runtime use each event
        /// signature exactly as written, with no HRESULT rewrite.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-600)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnClick();
        
        /// <summary>
        /// Stock DISPID_DBLCLICK, with no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-601)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnDblClick();
        
        /// <summary>
        /// Stock DISPID_KEYDOWN. aKeyCode is in-out, so a value a sink writes is copied back to the
        /// firing object after the call, while aShift is input only.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-602)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnKeyDown([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref short aKeyCode, [global::System.Runtime.InteropServices.InAttribute()] short aShift);
        
        /// <summary>
        /// DispId -604 is DISPID_KEYUP, declared before -603. In a dispinterface only the DispId
        /// matters, so this order is harmless.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-604)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnKeyUp([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref short aKeyCode, [global::System.Runtime.InteropServices.InAttribute()] short aShift);
        
        /// <summary>
        /// Stock DISPID_KEYPRESS, and its single in-out short lets a sink hand a changed character
        /// value back to the caller.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-603)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnKeyPress([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref short aKeyAscii);
        
        /// <summary>
        /// The mouse events use custom DispIds 100 to 102 rather than the stock mouse numbers, so a
        /// sink is matched on these values. Button and shift state arrive as shorts and the
        /// coordinates as floats.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(100)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnMouseDown([global::System.Runtime.InteropServices.InAttribute()] short aButton, [global::System.Runtime.InteropServices.InAttribute()] short aShift, [global::System.Runtime.InteropServices.InAttribute()] float ax, [global::System.Runtime.InteropServices.InAttribute()] float ay);
        
        /// <summary>
        /// Same parameter layout as OnMouseDown, at DispId 101.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(101)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnMouseMove([global::System.Runtime.InteropServices.InAttribute()] short aButton, [global::System.Runtime.InteropServices.InAttribute()] short aShift, [global::System.Runtime.InteropServices.InAttribute()] float ax, [global::System.Runtime.InteropServices.InAttribute()] float ay);
        
        /// <summary>
        /// Same parameter layout as OnMouseDown, at DispId 102.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(102)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnMouseUp([global::System.Runtime.InteropServices.InAttribute()] short aButton, [global::System.Runtime.InteropServices.InAttribute()] short aShift, [global::System.Runtime.InteropServices.InAttribute()] float ax, [global::System.Runtime.InteropServices.InAttribute()] float ay);
        
        /// <summary>
        /// Event DispIds restart at 1 because they belong to this separate dispinterface, so they
        /// do not clash with the control interface's DispId 1.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnAfterSelChange();
        
        /// <summary>
        /// The item is passed as an interface pointer, so the sink gets a live IPTxShComboItem
        /// wrapper for the item named in the event.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnDeleteItem([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShComboItem aItem);
        
        /// <summary>
        /// Takes no arguments, and a sink reads any state it needs back from the control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnCloseUp();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnSelEndOk();
        
        /// <summary>
        /// Pairs with OnSelEndOk at DispId 4, and neither passes data, so a sink queries
        /// SelectedIndex or SelectedItem itself.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnSelEndCancel();
        
        /// <summary>
        /// aItem arrives as an interface, and aAllowAdd is in-out, so the bool a sink leaves in it
        /// is copied back to the control after the handler returns.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnBeforeAddItem([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShComboItem aItem, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref bool aAllowAdd);
    }

    /// <summary>
    /// Dual item interface whose slots follow declaration order. Image at DispId 4 is declared
    /// before OverlayIndex at DispId 3, so that pair must not be swapped.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C27-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IPTxShComboItem {
        
        /// <summary>
        /// DispId 0 is the value member, returned when the item object itself is read as a value.
        /// TypeLibFunc FHidden hides it from type browsers, but it still holds its vtable slot and must
        /// stay first.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(0)]
        object _ObjectDefault {
            // UnmanagedType.Struct on an object return means a VARIANT, so the value is converted
            // to the matching managed type or to a COM wrapper.
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [global::System.Runtime.InteropServices.TypeLibFuncAttribute(global::System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// BStr marshaling turns the returned BSTR into a managed string and frees the BSTR, and a
        /// null BSTR comes back as null.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        string PathName {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read only, like PathName, and marshaled the same way through a BSTR.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        string DisplayName {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-write int whose getter and setter take two consecutive slots. It is declared before
        /// OverlayIndex even though its DispId is higher.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        int Image {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        /// <summary>
        /// Read-write int at DispId 3, placed after Image, and the slot order depends on that
        /// placement.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        int OverlayIndex {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        /// <summary>
        /// Both directions pass through a VARIANT, so a caller can store values of several types,
        /// and a null managed value is sent as VT_EMPTY.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        object Tag {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
            set;
        }
        
        /// <summary>
        /// Read only. The int is returned from the object with no managed range check.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        int Level {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read only and typed as a 32-bit int, the same type IPTxShFolder.IdList uses.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        int AbsoluteIdList {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool that crosses as VARIANT_BOOL under default COM marshaling, where 0 reads
        /// as false.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        bool IsCustom {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only int returned whole, and any bit testing on it is left to the caller.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        int Attributes {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// A 32-bit int, so it can hold at most 2,147,483,647. Size64 at DispId 11 returns a 64-bit
        /// long instead.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        int Size {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Returned as a long, which covers the full signed 64-bit range.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        long Size64 {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool, marshaled as VARIANT_BOOL like the other flags in this group.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        bool IsFileSystem {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool at DispId 13, independent of IsFileSystem as far as this declaration
        /// goes.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        bool IsFileSystemAncestor {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool at DispId 14.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        bool IsFolder {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool at DispId 15, the highest DispId of this interface, and the last slot.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        bool IsFile {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
    }

    /// <summary>
    /// Extending IEnumerable lets foreach walk the collection, and GetEnumerator below meets that
    /// contract through DispId -4.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C28-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IPTxShComboItems : global::System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, and EnumeratorToEnumVariantMarshaler wraps the IEnumVARIANT
        /// the object returns as a managed IEnumerator. FHidden keeps it out of type browsers, and
        /// being declared first it holds the first slot after IDispatch.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(global::System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        global::System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// IndexerName renames the indexer accessor from get_Item to get_ControlDefault. Without
        /// it, the indexer and the explicit get_Item method below would both compile to
        /// get_Item(int) and clash. The valid index range, including whether it starts at 0 or 1,
        /// is decided by the object, since no managed check applies.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(0)]
        [global::System.Runtime.CompilerServices.IndexerNameAttribute("ControlDefault")]
        IPTxShComboItem this[[global::System.Runtime.InteropServices.InAttribute()] int aIndex] {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Read-only count that bounds an index loop over the indexer.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        int Count {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Clear takes no arguments and returns nothing, so a failure shows only as a thrown
        /// exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Clear();
        
        /// <summary>
        /// SpecialName marks this method as accessor-named. It is a separate member at DispId 4
        /// with its own slot, distinct from the DispId 0 indexer, though both take an int and
        /// return an item.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialNameAttribute()]
        IPTxShComboItem get_Item([global::System.Runtime.InteropServices.InAttribute()] int Index);
    }

    /// <summary>
    /// DefaultMember sends late-bound callers to IdList, the DispId 0 property, rather than to a
    /// member named _ObjectDefault as on the other interfaces.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Reflection.DefaultMemberAttribute("IdList")]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C20-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IPTxShFolder {
        
        /// <summary>
        /// Read-write int at DispId 0, so it is both the default value and the first slot.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(0)]
        int IdList {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        /// <summary>
        /// The setter builds a BSTR from the managed string for the call and frees it afterwards,
        /// and a null string goes over as a null BSTR.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        string PathName {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        TPTxCSIDL CSIDL {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        /// <summary>
        /// Clear takes no arguments at DispId 3. As with the other non-PreserveSig methods, a
        /// failing HRESULT becomes an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Clear();
        
        /// <summary>
        /// aCompareTo goes over as an interface pointer, so a folder taken from the control or from
        /// the dialog can be compared. The runtime lifts the bool result from the COM method's last
        /// out-parameter.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsEqual([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShFolder aCompareTo);
        
        /// <summary>
        /// Takes another IPTxShFolder as an interface pointer, and together with IsEqual it is one
        /// of the two methods here that take a second folder.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Assign([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShFolder aSource);
    }

    /// <summary>
    /// Dual dialog interface with Show first after AboutBox. The properties for DispIds 2 to 6 are
    /// declared last, so slot order and DispId order differ widely here.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C2E-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IPTxShFolderBrowseDlg {
        
        /// <summary>
        /// Stock DISPID_ABOUTBOX, in the first slot as on the combo interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// The bool comes from the COM method's last out-parameter, lifted by the runtime because
        /// PreserveSig is absent. A failing HRESULT throws rather than returning false.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool Show();
        /// <summary>
        /// Typed as Int32, not a managed window-state enum, so callers pass raw numeric values.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)] System.Int32 FormWindowState { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(8)] System.String Title { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(9)] System.Boolean OkEnabled { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(10)] System.String StatusText { get; set; }
        /// <summary>
        /// A string view of the selection beside SelectedFolder's object view, and both are
        /// read-write.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)] System.String SelectedPathName { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(12)] IPTxShFolder SelectedFolder { get; set; }
        /// <summary>
        /// Read-write folder reference exchanged as an IPTxShFolder, the same type the combo's
        /// SelectedFolder uses.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)] IPTxShFolder BaseFolder { get; set; }
        /// <summary>
        /// Stock DISPID_HWND, read only and returned as a 32-bit int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-515)] System.Int32 hWnd { get; }
        [global::System.Runtime.InteropServices.DispIdAttribute(14)] System.Boolean CreateDeleteButtons { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(15)] System.Boolean ContextMenus { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(16)] System.Boolean ReadOnly { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(17)] System.Boolean IncludeNonFolders { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(18)] System.Boolean OleDrag { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(19)] System.Boolean OleDrop { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(20)] System.Boolean CreateFolderIcon { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(21)] System.Boolean DeleteFolderIcon { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(22)] System.Boolean VirtualFolders { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(23)] System.Boolean ShowHidden { get; set; }
        /// <summary>
        /// Settable Int32 window handle, which a caller narrows from an IntPtr before assigning it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(24)] System.Int32 OwnerHWND { get; set; }
        /// <summary>
        /// DispId -512 is the stock DISPID_FONT, typed as the stdole OLE font object.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-512)] stdole.StdFont FormFont { get; set; }
        /// <summary>
        /// Read only at DispId 2 and placed near the end, so its slot comes well after the members
        /// with higher DispIds.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] System.Boolean Executing { get; }
        /// <summary>
        /// FormWidth through FormTop take DispIds 3 to 6 and the last eight slots of the interface,
        /// in getter-then-setter pairs.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] System.Int32 FormWidth { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(4)] System.Int32 FormHeight { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(5)] System.Int32 FormLeft { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(6)] System.Int32 FormTop { get; set; }
    }

    /// <summary>
    /// This is the dialog's event dispinterface (InterfaceIsIDispatch, dispatchable and non-extensible). Its events are
    /// matched by DispIds 1 to 3 alone.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C2F-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IPTxShFolderBrowseDlgEvents {
        
        /// <summary>
        /// DispId 1 with no arguments. PreserveSig keeps the signature exactly as written.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnFormShow();
        
        /// <summary>
        /// DispId 2 with no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnFormClose();
        
        /// <summary>
        /// Passes no data, so a sink reads the new selection back from SelectedFolder or
        /// SelectedPathName.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute((global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        void OnSelectionChanged();
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate out of COM type exports. Its signature copies
    /// OnAfterSelChange exactly, and each event method of both event interfaces has one such
    /// delegate here.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnAfterSelChangeEventHandler();

    /// <summary>
    /// The ref bool keeps the in-out direction of the event, so a handler's write to aAllowAdd can
    /// travel back.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnBeforeAddItemEventHandler([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShComboItem aItem, [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref bool aAllowAdd);

    /// <summary>
    /// Matches OnClick, with no parameters.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnClickEventHandler();

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnCloseUpEventHandler();

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnDblClickEventHandler();

    /// <summary>
    /// Carries the item as an interface, matching OnDeleteItem's marshaling.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnDeleteItemEventHandler([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShComboItem aItem);

    /// <summary>
    /// The ref short keeps aKeyCode in-out as in the event, and aShift stays by value.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnKeyDownEventHandler([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref short aKeyCode, [global::System.Runtime.InteropServices.InAttribute()] short aShift);

    /// <summary>
    /// A single ref short that mirrors OnKeyPress.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnKeyPressEventHandler([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref short aKeyAscii);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnKeyUpEventHandler([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref short aKeyCode, [global::System.Runtime.InteropServices.InAttribute()] short aShift);

    /// <summary>
    /// Same four parameters as OnMouseMove and OnMouseUp, so one handler method body can serve all
    /// three.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnMouseDownEventHandler([global::System.Runtime.InteropServices.InAttribute()] short aButton, [global::System.Runtime.InteropServices.InAttribute()] short aShift, [global::System.Runtime.InteropServices.InAttribute()] float ax, [global::System.Runtime.InteropServices.InAttribute()] float ay);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnMouseMoveEventHandler([global::System.Runtime.InteropServices.InAttribute()] short aButton, [global::System.Runtime.InteropServices.InAttribute()] short aShift, [global::System.Runtime.InteropServices.InAttribute()] float ax, [global::System.Runtime.InteropServices.InAttribute()] float ay);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnMouseUpEventHandler([global::System.Runtime.InteropServices.InAttribute()] short aButton, [global::System.Runtime.InteropServices.InAttribute()] short aShift, [global::System.Runtime.InteropServices.InAttribute()] float ax, [global::System.Runtime.InteropServices.InAttribute()] float ay);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnSelEndCancelEventHandler();

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShComboEvents_OnSelEndOkEventHandler();

    /// <summary>
    /// Dialog event delegates take no parameters, matching the three dialog events.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler();

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler();

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler();

    /// <summary>
    /// FHidden in TypeLibType hides the whole interface from type browsers, but it stays reachable
    /// by IID and by DispId.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C21-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual | global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface IPTxShHitTestInfo {
        
        /// <summary>
        /// Read-only bool at DispId 1, and like the other flags here it crosses as VARIANT_BOOL.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        bool Above {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        bool Below {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool at DispId 3.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        bool Nowhere {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool at DispId 4. More than one flag may be true for a single result, since
        /// nothing here makes them exclusive.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        bool OnItem {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        bool OnButton {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        bool OnIcon {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        bool OnIndent {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        bool OnLabel {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        bool OnRight {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool at DispId 10.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        bool OnStateIcon {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        bool ToLeft {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only bool at DispId 12, the last slot.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        bool ToRight {
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
    }

    /// <summary>
    /// Dual link interface with methods only. Its DispIds start at 11, and AboutBox is declared
    /// last rather than first.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.GuidAttribute("C8E24C30-E2CA-11D1-81A0-000021559381")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IPTxShLink {
        
        /// <summary>
        /// Clear holds the first slot after IDispatch despite its DispId 11.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Clear();
        
        /// <summary>
        /// The file name is marshaled to a BSTR for the call, and a null string goes over as a null
        /// BSTR.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SaveToFile([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string aFileName);
        
        /// <summary>
        /// Same file-name marshaling as SaveToFile, and a failing HRESULT surfaces as an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LoadFromFile([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string aFileName);
        
        /// <summary>
        /// Stock DISPID_ABOUTBOX, here in the last slot, unlike the combo and dialog interfaces.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
    }
}
