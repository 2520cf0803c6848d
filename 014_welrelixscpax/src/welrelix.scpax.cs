/*
 * Wraps a COM control identified by a fixed CLSID in a Windows Forms AxHost, so a form can host
 * it, read and write its properties and handle its events. AxHost creates the control and then
 * calls AttachInterfaces, which stores the control's interface in ocx. Every property and method
 * forwards to ocx and throws InvalidActiveXStateException while ocx is null, whether the control
 * is not yet created or the cast there failed. CreateSink connects an event sink object to the
 * control's event interface, DetachSink disconnects it, and three events are held as private
 * delegate fields invoked through internal raise methods. The file ends with delegate types for
 * events of other controls in the same library.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using welrelix.scpax.interop;
namespace welrelix.scpax
{
	/// <summary>
	/// DefaultEvent makes the designer wire OnFormShow when the control is double-clicked, and the
	/// Clsid attribute carries the same class ID that the constructor passes to AxHost.
	/// </summary>
	[DesignTimeVisible(true), DefaultEvent("OnFormShow"), ToolboxItem(true), AxHost.ClsidAttribute("{c8e24c0b-e2ca-11d1-81a0-000021559381}")]
	public class AxDorraFenShFolderBrowseDlg : AxHost
	{
		/// <summary>
		/// Typed interface of the running control; it is null until AttachInterfaces succeeds and
		/// stays null if the cast there throws, which is why each member checks it before use.
		/// </summary>
		private IPTxShFolderBrowseDlg ocx = null;
		/// <summary>
		/// Sink object that CreateSink builds with this wrapper and hands to the connection point;
		/// it is held here alongside the cookie.
		/// </summary>
		private AxDorraFenShFolderBrowseDlgEventMulticaster eventMulticaster = null;
		/// <summary>
		/// Connection made by CreateSink and undone by DetachSink through Disconnect; it stays null
		/// if CreateSink failed before assigning it.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie = null;
		/// <summary>
		/// Backing delegates for the three events; each is null while no handler is attached and
		/// changes only through the synchronized add and remove accessors below.
		/// </summary>
		private EventHandler onSelectionChanged;
		private EventHandler onFormClose;
		private EventHandler onFormShow;
		/// <summary>
		/// The string form of the class ID tells AxHost which control to create; registering
		/// AboutBox lets AxHost's about-box command reach the control's own AboutBox method.
		/// </summary>
		public AxDorraFenShFolderBrowseDlg() : base("c8e24c0b-e2ca-11d1-81a0-000021559381"){base.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));}
		/// <summary>
		/// Read-only flag read from the control on every get, so the wrapper caches nothing; Hidden
		/// serialization keeps the designer from writing this and the other Hidden properties into
		/// generated form code.
		/// </summary>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(2)]
		 public virtual System.Boolean  Executing { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("Executing", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.Executing; 
			}
		}
		/// <summary>
		/// Size and position of the control's form are four separate Int32 properties (width,
		/// height, left, top); each get or set is one call into the control, so setting all four
		/// makes four calls, and the wrapper does no range check on any of them.
		/// </summary>
		[ DispId(3) ,DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Int32  FormWidth { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormWidth", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.FormWidth; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormWidth", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.FormWidth = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(4)]
		 public virtual System.Int32  FormHeight { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormHeight", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.FormHeight; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormHeight", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.FormHeight = value;
			}
		}
		[ DispId(5) ,DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Int32  FormLeft { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormLeft", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.FormLeft; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormLeft", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.FormLeft = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(6)]
		 public virtual System.Int32  FormTop { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormTop", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.FormTop; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormTop", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.FormTop = value;
			}
		}
		/// <summary>
		/// Passed through as a raw Int32 with no enum mapping, so callers must use values the
		/// control itself accepts.
		/// </summary>
		[ DispId(7) ,DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Int32  FormWindowState { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormWindowState", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.FormWindowState; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormWindowState", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.FormWindowState = value;
			}
		}
		/// <summary>
		/// Strings go to and from the control unchanged; the wrapper neither trims nor checks them,
		/// and a null value is handed on as is.
		/// </summary>
		[ DispId(8) ,DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.String  Title { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("Title", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.Title; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("Title", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.Title = value;
			}
		}
		[ DispId(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Boolean  OkEnabled { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OkEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.OkEnabled; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OkEnabled", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.OkEnabled = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(10)]
		 public virtual System.String  StatusText { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("StatusText", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.StatusText; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("StatusText", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.StatusText = value;
			}
		}
		/// <summary>
		/// SelectedPathName and SelectedFolder below are forwarded independently; the wrapper keeps
		/// no link between them, so any agreement between the two is left to the control.
		/// </summary>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(11)]
		 public virtual System.String  SelectedPathName { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("SelectedPathName", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.SelectedPathName; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("SelectedPathName", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.SelectedPathName = value;
			}
		}
		/// <summary>
		/// Browsable(false) keeps this object-valued property, and BaseFolder below, out of the
		/// property grid; the IPTxShFolder interface is returned exactly as the control gives it.
		/// </summary>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false) ,DispId(12)]
		 public virtual IPTxShFolder  SelectedFolder { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("SelectedFolder", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.SelectedFolder; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("SelectedFolder", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.SelectedFolder = value;
			}
		}
		[ Browsable(false), DispId(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual IPTxShFolder  BaseFolder { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("BaseFolder", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.BaseFolder; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("BaseFolder", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.BaseFolder = value;
			}
		}
		/// <summary>
		/// -515 is the standard OLE dispatch ID for a window handle; with no setter the handle can
		/// only be read, and it arrives typed as Int32.
		/// </summary>
		[ Browsable(false),DispId(-515),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden),ComAliasName("System.Int32")]
		 public virtual System.Int32  hWnd { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.hWnd; 
			}
		}
		/// <summary>
		/// The Boolean options from here to ShowHidden follow one pattern: a get reads the
		/// control's current value and a set writes it through at once, so a change takes effect in
		/// the control immediately rather than being stored in the wrapper.
		/// </summary>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(14)]
		 public virtual System.Boolean  CreateDeleteButtons { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("CreateDeleteButtons", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.CreateDeleteButtons; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("CreateDeleteButtons", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.CreateDeleteButtons = value;
			}
		}
		[ DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Boolean  ContextMenus { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("ContextMenus", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.ContextMenus; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("ContextMenus", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.ContextMenus = value;
			}
		}
		[ DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Boolean  ReadOnly { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("ReadOnly", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.ReadOnly; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("ReadOnly", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.ReadOnly = value;
			}
		}
		[ DispId(17) ,DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Boolean  IncludeNonFolders { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("IncludeNonFolders", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.IncludeNonFolders; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("IncludeNonFolders", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.IncludeNonFolders = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(18)]
		 public virtual System.Boolean  OleDrag { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OleDrag", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.OleDrag; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OleDrag", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.OleDrag = value;
			}
		}
		[ DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Boolean  OleDrop { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OleDrop", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.OleDrop; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OleDrop", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.OleDrop = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(20)]
		 public virtual System.Boolean  CreateFolderIcon { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("CreateFolderIcon", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.CreateFolderIcon; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("CreateFolderIcon", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.CreateFolderIcon = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(21)]
		 public virtual System.Boolean  DeleteFolderIcon { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("DeleteFolderIcon", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.DeleteFolderIcon; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("DeleteFolderIcon", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.DeleteFolderIcon = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(22)]
		 public virtual System.Boolean  VirtualFolders { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("VirtualFolders", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.VirtualFolders; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("VirtualFolders", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.VirtualFolders = value;
			}
		}
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden) ,DispId(23)]
		 public virtual System.Boolean  ShowHidden { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("ShowHidden", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.ShowHidden; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("ShowHidden", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.ShowHidden = value;
			}
		}
		/// <summary>
		/// Window handle passed to and from the control as a plain Int32; Browsable(false) hides it
		/// from the property grid.
		/// </summary>
		[ ComAliasName("System.Int32"), Browsable(false), DispId(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		 public virtual System.Int32  OwnerHWND { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OwnerHWND", AxHost.ActiveXInvokeKind.PropertyGet);
				  return ocx.OwnerHWND; 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("OwnerHWND", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.OwnerHWND = value;
			}
		}
		/// <summary>
		/// -512 is the standard dispatch ID for a font. The getter converts the control's OLE font
		/// to a System.Drawing.Font with AxHost's GetFontFromIFont, and the setter converts the
		/// other way with GetIFontFromFont and casts the result to stdole.StdFont before assigning
		/// it.
		/// </summary>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("stdole.StdFont"), DispId(-512)]
		 public virtual System.Drawing.Font  FormFont { 
			get{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormFont", AxHost.ActiveXInvokeKind.PropertyGet);
				  return GetFontFromIFont(ocx.FormFont); 
			}
			set{
				  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("FormFont", AxHost.ActiveXInvokeKind.PropertySet);
					ocx.FormFont = (stdole.StdFont)GetIFontFromFont(value);
			}
		}
		public event EventHandler OnSelectionChanged 	{ 
			// Synchronized locks this instance for the call, so adds and removes on one wrapper
			// from different threads cannot interleave; Delegate.Combine appends the handler to
			// the invocation list and Delegate.Remove takes out its last occurrence, leaving the
			// list unchanged when the handler is absent.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add{
				  onSelectionChanged = (EventHandler)System.Delegate.Combine( onSelectionChanged, value );
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove{
				  onSelectionChanged = (EventHandler)System.Delegate.Remove( onSelectionChanged, value );
			}
		}
		/// <summary>
		/// Same pattern as OnSelectionChanged; a handler added twice runs twice and needs two
		/// removes to detach fully.
		/// </summary>
		public event EventHandler OnFormClose 	{ 
			[MethodImpl(MethodImplOptions.Synchronized)]
			add{
				  onFormClose = (EventHandler)System.Delegate.Combine( onFormClose, value );
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove{
				  onFormClose = (EventHandler)System.Delegate.Remove( onFormClose, value );
			}
		}
		/// <summary>
		/// The class's DefaultEvent names this event.
		/// </summary>
		public event EventHandler OnFormShow 	{ 
			[MethodImpl(MethodImplOptions.Synchronized)]
			add{
				  onFormShow = (EventHandler)System.Delegate.Combine( onFormShow, value );
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove{
				  onFormShow = (EventHandler)System.Delegate.Remove( onFormShow, value );
			}
		}
		/// <summary>
		/// Control, the base of AxHost, already defines a parameterless Show, so the control's Show
		/// method is exposed under this name; it returns whatever Boolean the control's Show
		/// returns.
		/// </summary>
		public virtual  bool  CtlShow() {
			  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("CtlShow", AxHost.ActiveXInvokeKind.MethodInvoke);
				return ocx.Show();
		}
		/// <summary>
		/// Also reachable through the delegate registered in the constructor; like the properties
		/// it throws when the control has not been attached.
		/// </summary>
		public virtual  void  AboutBox() {
			  if ( ocx == null ) throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
				ocx.AboutBox();
		}
		/// <summary>
		/// AxHost calls this override to hook up events. The multicaster is built with this wrapper
		/// and passed to ConnectionPointCookie, which advises the control's connection point for
		/// IPTxShFolderBrowseDlgEvents. Any exception, including one raised because ocx is null, is
		/// caught and ignored, so the control stays usable but no events arrive through this sink.
		/// </summary>
		protected override void CreateSink(){
			try {
				eventMulticaster = new AxDorraFenShFolderBrowseDlgEventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(IPTxShFolderBrowseDlgEvents));
			}
			catch(Exception){
			}
		}
		/// <summary>
		/// Disconnect unadvises the connection made in CreateSink. If CreateSink failed before
		/// assigning cookie, the call on the null field throws and the catch absorbs it along with
		/// any other exception.
		/// </summary>
		protected override void DetachSink(){
			try {
				cookie.Disconnect();
			}
			catch(Exception){
			}
		}
		/// <summary>
		/// AxHost calls this once the control object exists. GetOcx returns it as object; if it
		/// does not implement IPTxShFolderBrowseDlg the cast throws, the catch leaves ocx null, and
		/// from then on every property and method throws InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces(){
			try {
				ocx = (IPTxShFolderBrowseDlg) GetOcx();
			}
			catch(Exception){
			}
		}
		/// <summary>
		/// Internal, so only code in this assembly can raise the event; with no handler attached
		/// the null check turns the call into a no-op, and sender and e are passed to the handlers
		/// exactly as given.
		/// </summary>
		internal void RaiseOnOnSelectionChanged(object sender, EventArgs e){
			if (onSelectionChanged != null) onSelectionChanged(sender,e);
		}
		/// <summary>
		/// Same shape as the selection-change raiser, invoking the OnFormClose handlers in the
		/// order they were added.
		/// </summary>
		internal void RaiseOnOnFormClose(object sender, EventArgs e){
			if (onFormClose != null) onFormClose(sender,e);
		}
		/// <summary>
		/// Invokes the OnFormShow handlers in the order they were added; does nothing when none are
		/// attached.
		/// </summary>
		internal void RaiseOnOnFormShow(object sender, EventArgs e){
			if (onFormShow != null) onFormShow(sender,e);
		}
	}
	/// <summary>
	/// Delegate types in the usual sender-plus-arguments shape, one per event of the group, combo,
	/// list and tree event interfaces; each pairs the sender with the argument class named for that
	/// event. These three cover the group's mouse down, move and up events.
	/// </summary>
	public delegate void IPTxGroupEvents_OnMouseDownEventHandler(object sender, IPTxGroupEvents_OnMouseDownEvent e);
	public delegate void IPTxGroupEvents_OnMouseMoveEventHandler(object sender, IPTxGroupEvents_OnMouseMoveEvent e);
	public delegate void IPTxGroupEvents_OnMouseUpEventHandler(object sender, IPTxGroupEvents_OnMouseUpEvent e);
	/// <summary>
	/// Combo handlers: before-add and delete of items, then key and mouse events, each with its own
	/// argument class.
	/// </summary>
	public delegate void IPTxShComboEvents_OnBeforeAddItemEventHandler(object sender, IPTxShComboEvents_OnBeforeAddItemEvent e);
	public delegate void IPTxShComboEvents_OnDeleteItemEventHandler(object sender, IPTxShComboEvents_OnDeleteItemEvent e);
	public delegate void IPTxShComboEvents_OnKeyDownEventHandler(object sender, IPTxShComboEvents_OnKeyDownEvent e);
	public delegate void IPTxShComboEvents_OnKeyPressEventHandler(object sender, IPTxShComboEvents_OnKeyPressEvent e);
	public delegate void IPTxShComboEvents_OnKeyUpEventHandler(object sender, IPTxShComboEvents_OnKeyUpEvent e);
	public delegate void IPTxShComboEvents_OnMouseDownEventHandler(object sender, IPTxShComboEvents_OnMouseDownEvent e);
	public delegate void IPTxShComboEvents_OnMouseMoveEventHandler(object sender, IPTxShComboEvents_OnMouseMoveEvent e);
	public delegate void IPTxShComboEvents_OnMouseUpEventHandler(object sender, IPTxShComboEvents_OnMouseUpEvent e);
	/// <summary>
	/// List handlers span item adding, checking, label editing, selection and state changes, shell
	/// menus, opening, keyboard and mouse input, OLE drag and drop, and popup hints; before and
	/// after events for one action have separate argument classes.
	/// </summary>
	public delegate void IPTxShListEvents_OnAfterAddItemEventHandler(object sender, IPTxShListEvents_OnAfterAddItemEvent e);
	public delegate void IPTxShListEvents_OnAfterCheckEventHandler(object sender, IPTxShListEvents_OnAfterCheckEvent e);
	public delegate void IPTxShListEvents_OnAfterLabelEditEventHandler(object sender, IPTxShListEvents_OnAfterLabelEditEvent e);
	public delegate void IPTxShListEvents_OnAfterSelectionChangeEventHandler(object sender, IPTxShListEvents_OnAfterSelectionChangeEvent e);
	public delegate void IPTxShListEvents_OnAfterShellMenuSelectionEventHandler(object sender, IPTxShListEvents_OnAfterShellMenuSelectionEvent e);
	public delegate void IPTxShListEvents_OnAfterStateChangeEventHandler(object sender, IPTxShListEvents_OnAfterStateChangeEvent e);
	public delegate void IPTxShListEvents_OnBeforeAddItemEventHandler(object sender, IPTxShListEvents_OnBeforeAddItemEvent e);
	public delegate void IPTxShListEvents_OnBeforeCheckEventHandler(object sender, IPTxShListEvents_OnBeforeCheckEvent e);
	public delegate void IPTxShListEvents_OnBeforeLabelEditEventHandler(object sender, IPTxShListEvents_OnBeforeLabelEditEvent e);
	public delegate void IPTxShListEvents_OnBeforeOpenEventHandler(object sender, IPTxShListEvents_OnBeforeOpenEvent e);
	public delegate void IPTxShListEvents_OnBeforeSelectionChangeEventHandler(object sender, IPTxShListEvents_OnBeforeSelectionChangeEvent e);
	public delegate void IPTxShListEvents_OnBeforeShellMenuPopupEventHandler(object sender, IPTxShListEvents_OnBeforeShellMenuPopupEvent e);
	public delegate void IPTxShListEvents_OnBeforeStateChangeEventHandler(object sender, IPTxShListEvents_OnBeforeStateChangeEvent e);
	public delegate void IPTxShListEvents_OnDeleteItemEventHandler(object sender, IPTxShListEvents_OnDeleteItemEvent e);
	public delegate void IPTxShListEvents_OnItemContextMenuEventHandler(object sender, IPTxShListEvents_OnItemContextMenuEvent e);
	public delegate void IPTxShListEvents_OnKeyDownEventHandler(object sender, IPTxShListEvents_OnKeyDownEvent e);
	public delegate void IPTxShListEvents_OnKeyPressEventHandler(object sender, IPTxShListEvents_OnKeyPressEvent e);
	public delegate void IPTxShListEvents_OnKeyUpEventHandler(object sender, IPTxShListEvents_OnKeyUpEvent e);
	public delegate void IPTxShListEvents_OnMouseDownEventHandler(object sender, IPTxShListEvents_OnMouseDownEvent e);
	public delegate void IPTxShListEvents_OnMouseMoveEventHandler(object sender, IPTxShListEvents_OnMouseMoveEvent e);
	public delegate void IPTxShListEvents_OnMouseUpEventHandler(object sender, IPTxShListEvents_OnMouseUpEvent e);
	public delegate void IPTxShListEvents_OnOleCompleteDragEventHandler(object sender, IPTxShListEvents_OnOleCompleteDragEvent e);
	public delegate void IPTxShListEvents_OnOleDragDropEventHandler(object sender, IPTxShListEvents_OnOleDragDropEvent e);
	public delegate void IPTxShListEvents_OnOleDragOverEventHandler(object sender, IPTxShListEvents_OnOleDragOverEvent e);
	public delegate void IPTxShListEvents_OnOleGiveFeedbackEventHandler(object sender, IPTxShListEvents_OnOleGiveFeedbackEvent e);
	public delegate void IPTxShListEvents_OnOleStartDragEventHandler(object sender, IPTxShListEvents_OnOleStartDragEvent e);
	public delegate void IPTxShListEvents_OnPopupHintEventHandler(object sender, IPTxShListEvents_OnPopupHintEvent e);
	/// <summary>
	/// Tree handlers mirror the list ones for adding, checking, label editing, selection and shell
	/// menus, and add before and after pairs for collapsing and expanding.
	/// </summary>
	public delegate void IPTxShTreeEvents_OnAfterAddItemEventHandler(object sender, IPTxShTreeEvents_OnAfterAddItemEvent e);
	public delegate void IPTxShTreeEvents_OnAfterCheckEventHandler(object sender, IPTxShTreeEvents_OnAfterCheckEvent e);
	public delegate void IPTxShTreeEvents_OnAfterCollapseEventHandler(object sender, IPTxShTreeEvents_OnAfterCollapseEvent e);
	public delegate void IPTxShTreeEvents_OnAfterExpandEventHandler(object sender, IPTxShTreeEvents_OnAfterExpandEvent e);
	public delegate void IPTxShTreeEvents_OnAfterLabelEditEventHandler(object sender, IPTxShTreeEvents_OnAfterLabelEditEvent e);
	public delegate void IPTxShTreeEvents_OnAfterSelChangeEventHandler(object sender, IPTxShTreeEvents_OnAfterSelChangeEvent e);
	public delegate void IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler(object sender, IPTxShTreeEvents_OnAfterShellMenuSelectionEvent e);
	public delegate void IPTxShTreeEvents_OnBeforeAddItemEventHandler(object sender, IPTxShTreeEvents_OnBeforeAddItemEvent e);
	public delegate void IPTxShTreeEvents_OnBeforeCollapseEventHandler(object sender, IPTxShTreeEvents_OnBeforeCollapseEvent e);
	public delegate void IPTxShTreeEvents_OnBeforeExpandEventHandler(object sender, IPTxShTreeEvents_OnBeforeExpandEvent e);
	public delegate void IPTxShTreeEvents_OnBeforeLabelEditEventHandler(object sender, IPTxShTreeEvents_OnBeforeLabelEditEvent e);
	public delegate void IPTxShTreeEvents_OnBeforeSelChangeEventHandler(object sender, IPTxShTreeEvents_OnBeforeSelChangeEvent e);
}
