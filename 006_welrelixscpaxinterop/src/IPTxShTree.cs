/*
 * Declares the managed COM bindings for a tree component and for two event sources. Callers drive
 * the tree through IPTxShTree, the runtime supplying each InternalCall body. IPTxShTreeNode
 * objects come out of HitTest, SelectedNode and the AddCustom* methods, and the AddCustom* methods
 * take them back in. The component calls back into managed sinks through the two IDispatch-only
 * event interfaces, which are matched by DispId. The one delegate fits the parameterless OnHelp
 * event.
 */
namespace welrelix.scpax.interop {
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with InterfaceIsIDispatch makes this a pure dispinterface. Every call goes through
    /// IDispatch::Invoke and is matched by DispId alone, so member order is irrelevant here but
    /// each number matters. As an outgoing event interface it is implemented by a managed sink and
    /// invoked by the COM object. Renumbering a DispId would route that event to a different method
    /// or to none.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C8E24C39-E2CA-11D1-81A0-000021559381")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface IPTxShOpenSaveDlgEvents {
        
        /// <summary>
        /// None of the six events here carries an argument, so a sink learns only that the event
        /// fired. PreserveSig keeps each signature as written, without the HRESULT-to-exception
        /// rewriting applied to IPTxShTree's methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnFormShow();
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnFormClose();
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnFolderChanged();
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnSelectionChanged();
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnTypeChanged();
        
