/*
 * Wraps an ActiveX control, fixed by its class id, as a Windows Forms control and passes
 * properties, methods and events between .NET code and the COM object. AxDorraFenShCombo keeps the
 * control's COM interface in ocx once AttachInterfaces has cast it from GetOcx. Until then, every
 * property and method that needs it throws InvalidActiveXStateException, except the colour and
 * font properties, which fall back to the values stored on the base control. CreateSink connects
 * an AxDorraFenShComboEventMulticaster to the control's event interface, and DetachSink
 * disconnects it. Each COM event reaches a multicaster method, which packs the arguments into an
 * event object, calls the wrapper's matching RaiseOn method with the wrapper as sender, and copies
 * any by-reference argument back so handlers can change what the control receives.
 */
namespace welrelix.scpax {
    using System;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.ComponentModel;
    using System.Windows.Forms;
    
    /// <summary>
    /// The same class id is passed as a string to the base constructor, which AxHost uses to create
    /// the control, so the two must stay equal. DefaultProperty and DefaultEvent name the members
    /// the Windows Forms designer picks first.
    /// </summary>
    [AxHost.ClsidAttribute("{c8e24c09-e2ca-11d1-81a0-000021559381}")]
    [ToolboxItemAttribute(true)]
    [DesignTimeVisibleAttribute(true)]
    [DefaultPropertyAttribute("_ObjectDefault")]
    [DefaultEventAttribute("OnAfterSelChange")]
    public class AxDorraFenShCombo : AxHost {

        /// <summary>
        /// COM interface of the hosted control. It is null until AttachInterfaces succeeds, and
        /// every guard in this class tests it before touching the control.
        /// </summary>
        private welrelix.scpax.interop.IPTxShCombo ocx = null;
        /// <summary>
        /// Sink object given to the connection point. It is kept in a field so it stays referenced
        /// for as long as the connection lasts.
        /// </summary>
        private AxDorraFenShComboEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection to the control's event interface. DetachSink disconnects through it. It is
        /// null if CreateSink has not run or failed before assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Each delegate field here holds the invocation list for one public event. A field is null
        /// while no handler is attached, and the RaiseOn methods check for that before invoking.
        /// </summary>
        private IPTxShComboEvents_OnBeforeAddItemEventHandler OnBeforeAddItemEvent;
        private EventHandler OnSelEndCancelEvent;
        private EventHandler OnSelEndOkEvent;
        private EventHandler OnCloseUpEvent;
        private IPTxShComboEvents_OnDeleteItemEventHandler OnDeleteItemEvent;
        private EventHandler OnAfterSelChangeEvent;
        private IPTxShComboEvents_OnMouseUpEventHandler OnMouseUpEvent;
        private IPTxShComboEvents_OnMouseMoveEventHandler OnMouseMoveEvent;
        private IPTxShComboEvents_OnMouseDownEventHandler OnMouseDownEvent;
        private IPTxShComboEvents_OnKeyPressEventHandler OnKeyPressEvent;
        private IPTxShComboEvents_OnKeyUpEventHandler OnKeyUpEvent;
        private IPTxShComboEvents_OnKeyDownEventHandler OnKeyDownEvent;
        private EventHandler OnDblClickEvent;
        private EventHandler OnClickEvent;
        
        public AxDorraFenShCombo() : 
                base("c8e24c09-e2ca-11d1-81a0-000021559381") {
            // Registers AboutBox as AxHost's about-box delegate, so an about-box request ends in
            // the control's own AboutBox and throws when no control is attached.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        [DispId(0)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object _ObjectDefault {
            // Read-only. Unlike the colour and font properties it has no fallback, so reading it
            // before the control is attached throws.
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("_ObjectDefault", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx._ObjectDefault;
            }
        }
        
