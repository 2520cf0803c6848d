/*
 * Binds four COM classes, a list, an open/save dialog, a tree and a utility object, to .NET
 * classes, and defines enums passed to them. Each class is a ComImport shell whose extern members
 * have no .NET body: the runtime turns each call into a call on the COM object, and the DispId on
 * each member is the dispatch number the COM side expects. Events on the list, dialog and tree
 * classes are wired through the event interfaces those classes implement. Enums cross as their
 * underlying int values, so their numbering is part of the contract with the COM side.
 */
using welrelix.scpax.interop;
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace welrelix.scpax.interop
{
	/// <summary>
	/// The \0\0 ending marks the end of the list of event source interface names. That name must
	/// match the full name of the events interface exactly, or hooking the events fails.
	/// </summary>
	[ComImport, Guid("C8E24C08-E2CA-11D1-81A0-000021559381"), DefaultMember("_ObjectDefault"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("welrelix.scpax.interop.IPTxShListEvents\0\0"), TypeLibType(TypeLibTypeFlags.FControl | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FCanCreate)]
	public class DorraFenShListClass : IPTxShList, DorraFenShList, IPTxShListEvents_Event
	{
		/// <summary>
		/// Extern with InternalCall on a ComImport class means the runtime supplies the body and
		/// forwards the call to the COM object; int goes by value, and bool is sent as
		/// VARIANT_BOOL, the default for COM calls.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
		public virtual extern void GoUp([In] int aLevels);
		/// <summary>
		/// -552 is the standard OLE DISPID for AboutBox, and -550 is the one for Refresh.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
		public virtual extern void AboutBox();
		/// <summary>
		/// The bool is the COM method's own return value, not an HRESULT; a failing HRESULT from
		/// the object is turned into a .NET exception instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(9)]
		public virtual extern bool CreateNewFolder([In] bool aEditNow);
		[MethodImpl(MethodImplOptions.InternalCall), DispId(-550)]
		public virtual extern void Refresh();
		/// <summary>
		/// DispIds in this class do not follow declaration order: methods use 8, 9 and 10, then 31
		/// to 33 and 38 to 41, while properties use 1 to 7 and 11 to 15, so each number must match
		/// the COM side wherever the member sits.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
		public virtual extern void Synchronize([In] bool aApplyToGroup);
		/// <summary>
		/// The command string is marshaled as a BSTR; a null .NET string reaches the COM side as a
		/// null BSTR.
		/// </summary>
		[DispId(31), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void DoCommandForAllSelected([In, MarshalAs(UnmanagedType.BStr)] string aCmd);
		[MethodImpl(MethodImplOptions.InternalCall), DispId(32)]
		public virtual extern void DoCommandForFolder([In, MarshalAs(UnmanagedType.BStr)] string aCmd);
		/// <summary>
		/// aColumn and aAscending go straight through as int and VARIANT_BOOL, with no range check
		/// on the column on the .NET side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(33)]
		public virtual extern void SortByColumn([In] int aColumn, [In] bool aAscending);
		/// <summary>
		/// The returned interface pointer is wrapped in a runtime callable wrapper, and a null
		/// pointer comes back as null.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(38)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShListSearch StartSearch();
		/// <summary>
		/// HitTest and HitTestInfo take the same float coordinates; the first returns an
		/// IPTxShListItem, the second an IPTxShHitTestInfo.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(39)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShListItem HitTest([In] float x, [In] float y);
		[MethodImpl(MethodImplOptions.InternalCall), DispId(40)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShHitTestInfo HitTestInfo([In] float x, [In] float y);
		/// <summary>
		/// aCaption crosses as a BSTR and AIconIndex as an int, and the new item comes back wrapped
		/// as IPTxShListItem.
		/// </summary>
		[DispId(41), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShListItem AddCustomItem([In, MarshalAs(UnmanagedType.BStr)] string aCaption, [In] int AIconIndex);
		/// <summary>
		/// Adding or removing a handler on these extern events is done by the runtime through the
		/// IPTxShListEvents_Event interface this class implements, and so through the provider that
		/// interface names.
		/// </summary>
		public virtual extern event IPTxShListEvents_OnBeforeAddItemEventHandler OnBeforeAddItem;
		public virtual extern event IPTxShListEvents_OnAfterAddItemEventHandler OnAfterAddItem;
		public virtual extern event IPTxShListEvents_OnClickEventHandler OnClick;
		public virtual extern event IPTxShListEvents_OnDblClickEventHandler OnDblClick;
		public virtual extern event IPTxShListEvents_OnKeyDownEventHandler OnKeyDown;
		public virtual extern event IPTxShListEvents_OnKeyUpEventHandler OnKeyUp;
		public virtual extern event IPTxShListEvents_OnKeyPressEventHandler OnKeyPress;
		public virtual extern event IPTxShListEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEdit;
		public virtual extern event IPTxShListEvents_OnAfterLabelEditEventHandler OnAfterLabelEdit;
		public virtual extern event IPTxShListEvents_OnMouseDownEventHandler OnMouseDown;
		public virtual extern event IPTxShListEvents_OnMouseMoveEventHandler OnMouseMove;
		public virtual extern event IPTxShListEvents_OnMouseUpEventHandler OnMouseUp;
		public virtual extern event IPTxShListEvents_OnDeleteItemEventHandler OnDeleteItem;
		public virtual extern event IPTxShListEvents_OnPopupHintEventHandler OnPopupHint;
		public virtual extern event IPTxShListEvents_OnFolderChangedEventHandler OnFolderChanged;
		public virtual extern event IPTxShListEvents_OnBeforeSelectionChangeEventHandler OnBeforeSelectionChange;
		public virtual extern event IPTxShListEvents_OnAfterSelectionChangeEventHandler OnAfterSelectionChange;
		public virtual extern event IPTxShListEvents_OnBeforeStateChangeEventHandler OnBeforeStateChange;
		public virtual extern event IPTxShListEvents_OnAfterStateChangeEventHandler OnAfterStateChange;
		public virtual extern event IPTxShListEvents_OnBeforeOpenEventHandler OnBeforeOpen;
		public virtual extern event IPTxShListEvents_OnBeforeFillEventHandler OnBeforeFill;
		public virtual extern event IPTxShListEvents_OnAfterFillEventHandler OnAfterFill;
		public virtual extern event IPTxShListEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopup;
		public virtual extern event IPTxShListEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelection;
		public virtual extern event IPTxShListEvents_OnItemContextMenuEventHandler OnItemContextMenu;
		public virtual extern event IPTxShListEvents_OnOleDragOverEventHandler OnOleDragOver;
		public virtual extern event IPTxShListEvents_OnOleDragDropEventHandler OnOleDragDrop;
		public virtual extern event IPTxShListEvents_OnOleStartDragEventHandler OnOleStartDrag;
		public virtual extern event IPTxShListEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedback;
		public virtual extern event IPTxShListEvents_OnOleCompleteDragEventHandler OnOleCompleteDrag;
		public virtual extern event IPTxShListEvents_OnBeforeCheckEventHandler OnBeforeCheck;
		public virtual extern event IPTxShListEvents_OnAfterCheckEventHandler OnAfterCheck;
		/// <summary>
		/// Items has only a getter, so the collection object can be read but not replaced through
		/// this class.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(4)] public virtual extern welrelix.scpax.interop.IPTxShListItems Items { get; }
		/// <summary>
		/// One DispId serves both accessors, so FileFilter's get and set both use 5, as the
		/// property get and put of that ID on the COM side.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(5)] public virtual extern string FileFilter { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(6)] public virtual extern bool AutoFill { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(7)] public virtual extern bool DynamicRefresh { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(11)] public virtual extern bool HotTrack { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(12)] public virtual extern bool MultiSelect { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(13)] public virtual extern bool GridLines { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(14)] public virtual extern bool RowSelect { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(15)] public virtual extern bool Checkboxes { get; set; }
		/// <summary>
		/// Folder, ViewStyle and Selected hold DispIds 1 to 3 even though they are declared last;
		/// ViewStyle's TPTxViewStyle value is passed as its underlying int.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(1)] public virtual extern welrelix.scpax.interop.IPTxShFolder Folder { get; }
		[global::System.Runtime.InteropServices.DispIdAttribute(2)] public virtual extern welrelix.scpax.interop.TPTxViewStyle ViewStyle { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(3)] public virtual extern welrelix.scpax.interop.IPTxShListItem Selected { get; }
	}

	/// <summary>
	/// The same attribute set as the list class in a different order, which has no effect; the
	/// trailing comma inside the brackets is valid C#.
	/// </summary>
	[ComImport, ComSourceInterfaces("welrelix.scpax.interop.IPTxShOpenSaveDlgEvents\0\0"), DefaultMember("_ObjectDefault"), Guid("C8E24C0A-E2CA-11D1-81A0-000021559381"), TypeLibType(TypeLibTypeFlags.FControl | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None),]
	public class DorraFenShOpenSaveDlgClass : IPTxShOpenSaveDlg, DorraFenShOpenSaveDlg, IPTxShOpenSaveDlgEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
		public virtual extern void AboutBox();
		/// <summary>
		/// ShowOpen and ShowSave differ only in DispId, 1 and 2; both take no arguments and return
		/// the COM side's bool.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
		public virtual extern bool ShowOpen();
		[DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool ShowSave();
		/// <summary>
		/// These six events are added and removed through the provider that
		/// IPTxShOpenSaveDlgEvents_Event names, the same way as the list class's events.
		/// </summary>
		public virtual extern event IPTxShOpenSaveDlgEvents_OnFormShowEventHandler OnFormShow;
		public virtual extern event IPTxShOpenSaveDlgEvents_OnFormCloseEventHandler OnFormClose;
		public virtual extern event IPTxShOpenSaveDlgEvents_OnFolderChangedEventHandler OnFolderChanged;
		public virtual extern event IPTxShOpenSaveDlgEvents_OnSelectionChangedEventHandler OnSelectionChanged;
		public virtual extern event IPTxShOpenSaveDlgEvents_OnTypeChangedEventHandler OnTypeChanged;
		public virtual extern event IPTxShOpenSaveDlgEvents_OnHelpEventHandler OnHelp;
		/// <summary>
		/// FileName can be read and set, while FileTitle at DispId 6 declares no setter and is
		/// read-only here.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(5)] public virtual extern string FileName { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(6)] public virtual extern string FileTitle { get; }
		/// <summary>
		/// Files takes and returns an IPTxStrings object, so setting it passes a COM interface
		/// reference, not a .NET collection.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(7)] public virtual extern welrelix.scpax.interop.IPTxStrings Files { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(8)] public virtual extern string Filter { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(9)] public virtual extern int FilterIndex { get; set; }
		/// <summary>
		/// -515 is the standard OLE DISPID for hWnd; the handle comes back as a 32-bit int, as
		/// OwnerHWND at DispId 35 does.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(-515)] public virtual extern int hWnd { get; }
		/// <summary>
		/// FormWidth through FormSplitterPos take DispIds 10 to 15 in declaration order, each a
		/// plain int.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(10)] public virtual extern int FormWidth { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(11)] public virtual extern int FormHeight { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(12)] public virtual extern int FormLeft { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(13)] public virtual extern int FormTop { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(14)] public virtual extern int FormWindowState { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(15)] public virtual extern int FormSplitterPos { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(16)] public virtual extern string InitialDir { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(17)] public virtual extern string Title { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(18)] public virtual extern bool AllowMultiSelect { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(19)] public virtual extern bool CreatePrompt { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(20)] public virtual extern bool ExtensionDifferent { get; }
		[global::System.Runtime.InteropServices.DispIdAttribute(21)] public virtual extern bool FileMustExist { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(22)] public virtual extern bool HideReadOnly { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(23)] public virtual extern bool NoChangeDir { get; set; }
		/// <summary>
		/// DispId 0 is the standard DISPID_VALUE, reached by a dispatch call that names no member;
		/// DefaultMember on the class names this property for that role, and its VARIANT result
		/// arrives as object.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(0)] public virtual extern object _ObjectDefault { get; }
		[global::System.Runtime.InteropServices.DispIdAttribute(24)] public virtual extern bool NoDereferenceLinks { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(25)] public virtual extern bool NoReadOnlyReturn { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(26)] public virtual extern bool NoValidate { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(27)] public virtual extern bool ReadOnly { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(28)] public virtual extern bool ShowHelp { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(29)] public virtual extern bool AllowTree { get; set; }
		/// <summary>
		/// DefaultExt uses DispId 3 between neighbours in the twenties and thirties, and Executing
		/// below uses 4; position in the class does not change the number sent.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(3)] public virtual extern string DefaultExt { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(30)] public virtual extern bool ShowTree { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(31)] public virtual extern bool OleDrag { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(32)] public virtual extern bool OleDrop { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(33)] public virtual extern bool ShowHidden { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(34)] public virtual extern bool OverwritePrompt { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(35)] public virtual extern int OwnerHWND { get; set; }
		/// <summary>
		/// -512 is the standard OLE DISPID for a font property; the value is an stdole.StdFont, so
		/// the project needs the stdole interop types.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(-512)] public virtual extern stdole.StdFont FormFont { get; set; }
		/// <summary>
		/// Executing declares no setter, so it can only be read through this class.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(4)] public virtual extern bool Executing { get; }
	}

	/// <summary>
	/// Like the list class, it names its source interface in ComSourceInterfaces and carries the
	/// control, licensed and creatable type library flags.
	/// </summary>
	[ComImport, ComSourceInterfaces("welrelix.scpax.interop.IPTxShTreeEvents\0\0"), DefaultMember("_ObjectDefault"), TypeLibType(TypeLibTypeFlags.FControl | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FCanCreate), Guid("C8E24C07-E2CA-11D1-81A0-000021559381"), ClassInterface(ClassInterfaceType.None)]
	public class DorraFenShTreeClass : IPTxShTree, DorraFenShTree, IPTxShTreeEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
		public virtual extern void AboutBox();
		[DispId(-550), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Refresh();
		/// <summary>
		/// The parameter is aEditName here and aEditNow on the list class; names do not affect
		/// marshaling, since arguments are matched by position.
		/// </summary>
		[DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool CreateNewFolder([In] bool aEditName);
		[MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
		public virtual extern void GoUp([In] int aLevels);
		/// <summary>
		/// On the tree, HitTest uses DispId 11 and returns an IPTxShTreeNode, while HitTestInfo
		/// uses 30.
		/// </summary>
		[DispId(11), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShTreeNode HitTest([In] float x, [In] float y);
		[DispId(30), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShHitTestInfo HitTestInfo([In] float x, [In] float y);
		/// <summary>
		/// 0x1f through 0x22 are the hexadecimal forms of DispIds 31 to 34. They are kept distinct
		/// from DispId 30, which HitTestInfo uses.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x1f)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShTreeNode AddCustomNode([In, MarshalAs(UnmanagedType.Interface)] IPTxShTreeNode aRelative, [In, MarshalAs(UnmanagedType.BStr)] string aCaption, [In] int aClosedImageIndex, [In] int aOpenImageIndex, [In] TPTxNodeAttachMode aAttachMode);
		/// <summary>
		/// AddCustomFirstNode, AddCustomChildNode and AddCustomChildFirstNode take a caption and
		/// two image indexes like AddCustomNode but no attach mode; the node argument crosses as an
		/// interface pointer, so a null node is sent as a null pointer.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Interface)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x20)]
		public virtual extern IPTxShTreeNode AddCustomFirstNode([In, MarshalAs(UnmanagedType.Interface)] IPTxShTreeNode aSiblingNode, [In, MarshalAs(UnmanagedType.BStr)] string aCaption, [In] int aClosedImageIndex, [In] int aOpenImageIndex);
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x21)][return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IPTxShTreeNode AddCustomChildNode([In, MarshalAs(UnmanagedType.Interface)] IPTxShTreeNode aParentNode, [MarshalAs(UnmanagedType.BStr), In] string aCaption, [In] int aClosedImageIndex, [In] int aOpenImageIndex);
		[return: MarshalAs(UnmanagedType.Interface)][DispId(0x22), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern IPTxShTreeNode AddCustomChildFirstNode([In, MarshalAs(UnmanagedType.Interface)] IPTxShTreeNode aParentNode, [MarshalAs(UnmanagedType.BStr), In] string aCaption, [In] int aClosedImageIndex, [In] int aOpenImageIndex);
		/// <summary>
		/// Synchronize is DispId 12 here but 10 on the list class; each class binds its own number,
		/// so code shared between them must go through the member, not a fixed ID.
		/// </summary>
		[DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Synchronize([In] bool aApplyToGroup);
		/// <summary>
		/// The 31 tree events match IPTxShTreeEvents_Event one for one, so a handler can be
		/// attached through the class type or through the DorraFenShTree interface.
		/// </summary>
		public virtual extern event IPTxShTreeEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEdit;
		public virtual extern event IPTxShTreeEvents_OnAfterLabelEditEventHandler OnAfterLabelEdit;
		public virtual extern event IPTxShTreeEvents_OnBeforeCollapseEventHandler OnBeforeCollapse;
		public virtual extern event IPTxShTreeEvents_OnAfterCollapseEventHandler OnAfterCollapse;
		public virtual extern event IPTxShTreeEvents_OnBeforeExpandEventHandler OnBeforeExpand;
		public virtual extern event IPTxShTreeEvents_OnAfterExpandEventHandler OnAfterExpand;
		public virtual extern event IPTxShTreeEvents_OnDeleteNodeEventHandler OnDeleteNode;
		public virtual extern event IPTxShTreeEvents_OnKeyDownEventHandler OnKeyDown;
		public virtual extern event IPTxShTreeEvents_OnKeyUpEventHandler OnKeyUp;
		public virtual extern event IPTxShTreeEvents_OnKeyPressEventHandler OnKeyPress;
		public virtual extern event IPTxShTreeEvents_OnMouseDownEventHandler OnMouseDown;
		public virtual extern event IPTxShTreeEvents_OnMouseMoveEventHandler OnMouseMove;
		public virtual extern event IPTxShTreeEvents_OnMouseUpEventHandler OnMouseUp;
		public virtual extern event IPTxShTreeEvents_OnClickEventHandler OnClick;
		public virtual extern event IPTxShTreeEvents_OnDblClickEventHandler OnDblClick;
		public virtual extern event IPTxShTreeEvents_OnBeforeAddItemEventHandler OnBeforeAddItem;
		public virtual extern event IPTxShTreeEvents_OnAfterAddItemEventHandler OnAfterAddItem;
		public virtual extern event IPTxShTreeEvents_OnPopupHintEventHandler OnPopupHint;
		public virtual extern event IPTxShTreeEvents_OnBeforeSelChangeEventHandler OnBeforeSelChange;
		public virtual extern event IPTxShTreeEvents_OnAfterSelChangeEventHandler OnAfterSelChange;
		public virtual extern event IPTxShTreeEvents_OnBeforeFillEventHandler OnBeforeFill;
		public virtual extern event IPTxShTreeEvents_OnAfterFillEventHandler OnAfterFill;
		public virtual extern event IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopup;
		public virtual extern event IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelection;
		public virtual extern event IPTxShTreeEvents_OnNodeContextMenuEventHandler OnNodeContextMenu;
		public virtual extern event IPTxShTreeEvents_OnOleDragOverEventHandler OnOleDragOver;
		public virtual extern event IPTxShTreeEvents_OnOleDragDropEventHandler OnOleDragDrop;
		public virtual extern event IPTxShTreeEvents_OnOleStartDragEventHandler OnOleStartDrag;
		public virtual extern event IPTxShTreeEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedback;
		public virtual extern event IPTxShTreeEvents_OnOleCompleteDragEventHandler OnOleCompleteDrag;
		public virtual extern event IPTxShTreeEvents_OnAfterCheckEventHandler OnAfterCheck;
		/// <summary>
		/// ShList takes a DorraFenShList reference, so a DorraFenShListClass instance or any object
		/// cast to that interface can be assigned.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(4)] public virtual extern welrelix.scpax.interop.DorraFenShList ShList { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(5)] public virtual extern bool AutoFill { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(6)] public virtual extern bool Checkboxes { get; set; }
		/// <summary>
		/// BaseFolder can be set, unlike the list class's Folder, which is read-only here.
		/// </summary>
		[global::System.Runtime.InteropServices.DispIdAttribute(1)] public virtual extern welrelix.scpax.interop.IPTxShFolder BaseFolder { get; set; }
		[global::System.Runtime.InteropServices.DispIdAttribute(2)] public virtual extern welrelix.scpax.interop.IPTxShTreeNodes Nodes { get; }
		[global::System.Runtime.InteropServices.DispIdAttribute(3)] public virtual extern welrelix.scpax.interop.IPTxShTreeNode SelectedNode { get; }
	}

	/// <summary>
	/// FAppObject and FPreDeclId make this class a global app object, so its members can be reached
	/// without an explicit instance.
	/// </summary>
	[ComImport, Guid("C8E24C0C-E2CA-11D1-81A0-000021559381"), TypeLibType(TypeLibTypeFlags.FControl | TypeLibTypeFlags.FPreDeclId | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FAppObject), ClassInterface(ClassInterfaceType.None)]
	public class DorraFenShUtilsClass : IPTxShUtils, DorraFenShUtils
	{
		/// <summary>
		/// The new folder's name comes back through the out BSTR, and the bool reports whether
		/// creation succeeded.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
		public virtual extern bool CreateNewFolder([In, MarshalAs(UnmanagedType.BStr)] string aCreateHerePath, [Out, MarshalAs(UnmanagedType.BStr)] out string aNewName);
		/// <summary>
		/// GetImageIndexForFile and GetImageIndexForExtension share one shape, a BSTR and a
		/// VARIANT_BOOL flag returning an int, and use DispIds 13 and 14.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
		public virtual extern int GetImageIndexForFile([In, MarshalAs(UnmanagedType.BStr)] string aFileName, [In] bool aOpenImage);
		[DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetImageIndexForExtension([In, MarshalAs(UnmanagedType.BStr)] string aExtension, [In] bool aOpenImage);
		/// <summary>
		/// The OLE_HANDLE comes back as a 32-bit int. On 64-bit hosts it cannot hold a full handle.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(15)][return: ComAliasName("stdole.OLE_HANDLE")]
		public virtual extern int GetSystemImageList([In] TPTxSysImageListSize aSize);
		/// <summary>
		/// IsWin95, IsWinNT, IsOSR2orGreater and HasWin95Shell use DispIds 2 to 5, with IsWinNT at
		/// 3 declared after IsOSR2orGreater at 4.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
		public virtual extern bool IsWin95();
		[DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool IsOSR2orGreater();
		[MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
		public virtual extern bool IsWinNT();
		[MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
		public virtual extern bool HasWin95Shell();
		/// <summary>
		/// 0x10 is DispId 16, following GetSystemImageList at 15; the result is a single-precision
		/// float.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x10)]
		public virtual extern float GetComCtl32Ver();
		[MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
		public virtual extern void AboutBox();
		/// <summary>
		/// aIdList is an item ID list pointer passed as a 32-bit int, so it carries the same width
		/// limit as GetSystemImageList.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x11)]
		public virtual extern TPTxCSIDL FindCSIDLFromIdList([In] int aIdList);
		/// <summary>
		/// 0x12 and 0x13 are DispIds 18 and 19; the BSTR returned here is converted to a .NET
		/// string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)][return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string RegisterIconFromFile([In, MarshalAs(UnmanagedType.BStr)] string aIconFile);
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)]
		public virtual extern void UnregisterIcon([In, MarshalAs(UnmanagedType.BStr)] string aRegisteredExtension);
		/// <summary>
		/// 0x15 is DispId 21, and 20 is not used in this class; the CSIDL crosses as its int value,
		/// so passing csidlDrives sends 17.
		/// </summary>
		[DispId(0x15), MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool CSIDLEqualsIdList([In] int aIdList, [In] TPTxCSIDL aCSIDL);
		/// <summary>
		/// 0x16 is DispId 22; the drive string goes as a BSTR and the VARIANT_BOOL answer is
		/// converted to bool.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(0x16)]
		public virtual extern bool IsNetworkDriveConnected([In, MarshalAs(UnmanagedType.BStr)] string aDrive);
	}

	/// <summary>
	/// The COM side reads these values by number. Reordering members or inserting new ones changes
	/// what gets sent.
	/// </summary>
	public enum TPTxAlignment
	{
		/// <summary>
		/// pttaLeftJustify is 0, pttaRightJustify 1 and pttaCenter 2; an int outside these still
		/// converts to the enum type and is sent unchanged.
		/// </summary>
		pttaLeftJustify,
		pttaRightJustify,
		pttaCenter
	}

	/// <summary>
	/// Implicit values count from zero: ptbsNone 0, ptbsFlat 1, ptbsSunken 2.
	/// </summary>
	public enum TPTxBorderStyle
	{
		ptbsNone,
		ptbsFlat,
		ptbsSunken
	}

	/// <summary>
	/// The values follow the shell CSIDL numbers. Desktop is 0, Programs 2 (1 is skipped), Controls
	/// 3, up to SendTo 9 and BitBucket 10.
	/// </summary>
	public enum TPTxCSIDL
	{
		/// <summary>
		/// csidlDesktop takes the default 0 with no explicit value.
		/// </summary>
		csidlDesktop,
		csidlPrograms = 2,
		/// <summary>
		/// Each member is one above the last: Controls 3, Printers 4, Personal 5, Favorites 6,
		/// Startup 7, Recent 8.
		/// </summary>
		csidlControls,
		csidlPrinters,
		csidlPersonal,
		csidlFavorites,
		csidlStartup,
		csidlRecent,
		csidlSendTo,
		csidlBitBucket,
		/// <summary>
		/// RecycleBin is an alias that shares the value 10 with csidlBitBucket. Converting 10 back
		/// to a name can give either one.
		/// </summary>
		csidlRecycleBin = 10,
		/// <summary>
		/// Set to 11 explicitly; after the alias at 10 it would count to 11 anyway, but the
		/// explicit value keeps it fixed if the alias line moves.
		/// </summary>
		csidlStartMenu = 11,
		/// <summary>
		/// Values 12 to 15 are skipped. The members after this one count on implicitly from 16:
		/// Drives 17, Network 18 and so on, up to PrintHood 27 and None 28.
		/// </summary>
		csidlDesktopDirectory = 0x10,
		csidlDrives,
		csidlNetwork,
		/// <summary>
		/// Counting on from Network at 18: Nethood 19, Fonts 20, Templates 21, CommonStartMenu 22,
		/// CommonPrograms 23, CommonStartup 24, CommonDesktopDirectory 25, AppData 26.
		/// </summary>
		csidlNethood,
		csidlFonts,
		csidlTemplates,
		csidlCommonStartMenu,
		csidlCommonPrograms,
		csidlCommonStartup,
		csidlCommonDesktopDirectory,
		csidlAppData,
		csidlPrintHood,
		/// <summary>
		/// csidlNone (28) is the value FindCSIDLFromIdList can give when no listed folder matches,
		/// so it has to stay last.
		/// </summary>
		csidlNone
	}

	/// <summary>
	/// The implicit values run from 0 (ptfsNone) to 10 (ptfsVertEdge). Adding a member anywhere but
	/// the end shifts every value after it.
	/// </summary>
	public enum TPTxFrameStyle
	{
		ptfsNone,
		ptfsGroup,
		ptfsLowered,
		ptfsRaised,
		/// <summary>
		/// ptfsDint is 4 and ptfsBump 5, one above ptfsRaised at 3.
		/// </summary>
		ptfsDint,
		ptfsBump,
		ptfsSingle,
		/// <summary>
		/// ptfsHorzLine is 7, ptfsHorzEdge 8 and ptfsVertLine 9, leaving ptfsVertEdge at 10.
		/// </summary>
		ptfsHorzLine,
		ptfsHorzEdge,
		ptfsVertLine,
		ptfsVertEdge
	}

	/// <summary>
	/// The values run from 0 (none) to 3 (right align) and must keep the order the control expects.
	/// </summary>
	public enum TPTxLvHeaderSortDisplayMode
	{
		/// <summary>
		/// ptlvhsdmNone is 0, so a field of this type left at its default sends this value.
		/// </summary>
		ptlvhsdmNone,
		ptlvhsdmLeftAlign,
		/// <summary>
		/// ptlvhsdmRightOfText is 2, between left align at 1 and right align at 3.
		/// </summary>
		ptlvhsdmRightOfText,
		ptlvhsdmRightAlign
	}
}