        /// <summary>
        /// DispId 6 is the highest in this interface, and its empty void signature is the one
        /// IPTxShOpenSaveDlgEvents_OnHelpEventHandler matches.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnHelp();
    }
    
    /// <summary>
    /// Its shape, no parameters and no result, matches OnHelp exactly, so a handler of this type
    /// fits that event. ComVisibleAttribute(false) keeps the delegate out of anything exported to
    /// COM, leaving it for managed subscribers only.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShOpenSaveDlgEvents_OnHelpEventHandler();
    
    /// <summary>
    /// With no InterfaceTypeAttribute the runtime treats this interface as dual, which agrees with
    /// the FDual flag. Early-bound calls use vtable slots in declaration order, and late-bound
    /// clients use the DispIds. Inserting, removing or reordering any member, the properties at the
    /// end included, shifts every later slot so that calls reach the wrong native method.
    /// DefaultMemberAttribute names "_ObjectDefault" for reflection-based binding that supplies no
    /// member name.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C8E24C40-E2CA-11D1-81A0-000021559381")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    public interface IPTxShTree {
        
        /// <summary>
        /// -552 is the standard OLE DISPID_ABOUTBOX, so containers offering an About command find
        /// this method by that fixed number. With no PreserveSig, a failing HRESULT surfaces as a
        /// COMException rather than a return value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// -550 is the standard DISPID_REFRESH. No IPTxShTree method here uses PreserveSig, so the
        /// native HRESULT stays hidden on each of them and any failure code raises an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-550)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Refresh();
        
        /// <summary>
        /// The bool result is the native retval out-parameter, unpacked only after the HRESULT has
        /// been checked, so it reports the outcome of a call that itself succeeded. Bools cross as
        /// VARIANT_BOOL by default: true travels as -1 and false as 0, and aEditName is passed in
        /// only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CreateNewFolder([System.Runtime.InteropServices.InAttribute()] bool aEditName);
        
        /// <summary>
        /// aLevels crosses as a plain 32-bit value with no managed-side range check. Any limit on
        /// zero, negative or oversized counts is left to the native implementation.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GoUp([System.Runtime.InteropServices.InAttribute()] int aLevels);
        
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper. A null pointer
        /// from the component becomes null, so the result should be tested before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IPTxShTreeNode HitTest([System.Runtime.InteropServices.InAttribute()] float x, [System.Runtime.InteropServices.InAttribute()] float y);
        
        /// <summary>
        /// Takes the same coordinate pair as HitTest but returns an IPTxShHitTestInfo. DispId 30
        /// starts the run that AddCustomNode through AddCustomChildFirstNode continue at 31 to 34.
        /// DispIds need not follow declaration order in a dual interface, because vtable binding
        /// uses position and the numbers serve late-bound callers only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IPTxShHitTestInfo HitTestInfo([System.Runtime.InteropServices.InAttribute()] float x, [System.Runtime.InteropServices.InAttribute()] float y);
        
        /// <summary>
        /// The node argument travels as an interface pointer, so nodes from Nodes, SelectedNode,
        /// HitTest or an earlier AddCustom* call can be passed straight back. aCaption is converted
        /// to a BSTR for the duration of the call. This is the only AddCustom* method that takes a
        /// TPTxNodeAttachMode, which is marshaled as its underlying integer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IPTxShTreeNode AddCustomNode([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aRelative, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string aCaption, [System.Runtime.InteropServices.InAttribute()] int aClosedImageIndex, [System.Runtime.InteropServices.InAttribute()] int aOpenImageIndex, [System.Runtime.InteropServices.InAttribute()] TPTxNodeAttachMode aAttachMode);
        
        /// <summary>
        /// Like AddCustomChildNode and AddCustomChildFirstNode, this takes caption, closed image
        /// index and open image index in that order and no attach mode. A signature change must
        /// mirror the native vtable entry exactly.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IPTxShTreeNode AddCustomFirstNode([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aSiblingNode, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string aCaption, [System.Runtime.InteropServices.InAttribute()] int aClosedImageIndex, [System.Runtime.InteropServices.InAttribute()] int aOpenImageIndex);
        
        /// <summary>
        /// The runtime does no null check on aParentNode. A null reference is sent as a null
        /// interface pointer, and any failure HRESULT the component returns becomes a COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IPTxShTreeNode AddCustomChildNode([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aParentNode, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string aCaption, [System.Runtime.InteropServices.InAttribute()] int aClosedImageIndex, [System.Runtime.InteropServices.InAttribute()] int aOpenImageIndex);
        
        /// <summary>
        /// Same argument layout as AddCustomChildNode at DispId 33. Swapping the declaration order
        /// of the two would swap their vtable slots, so each would run the other's native code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        IPTxShTreeNode AddCustomChildFirstNode([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aParentNode, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string aCaption, [System.Runtime.InteropServices.InAttribute()] int aClosedImageIndex, [System.Runtime.InteropServices.InAttribute()] int aOpenImageIndex);
        
        /// <summary>
        /// aApplyToGroup crosses as an in-only VARIANT_BOOL. DispId 12 falls between HitTest's 11
        /// and the 30s, another sign that DispIds here are not allocated in declaration order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Synchronize([System.Runtime.InteropServices.InAttribute()] bool aApplyToGroup);
        /// <summary>
        /// The property accessors take vtable slots after Synchronize in the order written. Their
        /// DispIds run 4, 5, 6, 1, 2, 3, but early-bound callers depend on the declaration order.
        /// No MarshalAs appears on them, so DorraFenShList and the other interface-typed values use
        /// default interop marshaling.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)] welrelix.scpax.interop.DorraFenShList ShList { get; set; }
        /// <summary>
        /// AutoFill and Checkboxes marshal as VARIANT_BOOL in both directions: reading true means
        /// the component returned -1.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)] bool AutoFill { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(6)] bool Checkboxes { get; set; }
        /// <summary>
        /// Assigning null passes a null interface pointer, and whether that is accepted is decided
        /// by the component, with any failure HRESULT thrown as a COMException.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] welrelix.scpax.interop.IPTxShFolder BaseFolder { get; set; }
        /// <summary>
        /// Nodes is get-only, so it has one vtable slot. Adding a setter would shift SelectedNode
        /// and everything after it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] welrelix.scpax.interop.IPTxShTreeNodes Nodes { get; }
        /// <summary>
        /// SelectedNode is get-only as well. Each read is a fresh call into the component rather
        /// than a cached value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] welrelix.scpax.interop.IPTxShTreeNode SelectedNode { get; }
    }
    
    /// <summary>
    /// A second IDispatch-only event interface, so events arrive by DispId and a C# sink must
    /// implement every member. Only OnBeforeLabelEdit, OnBeforeCollapse, OnBeforeExpand,
    /// OnBeforeAddItem and OnBeforeSelChange carry an out bool aCancel. OnBeforeFill and the After
    /// events carry none.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C8E24C41-E2CA-11D1-81A0-000021559381")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface IPTxShTreeEvents {
        
        /// <summary>
        /// Because aCancel is out, C# requires the sink to assign it on every path. Whatever the
        /// sink writes, false included, is what is marshaled back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeLabelEdit([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
        
        /// <summary>
        /// aNewString is in/out: the sink sees the incoming text and may replace it. If the sink
        /// sets it to "Docs", the component receives "Docs" as a new BSTR on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterLabelEdit([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string aNewString);
        
        /// <summary>
        /// OnBeforeCollapse has DispId 11 and OnBeforeExpand has 4, declared in the opposite order.
        /// Only the numbers decide which sink method runs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeCollapse([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
        
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterCollapse([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode);
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeExpand([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterExpand([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode);
        
        /// <summary>
        /// There is no output parameter, so nothing the sink does is reported back through this
        /// call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDeleteNode([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode);
        
        /// <summary>
        /// -602 is the standard DISPID_KEYDOWN. aKeyCode is in/out, so the sink may overwrite it.
        /// aShift is the in-only stock shift mask (1 Shift, 2 Ctrl, 4 Alt), so Ctrl+Shift arrives
        /// as 3.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-602)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnKeyDown([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short aKeyCode, [System.Runtime.InteropServices.InAttribute()] short aShift);
        
        /// <summary>
        /// -604 is the standard DISPID_KEYUP, with the same in/out key code and in-only shift mask
        /// as OnKeyDown.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-604)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnKeyUp([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short aKeyCode, [System.Runtime.InteropServices.InAttribute()] short aShift);
        
        /// <summary>
        /// -603 is the standard DISPID_KEYPRESS. Its single in/out short carries the character
        /// code, and no shift mask is passed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-603)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnKeyPress([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short aKeyAscii);
        
        /// <summary>
        /// The mouse events use DispIds 100 to 102 rather than the stock mouse DispIds. Button,
        /// shift and float coordinates are all in-only, so nothing is written back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMouseDown([System.Runtime.InteropServices.InAttribute()] short aButton, [System.Runtime.InteropServices.InAttribute()] short aShift, [System.Runtime.InteropServices.InAttribute()] float ax, [System.Runtime.InteropServices.InAttribute()] float ay);
        
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMouseMove([System.Runtime.InteropServices.InAttribute()] short aButton, [System.Runtime.InteropServices.InAttribute()] short aShift, [System.Runtime.InteropServices.InAttribute()] float ax, [System.Runtime.InteropServices.InAttribute()] float ay);
        
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnMouseUp([System.Runtime.InteropServices.InAttribute()] short aButton, [System.Runtime.InteropServices.InAttribute()] short aShift, [System.Runtime.InteropServices.InAttribute()] float ax, [System.Runtime.InteropServices.InAttribute()] float ay);
        
        /// <summary>
        /// -600 and -601 are the standard DISPID_CLICK and DISPID_DBLCLICK, and both carry no
        /// arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-600)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnClick();
        
        [System.Runtime.InteropServices.DispIdAttribute(-601)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnDblClick();
        
        /// <summary>
        /// Like the other Before events with aCancel, the out flag must be assigned by the sink
        /// before it returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeAddItem([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
        
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterAddItem([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode);
        
        /// <summary>
        /// The BSTR is converted to a managed string on entry, and a null BSTR arrives as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnPopupHint([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string aHint);
        
        /// <summary>
        /// OnBeforeSelChange (DispId 9) gets the prospective node with an out flag.
        /// OnAfterSelChange (DispId 10) gets the node with no flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeSelChange([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNodeToSelect, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel);
        
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterSelChange([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aSelectedNode);
        
        /// <summary>
        /// Unlike the Before events that carry aCancel, OnBeforeFill passes nothing in or out.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeFill();
        
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterFill();
        
        /// <summary>
        /// aCancelMenu is ref rather than out, so the sink sees the incoming value and may leave it
        /// unchanged. aNextCustomMenuId and the DorraFenContextMenu pointer are in-only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnBeforeShellMenuPopup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] DorraFenContextMenu aMenu, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aSelectedNode, [System.Runtime.InteropServices.InAttribute()] int aNextCustomMenuId, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool aCancelMenu);
        
        /// <summary>
        /// aCancelDefaultBehaviour is also ref, so leaving it untouched returns the component's own
        /// value unchanged. aSelectedMenuId is in-only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterShellMenuSelection([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aSelectedNode, [System.Runtime.InteropServices.InAttribute()] int aSelectedMenuId, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool aCancelDefaultBehaviour);
        
        /// <summary>
        /// The node and float coordinates are in-only. Only aCancelDefaultMenu is marshaled back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnNodeContextMenu([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.InAttribute()] float ax, [System.Runtime.InteropServices.InAttribute()] float ay, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool aCancelDefaultMenu);
        
        /// <summary>
        /// aEffect, aButton and aShift are in/out and returned to the component after the sink
        /// runs. AData, the coordinates and aState are in-only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnOleDragOver([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxDataObject AData, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int aEffect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short aButton, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short aShift, [System.Runtime.InteropServices.InAttribute()] float ax, [System.Runtime.InteropServices.InAttribute()] float ay, [System.Runtime.InteropServices.InAttribute()] short aState);
        
        /// <summary>
        /// The same parameters as OnOleDragOver except aState, with the same three values written
        /// back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnOleDragDrop([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxDataObject AData, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int aEffect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short aButton, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short aShift, [System.Runtime.InteropServices.InAttribute()] float ax, [System.Runtime.InteropServices.InAttribute()] float ay);
        
        /// <summary>
        /// aAllowedEffects is in/out, so the sink may narrow or replace the value the component
        /// proposed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnOleStartDrag([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxDataObject AData, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int aAllowedEffects);
        
        /// <summary>
        /// Both arguments are in/out, and the sink's writes to aEffect and aDefaultCursors are
        /// marshaled back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnOleGiveFeedback([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int aEffect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool aDefaultCursors);
        
        /// <summary>
        /// The single in/out effect value is the only data exchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnOleCompleteDrag([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int aEffect);
        
        /// <summary>
        /// aOldCheckState is in-only and delivered together with the node. DispId 24 follows 22,
        /// since dispatch only needs unique numbers and not contiguous ones.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnAfterCheck([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aCheckNode, [System.Runtime.InteropServices.InAttribute()] bool aOldCheckState);
    }
}