        [ComAliasName("System.UInt32")]
        [DispId(-501)]
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Color BackColor {
            // Reads from the control only when it is attached and PropsValid reports true. The
            // control's value is an OLE colour number, converted by GetColorFromOleColor.
            // Otherwise the base value is returned, which is whatever the setter last stored.
            get {
                if (((this.ocx != null) 
                            && this.PropsValid())) {
                    return GetColorFromOleColor(this.ocx.BackColor);
                }
                return base.BackColor;
            }
            set {
                // Stores the value on the base control first, so the getter's fallback matches it,
                // then pushes it to the control if attached. Unlike most setters here, setting it
                // with no control attached does not throw.
                base.BackColor = value;
                if ((this.ocx != null)) {
                    // GetOleColorFromColor converts to the unsigned OLE colour form the control's
                    // property takes, as the ComAliasName above declares.
                    this.ocx.BackColor = GetOleColorFromColor(value);
                }
            }
        }
        
        [ComAliasName("System.UInt32")]
        [DispId(-513)]
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Color ForeColor {
            // Same rule as BackColor: the control's value when attached and PropsValid is true,
            // otherwise the base value.
            get {
                if (((this.ocx != null) 
                            && this.PropsValid())) {
                    return GetColorFromOleColor(this.ocx.ForeColor);
                }
                return base.ForeColor;
            }
            set {
                // The base value is always updated, so ForeColor set before attachment is still
                // returned by the getter's fallback.
                base.ForeColor = value;
                if ((this.ocx != null)) {
                    this.ocx.ForeColor = GetOleColorFromColor(value);
                }
            }
        }
        
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CtlEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }
        
        [DispId(2)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CtlVisible {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlVisible", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Visible;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlVisible", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Visible = value;
            }
        }
        
        [ComAliasName("stdole.StdFont")]
        [DispId(-512)]
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Font Font {
            // GetFontFromIFont turns the control's font object into a System.Drawing.Font. The
            // fallback to base.Font follows the same conditions as BackColor.
            get {
                if (((this.ocx != null) 
                            && this.PropsValid())) {
                    return GetFontFromIFont(this.ocx.Font);
                }
                return base.Font;
            }
            set {
                base.Font = value;
                if ((this.ocx != null)) {
                    // GetIFontFromFont returns an object. It is cast to stdole.StdFont because the
                    // control's Font is typed that way, and the cast throws InvalidCastException
                    // if the object is of another type.
                    this.ocx.Font = ((stdole.StdFont)(GetIFontFromFont(value)));
                }
            }
        }
        
        [DispId(-515)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.Int32")]
        public virtual int hWnd {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hWnd;
            }
        }
        
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float IndentSize {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("IndentSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IndentSize;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("IndentSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IndentSize = value;
            }
        }
        
        [DispId(10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.DorraFenShList ShList {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShList", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShList;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShList", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShList = value;
            }
        }
        
        [DispId(11)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.DorraFenShTree ShTree {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShTree", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShTree;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShTree", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShTree = value;
            }
        }
        
        [DispId(8)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SelectedIndex {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectedIndex", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectedIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectedIndex", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelectedIndex = value;
            }
        }
        
        [DispId(9)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShComboItem SelectedItem {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectedItem", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectedItem;
            }
        }
        
        [DispId(17)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShFolder SelectedFolder {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectedFolder", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectedFolder;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectedFolder", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelectedFolder = value;
            }
        }
        
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DropDownLines {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DropDownLines", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DropDownLines;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DropDownLines", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DropDownLines = value;
            }
        }
        
        [DispId(12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object _IUnk {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("_IUnk", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx._IUnk;
            }
        }
        
        [DispId(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VirtualFolders {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("VirtualFolders", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VirtualFolders;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("VirtualFolders", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VirtualFolders = value;
            }
        }
        
        [DispId(15)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IncludeNonFolders {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("IncludeNonFolders", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeNonFolders;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("IncludeNonFolders", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeNonFolders = value;
            }
        }
        
        [DispId(16)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoDropDownLines {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AutoDropDownLines", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoDropDownLines;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AutoDropDownLines", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoDropDownLines = value;
            }
        }
        
        public event IPTxShComboEvents_OnBeforeAddItemEventHandler OnBeforeAddItem {
            // Add and remove are marked Synchronized, so each locks this instance. Two threads
            // adding handlers at once cannot lose one when Combine and the field write interleave.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // Delegate.Combine with a null field returns value itself, so the first handler
                // becomes the whole list.
                this.OnBeforeAddItemEvent = ((IPTxShComboEvents_OnBeforeAddItemEventHandler)(System.Delegate.Combine(this.OnBeforeAddItemEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove returns null once the last handler is gone, which is what the
                // null check in RaiseOnOnBeforeAddItem relies on. Removing a handler that was
                // never added leaves the list unchanged.
                this.OnBeforeAddItemEvent = ((IPTxShComboEvents_OnBeforeAddItemEventHandler)(System.Delegate.Remove(this.OnBeforeAddItemEvent, value)));
            }
        }
        
        /// <summary>
        /// Events without data use plain EventHandler. The multicaster gives them a new EventArgs
        /// each time.
        /// </summary>
        public event System.EventHandler OnSelEndCancel {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnSelEndCancelEvent = ((EventHandler)(System.Delegate.Combine(this.OnSelEndCancelEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnSelEndCancelEvent = ((EventHandler)(System.Delegate.Remove(this.OnSelEndCancelEvent, value)));
            }
        }
        
        public event System.EventHandler OnSelEndOk {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnSelEndOkEvent = ((EventHandler)(System.Delegate.Combine(this.OnSelEndOkEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnSelEndOkEvent = ((EventHandler)(System.Delegate.Remove(this.OnSelEndOkEvent, value)));
            }
        }
        
        public event System.EventHandler OnCloseUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnCloseUpEvent = ((EventHandler)(System.Delegate.Combine(this.OnCloseUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnCloseUpEvent = ((EventHandler)(System.Delegate.Remove(this.OnCloseUpEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers receive the item being deleted in the event object. Nothing they change there
        /// is passed back to the control.
        /// </summary>
        public event IPTxShComboEvents_OnDeleteItemEventHandler OnDeleteItem {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnDeleteItemEvent = ((IPTxShComboEvents_OnDeleteItemEventHandler)(System.Delegate.Combine(this.OnDeleteItemEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnDeleteItemEvent = ((IPTxShComboEvents_OnDeleteItemEventHandler)(System.Delegate.Remove(this.OnDeleteItemEvent, value)));
            }
        }
        
        public event System.EventHandler OnAfterSelChange {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterSelChangeEvent = ((EventHandler)(System.Delegate.Combine(this.OnAfterSelChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterSelChangeEvent = ((EventHandler)(System.Delegate.Remove(this.OnAfterSelChangeEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers get button, shift and coordinate values exactly as the control sends them. They
        /// are wrapped in the event object with no conversion to Windows Forms mouse types.
        /// </summary>
        public event IPTxShComboEvents_OnMouseUpEventHandler OnMouseUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseUpEvent = ((IPTxShComboEvents_OnMouseUpEventHandler)(System.Delegate.Combine(this.OnMouseUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseUpEvent = ((IPTxShComboEvents_OnMouseUpEventHandler)(System.Delegate.Remove(this.OnMouseUpEvent, value)));
            }
        }
        
        public event IPTxShComboEvents_OnMouseMoveEventHandler OnMouseMove {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseMoveEvent = ((IPTxShComboEvents_OnMouseMoveEventHandler)(System.Delegate.Combine(this.OnMouseMoveEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseMoveEvent = ((IPTxShComboEvents_OnMouseMoveEventHandler)(System.Delegate.Remove(this.OnMouseMoveEvent, value)));
            }
        }
        
        public event IPTxShComboEvents_OnMouseDownEventHandler OnMouseDown {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseDownEvent = ((IPTxShComboEvents_OnMouseDownEventHandler)(System.Delegate.Combine(this.OnMouseDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseDownEvent = ((IPTxShComboEvents_OnMouseDownEventHandler)(System.Delegate.Remove(this.OnMouseDownEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers can change the key value through the event object. The multicaster copies it
        /// back to the control after every handler has run.
        /// </summary>
        public event IPTxShComboEvents_OnKeyPressEventHandler OnKeyPress {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyPressEvent = ((IPTxShComboEvents_OnKeyPressEventHandler)(System.Delegate.Combine(this.OnKeyPressEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyPressEvent = ((IPTxShComboEvents_OnKeyPressEventHandler)(System.Delegate.Remove(this.OnKeyPressEvent, value)));
            }
        }
        
        public event IPTxShComboEvents_OnKeyUpEventHandler OnKeyUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyUpEvent = ((IPTxShComboEvents_OnKeyUpEventHandler)(System.Delegate.Combine(this.OnKeyUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyUpEvent = ((IPTxShComboEvents_OnKeyUpEventHandler)(System.Delegate.Remove(this.OnKeyUpEvent, value)));
            }
        }
        
        public event IPTxShComboEvents_OnKeyDownEventHandler OnKeyDown {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyDownEvent = ((IPTxShComboEvents_OnKeyDownEventHandler)(System.Delegate.Combine(this.OnKeyDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyDownEvent = ((IPTxShComboEvents_OnKeyDownEventHandler)(System.Delegate.Remove(this.OnKeyDownEvent, value)));
            }
        }
        
        public event System.EventHandler OnDblClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnDblClickEvent = ((EventHandler)(System.Delegate.Combine(this.OnDblClickEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnDblClickEvent = ((EventHandler)(System.Delegate.Remove(this.OnDblClickEvent, value)));
            }
        }
        
        /// <summary>
        /// These handlers are reached only through the multicaster, so they fire for the control's
        /// own click events, not for the inherited Control.Click.
        /// </summary>
        public event System.EventHandler OnClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnClickEvent = ((EventHandler)(System.Delegate.Combine(this.OnClickEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnClickEvent = ((EventHandler)(System.Delegate.Remove(this.OnClickEvent, value)));
            }
        }
        
        /// <summary>
        /// Exposed as a method rather than a property, matching the interface call. Each call asks
        /// the control again and returns what it gives.
        /// </summary>
        public virtual welrelix.scpax.interop.IPTxShComboItems Items() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Items", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Items();
        }
        
        /// <summary>
        /// The level count is forwarded unchanged. Zero, negative or too large counts are left to
        /// the control.
        /// </summary>
        public virtual void GoUp(int aLevels) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GoUp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoUp(aLevels);
        }
        
        /// <summary>
        /// Calls the control's Refresh. The Ctl prefix keeps it apart from the inherited
        /// Control.Refresh.
        /// </summary>
        public virtual void CtlRefresh() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CtlRefresh", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }
        
        /// <summary>
        /// The flag is forwarded unchanged to the control's Synchronize.
        /// </summary>
        public virtual void Synchronize(bool aApplyToGroup) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Synchronize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Synchronize(aApplyToGroup);
        }
        
        /// <summary>
        /// Also the target of the delegate set in the constructor, so an about-box request throws
        /// InvalidActiveXStateException when no control is attached.
        /// </summary>
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// Builds the multicaster and connects it to the control's IPTxShComboEvents connection
        /// point. The cookie is built from ocx, so AttachInterfaces must already have set it for
        /// the connection to form.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxDorraFenShComboEventMulticaster(this);
                // If this throws, the exception is discarded and cookie stays null. No control
                // events then reach the public events, but the wrapper itself goes on working.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(welrelix.scpax.interop.IPTxShComboEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Disconnects the sink through the cookie. Every exception from this, including when
        /// cookie is null, is caught and discarded, so DetachSink returns normally.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Casts the object from GetOcx to IPTxShCombo and stores it in ocx.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // If GetOcx or the cast throws, the exception is discarded and ocx keeps its old
                // value. While it stays null, members that need it keep throwing, and colour and
                // font fall back to base values.
                this.ocx = ((welrelix.scpax.interop.IPTxShCombo)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Called by the multicaster. Invokes each attached handler in the order they were added,
        /// passing the given sender and event object. With no handler the field is null and the
        /// call does nothing.
        /// </summary>
        internal void RaiseOnOnBeforeAddItem(object sender, IPTxShComboEvents_OnBeforeAddItemEvent e) {
            if ((this.OnBeforeAddItemEvent != null)) {
                this.OnBeforeAddItemEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnSelEndCancel(object sender, System.EventArgs e) {
            if ((this.OnSelEndCancelEvent != null)) {
                this.OnSelEndCancelEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnSelEndOk(object sender, System.EventArgs e) {
            if ((this.OnSelEndOkEvent != null)) {
                this.OnSelEndOkEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnCloseUp(object sender, System.EventArgs e) {
            if ((this.OnCloseUpEvent != null)) {
                this.OnCloseUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnDeleteItem(object sender, IPTxShComboEvents_OnDeleteItemEvent e) {
            if ((this.OnDeleteItemEvent != null)) {
                this.OnDeleteItemEvent(sender, e);
            }
        }
        
        /// <summary>
        /// All handlers of one raise share the single EventArgs instance the multicaster created.
        /// </summary>
        internal void RaiseOnOnAfterSelChange(object sender, System.EventArgs e) {
            if ((this.OnAfterSelChangeEvent != null)) {
                this.OnAfterSelChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseUp(object sender, IPTxShComboEvents_OnMouseUpEvent e) {
            if ((this.OnMouseUpEvent != null)) {
                this.OnMouseUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseMove(object sender, IPTxShComboEvents_OnMouseMoveEvent e) {
            if ((this.OnMouseMoveEvent != null)) {
                this.OnMouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseDown(object sender, IPTxShComboEvents_OnMouseDownEvent e) {
            if ((this.OnMouseDownEvent != null)) {
                this.OnMouseDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyPress(object sender, IPTxShComboEvents_OnKeyPressEvent e) {
            if ((this.OnKeyPressEvent != null)) {
                this.OnKeyPressEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyUp(object sender, IPTxShComboEvents_OnKeyUpEvent e) {
            if ((this.OnKeyUpEvent != null)) {
                this.OnKeyUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyDown(object sender, IPTxShComboEvents_OnKeyDownEvent e) {
            if ((this.OnKeyDownEvent != null)) {
                this.OnKeyDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnDblClick(object sender, System.EventArgs e) {
            if ((this.OnDblClickEvent != null)) {
                this.OnDblClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnClick(object sender, System.EventArgs e) {
            if ((this.OnClickEvent != null)) {
                this.OnClickEvent(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Implements the control's event interface and is the object registered at the connection
    /// point. Each method turns one COM event into a call on the parent's matching RaiseOn method,
    /// passing the parent, not itself, as sender.
    /// </summary>
    public class AxDorraFenShComboEventMulticaster : welrelix.scpax.interop.IPTxShComboEvents {
        
        /// <summary>
        /// Wrapper whose events are raised. It is set once in the constructor and never changed.
        /// </summary>
        private AxDorraFenShCombo parent;
        
        public AxDorraFenShComboEventMulticaster(AxDorraFenShCombo parent) {
            this.parent = parent;
        }
        
        /// <summary>
        /// aAllowAdd is copied into the event object. All handlers see and may change that one
        /// object, and its final value is written back to the ref parameter that returns to the
        /// control. Example: aAllowAdd arrives true, the first handler sets e.aAllowAdd to false,
        /// the second leaves it, and the control receives false.
        /// </summary>
        public virtual void OnBeforeAddItem(welrelix.scpax.interop.IPTxShComboItem aItem, ref bool aAllowAdd) {
            IPTxShComboEvents_OnBeforeAddItemEvent e = new IPTxShComboEvents_OnBeforeAddItemEvent(aItem, aAllowAdd);
            this.parent.RaiseOnOnBeforeAddItem(this.parent, e);
            aAllowAdd = e.aAllowAdd;
        }
        
        /// <summary>
        /// Events without data get a new EventArgs each time; nothing is returned to the control.
        /// </summary>
        public virtual void OnSelEndCancel() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnSelEndCancel(this.parent, e);
        }
        
        public virtual void OnSelEndOk() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnSelEndOk(this.parent, e);
        }
        
        public virtual void OnCloseUp() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnCloseUp(this.parent, e);
        }
        
        /// <summary>
        /// The item reference is passed through. Nothing is copied back, since the parameter is not
        /// by reference.
        /// </summary>
        public virtual void OnDeleteItem(welrelix.scpax.interop.IPTxShComboItem aItem) {
            IPTxShComboEvents_OnDeleteItemEvent e = new IPTxShComboEvents_OnDeleteItemEvent(aItem);
            this.parent.RaiseOnOnDeleteItem(this.parent, e);
        }
        
        public virtual void OnAfterSelChange() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnAfterSelChange(this.parent, e);
        }
        
        /// <summary>
        /// Button, shift and coordinates are copied into the event object in this order and are not
        /// copied back.
        /// </summary>
        public virtual void OnMouseUp(short aButton, short aShift, float ax, float ay) {
            IPTxShComboEvents_OnMouseUpEvent e = new IPTxShComboEvents_OnMouseUpEvent(aButton, aShift, ax, ay);
            this.parent.RaiseOnOnMouseUp(this.parent, e);
        }
        
        public virtual void OnMouseMove(short aButton, short aShift, float ax, float ay) {
            IPTxShComboEvents_OnMouseMoveEvent e = new IPTxShComboEvents_OnMouseMoveEvent(aButton, aShift, ax, ay);
            this.parent.RaiseOnOnMouseMove(this.parent, e);
        }
        
        public virtual void OnMouseDown(short aButton, short aShift, float ax, float ay) {
            IPTxShComboEvents_OnMouseDownEvent e = new IPTxShComboEvents_OnMouseDownEvent(aButton, aShift, ax, ay);
            this.parent.RaiseOnOnMouseDown(this.parent, e);
        }
        
        /// <summary>
        /// Same write-back as OnBeforeAddItem. The key value goes into e, handlers may change
        /// e.aKeyAscii, and the last value set is returned. For example, a handler setting it to 0
        /// sends 0 back to the control.
        /// </summary>
        public virtual void OnKeyPress(ref short aKeyAscii) {
            IPTxShComboEvents_OnKeyPressEvent e = new IPTxShComboEvents_OnKeyPressEvent(aKeyAscii);
            this.parent.RaiseOnOnKeyPress(this.parent, e);
            aKeyAscii = e.aKeyAscii;
        }
        
        /// <summary>
        /// Only aKeyCode is by reference and written back. aShift is copied into e, and changes
        /// made to it there never reach the control.
        /// </summary>
        public virtual void OnKeyUp(ref short aKeyCode, short aShift) {
            IPTxShComboEvents_OnKeyUpEvent e = new IPTxShComboEvents_OnKeyUpEvent(aKeyCode, aShift);
            this.parent.RaiseOnOnKeyUp(this.parent, e);
            aKeyCode = e.aKeyCode;
        }
        
        /// <summary>
        /// Same write-back rule as OnKeyUp: the key code returns to the control, the shift value
        /// does not.
        /// </summary>
        public virtual void OnKeyDown(ref short aKeyCode, short aShift) {
            IPTxShComboEvents_OnKeyDownEvent e = new IPTxShComboEvents_OnKeyDownEvent(aKeyCode, aShift);
            this.parent.RaiseOnOnKeyDown(this.parent, e);
            aKeyCode = e.aKeyCode;
        }
        
        public virtual void OnDblClick() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnDblClick(this.parent, e);
        }
        
        /// <summary>
        /// Raised on the parent with a new EventArgs. This ends in the wrapper's OnClick event, not
        /// in the inherited Control.Click.
        /// </summary>
        public virtual void OnClick() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnClick(this.parent, e);
        }
    }
}
