/*
 * Wraps the shell list control in a Windows Forms AxHost. Every property and method forwards to
 * the ocx field, and each event comes back through AxDorraFenShListEventMulticaster into a RaiseOn
 * method that invokes the matching delegate field. AxHost calls the three overrides that wire this
 * up: AttachInterfaces fills ocx from GetOcx, CreateSink connects the multicaster to the control's
 * IPTxShListEvents connection point, and DetachSink disconnects it. Until ocx is set, each
 * forwarding member throws InvalidActiveXStateException naming itself. Subscriptions go through
 * synchronized accessors that combine handlers into per-event fields.
 */
namespace welrelix.scpax {
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using welrelix.scpax.interop;
    
    /// <summary>
    /// Hosts the shell list control. The CLSID must match the string passed to the base constructor.
    /// </summary>
    [AxHost.ClsidAttribute("{c8e24c08-e2ca-11d1-81a0-000021559381}")]
    [ToolboxItemAttribute(true)]
    [DesignTimeVisibleAttribute(true)]
    [DefaultEventAttribute("OnFolderChanged")]
    public class AxDorraFenShList : AxHost {
        
        /// <summary>
        /// Null until AttachInterfaces succeeds; a failed cast there leaves it null, so every
        /// member below keeps throwing InvalidActiveXStateException instead of reaching the
        /// control.
        /// </summary>
        private welrelix.scpax.interop.DorraFenShList ocx = null;
        /// <summary>
        /// Created in CreateSink and handed this instance, so the callbacks it receives end up in
        /// the RaiseOn methods of this same control.
        /// </summary>
        private AxDorraFenShListEventMulticaster eventMulticaster;
        /// <summary>
        /// Holds the event connection made in CreateSink and is used only by DetachSink; if
        /// CreateSink throws before assigning it, the value stays as it was and DetachSink's catch
        /// absorbs whatever Disconnect then throws.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// One delegate field per event, each holding the invocation list built by its add
        /// accessor; a field is null while nobody is subscribed, and the matching RaiseOn method
        /// tests for that before invoking.
        /// </summary>
        private IPTxShListEvents_OnAfterCheckEventHandler OnAfterCheckEvent;
        private IPTxShListEvents_OnBeforeCheckEventHandler OnBeforeCheckEvent;
        private IPTxShListEvents_OnOleCompleteDragEventHandler OnOleCompleteDragEvent;
        private IPTxShListEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedbackEvent;
        private IPTxShListEvents_OnOleStartDragEventHandler OnOleStartDragEvent;
        private IPTxShListEvents_OnOleDragDropEventHandler OnOleDragDropEvent;
        private IPTxShListEvents_OnOleDragOverEventHandler OnOleDragOverEvent;
        private IPTxShListEvents_OnItemContextMenuEventHandler OnItemContextMenuEvent;
        private IPTxShListEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelectionEvent;
        private IPTxShListEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopupEvent;
        /// <summary>
        /// The fill, folder-change, click and double-click fields use plain EventHandler because
        /// their RaiseOn methods receive only System.EventArgs, with no per-event payload object.
        /// </summary>
        private EventHandler OnAfterFillEvent;
        private EventHandler OnBeforeFillEvent;
        private IPTxShListEvents_OnBeforeOpenEventHandler OnBeforeOpenEvent;
        private IPTxShListEvents_OnAfterStateChangeEventHandler OnAfterStateChangeEvent;
        private IPTxShListEvents_OnBeforeStateChangeEventHandler OnBeforeStateChangeEvent;
        private IPTxShListEvents_OnAfterSelectionChangeEventHandler OnAfterSelectionChangeEvent;
        private IPTxShListEvents_OnBeforeSelectionChangeEventHandler OnBeforeSelectionChangeEvent;
        private EventHandler OnFolderChangedEvent;
        private IPTxShListEvents_OnPopupHintEventHandler OnPopupHintEvent;
        private IPTxShListEvents_OnDeleteItemEventHandler OnDeleteItemEvent;
        private IPTxShListEvents_OnMouseUpEventHandler OnMouseUpEvent;
        private IPTxShListEvents_OnMouseMoveEventHandler OnMouseMoveEvent;
        private IPTxShListEvents_OnMouseDownEventHandler OnMouseDownEvent;
        private IPTxShListEvents_OnAfterLabelEditEventHandler OnAfterLabelEditEvent;
        private IPTxShListEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEditEvent;
        private IPTxShListEvents_OnKeyPressEventHandler OnKeyPressEvent;
        private IPTxShListEvents_OnKeyUpEventHandler OnKeyUpEvent;
        private IPTxShListEvents_OnKeyDownEventHandler OnKeyDownEvent;
        private EventHandler OnDblClickEvent;
        private EventHandler OnClickEvent;
        private IPTxShListEvents_OnAfterAddItemEventHandler OnAfterAddItemEvent;
        private IPTxShListEvents_OnBeforeAddItemEventHandler OnBeforeAddItemEvent;
        
        /// <summary>
        /// Hands the CLSID string to AxHost, which creates the control from it, and registers
        /// AboutBox so AxHost's ShowAboutBox has a target; that target still needs ocx to be set,
        /// or it throws like every other member.
        /// </summary>
        public AxDorraFenShList() : 
                base("c8e24c08-e2ca-11d1-81a0-000021559381") {
            this.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// Read-only pass-through to the control's folder object. Hidden serialization keeps the
        /// designer from writing it into generated code, and Browsable(false) keeps it out of the
        /// property grid; reading it before ocx is attached throws with PropertyGet as the invoke
        /// kind.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShFolder Folder {
            get {
                // The guard every member repeats: with no attached control, the exception carries
                // the member name and whether the access was a get, a set or a call, so the caller
                // can see which access came too early.
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Folder", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Folder;
            }
        }
        
        /// <summary>
        /// Both accessors pass the TPTxViewStyle value through unchanged. The setter has its own
        /// guard reporting PropertySet, and no local copy is kept, so a write made before the
        /// control is attached throws rather than being stored for later.
        /// </summary>
        [DispId(2)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.TPTxViewStyle ViewStyle {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ViewStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ViewStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ViewStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ViewStyle = value;
            }
        }
        
        /// <summary>
        /// Read-only; returns this.ocx.Selected directly with no wrapping, so the object and any
        /// null result come from the control itself.
        /// </summary>
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShListItem Selected {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Selected", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Selected;
            }
        }
        
        /// <summary>
        /// There is no setter, so callers can use the collection the control returns but cannot
        /// replace it through this wrapper.
        /// </summary>
        [DispId(4)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShListItems Items {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Items", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Items;
            }
        }
        
        /// <summary>
        /// Unlike the four properties above, this one stays browsable, so the property grid can
        /// show it, but Hidden still stops the designer from emitting an assignment for it. The
        /// string goes to the control as given, with no validation or null check here.
        /// </summary>
        [DispId(5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FileFilter {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FileFilter", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileFilter;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FileFilter", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileFilter = value;
            }
        }
        
        /// <summary>
        /// Boolean pass-through; the same browsable-but-hidden attributes apply to every boolean
        /// property from here down, so the designer emits no assignments for any of them in
        /// generated code.
        /// </summary>
        [DispId(6)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoFill {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AutoFill", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoFill;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AutoFill", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoFill = value;
            }
        }
        
        /// <summary>
        /// Forwarded in both directions with no local copy; each read asks the control again, so
        /// the result always reflects the control's current value rather than the last value set
        /// through this wrapper.
        /// </summary>
        [DispId(7)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DynamicRefresh {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DynamicRefresh", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DynamicRefresh;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DynamicRefresh", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DynamicRefresh = value;
            }
        }
        
        /// <summary>
        /// The DispId values in this class are not consecutive. AxHost matches property-change
        /// notifications to properties by this attribute, so each value has to stay equal to the
        /// control's own dispatch number and must not be renumbered.
        /// </summary>
        [DispId(11)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool HotTrack {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HotTrack", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HotTrack;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HotTrack", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HotTrack = value;
            }
        }
        
        /// <summary>
        /// Only the flag is forwarded; the wrapper keeps no selection state of its own, so what
        /// Selected reports with several items chosen depends entirely on the control.
        /// </summary>
        [DispId(12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MultiSelect {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MultiSelect", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiSelect;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MultiSelect", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MultiSelect = value;
            }
        }
        
        /// <summary>
        /// Plain boolean pass-through; because the setter reports PropertySet and the getter
        /// PropertyGet, a failed write can be told apart from a failed read in the exception.
        /// </summary>
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool GridLines {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GridLines", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.GridLines;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GridLines", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.GridLines = value;
            }
        }
        
        /// <summary>
        /// The call into the control happens synchronously on the calling thread; nothing in this
        /// accessor marshals to another thread first.
        /// </summary>
        [DispId(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RowSelect {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowSelect", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RowSelect;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowSelect", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RowSelect = value;
            }
        }
        
        /// <summary>
        /// The wrapper ties this flag to nothing else: the OnBeforeCheck and OnAfterCheck events
        /// below fire only when their RaiseOn methods are called, whatever this flag holds.
        /// </summary>
        [DispId(15)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Checkboxes {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Checkboxes", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Checkboxes;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Checkboxes", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Checkboxes = value;
            }
        }
        
        /// <summary>
        /// These are custom accessors rather than a field-like event. Synchronized makes each
        /// accessor lock on this instance, so two threads subscribing at once cannot overwrite each
        /// other's Combine result. Combine with a null field simply yields value, and adding the
        /// same handler twice makes it run twice.
        /// </summary>
        public event IPTxShListEvents_OnAfterCheckEventHandler OnAfterCheck {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterCheckEvent = ((IPTxShListEvents_OnAfterCheckEventHandler)(System.Delegate.Combine(this.OnAfterCheckEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove drops the last occurrence of value. Removing a handler that was
                // never added leaves the list unchanged, and removing the only remaining handler
                // sets the field back to null.
                this.OnAfterCheckEvent = ((IPTxShListEvents_OnAfterCheckEventHandler)(System.Delegate.Remove(this.OnAfterCheckEvent, value)));
            }
        }
        
        /// <summary>
        /// Same accessor pattern as OnAfterCheck; the lock is taken on this instance, so
        /// subscriptions on two different controls never block each other.
        /// </summary>
        public event IPTxShListEvents_OnBeforeCheckEventHandler OnBeforeCheck {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeCheckEvent = ((IPTxShListEvents_OnBeforeCheckEventHandler)(System.Delegate.Combine(this.OnBeforeCheckEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeCheckEvent = ((IPTxShListEvents_OnBeforeCheckEventHandler)(System.Delegate.Remove(this.OnBeforeCheckEvent, value)));
            }
        }
        
        /// <summary>
        /// The lock is held only while the new combined delegate is built and stored, not while
        /// handlers run, because the RaiseOn methods invoke without taking it.
        /// </summary>
        public event IPTxShListEvents_OnOleCompleteDragEventHandler OnOleCompleteDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleCompleteDragEvent = ((IPTxShListEvents_OnOleCompleteDragEventHandler)(System.Delegate.Combine(this.OnOleCompleteDragEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleCompleteDragEvent = ((IPTxShListEvents_OnOleCompleteDragEventHandler)(System.Delegate.Remove(this.OnOleCompleteDragEvent, value)));
            }
        }
        
        /// <summary>
        /// Adding a handler from inside a running handler replaces the field, but the delegate
        /// already being invoked is immutable and is not affected; the new handler first runs on
        /// the next raise.
        /// </summary>
        public event IPTxShListEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedback {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleGiveFeedbackEvent = ((IPTxShListEvents_OnOleGiveFeedbackEventHandler)(System.Delegate.Combine(this.OnOleGiveFeedbackEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleGiveFeedbackEvent = ((IPTxShListEvents_OnOleGiveFeedbackEventHandler)(System.Delegate.Remove(this.OnOleGiveFeedbackEvent, value)));
            }
        }
        
        /// <summary>
        /// Removing a handler from inside a running handler likewise takes effect only on the next
        /// raise; handlers later in the current invocation list still run this time.
        /// </summary>
        public event IPTxShListEvents_OnOleStartDragEventHandler OnOleStartDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleStartDragEvent = ((IPTxShListEvents_OnOleStartDragEventHandler)(System.Delegate.Combine(this.OnOleStartDragEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleStartDragEvent = ((IPTxShListEvents_OnOleStartDragEventHandler)(System.Delegate.Remove(this.OnOleStartDragEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers run in subscription order and all receive the same argument object, because a
        /// multicast delegate calls its list from front to back.
        /// </summary>
        public event IPTxShListEvents_OnOleDragDropEventHandler OnOleDragDrop {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleDragDropEvent = ((IPTxShListEvents_OnOleDragDropEventHandler)(System.Delegate.Combine(this.OnOleDragDropEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleDragDropEvent = ((IPTxShListEvents_OnOleDragDropEventHandler)(System.Delegate.Remove(this.OnOleDragDropEvent, value)));
            }
        }
        
        /// <summary>
        /// Each call to RaiseOnOnOleDragOver runs every subscribed handler once; this class does no
        /// coalescing or throttling of repeated notifications.
        /// </summary>
        public event IPTxShListEvents_OnOleDragOverEventHandler OnOleDragOver {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleDragOverEvent = ((IPTxShListEvents_OnOleDragOverEventHandler)(System.Delegate.Combine(this.OnOleDragOverEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleDragOverEvent = ((IPTxShListEvents_OnOleDragOverEventHandler)(System.Delegate.Remove(this.OnOleDragOverEvent, value)));
            }
        }
        
        /// <summary>
        /// Appears in the designer's event list like any other public event; only OnFolderChanged
        /// is marked as the default event by the class attribute.
        /// </summary>
        public event IPTxShListEvents_OnItemContextMenuEventHandler OnItemContextMenu {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnItemContextMenuEvent = ((IPTxShListEvents_OnItemContextMenuEventHandler)(System.Delegate.Combine(this.OnItemContextMenuEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnItemContextMenuEvent = ((IPTxShListEvents_OnItemContextMenuEventHandler)(System.Delegate.Remove(this.OnItemContextMenuEvent, value)));
            }
        }
        
        /// <summary>
        /// If one handler in the list throws, the handlers after it do not run, and the exception
        /// propagates out of the RaiseOn method to its caller.
        /// </summary>
        public event IPTxShListEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelection {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterShellMenuSelectionEvent = ((IPTxShListEvents_OnAfterShellMenuSelectionEventHandler)(System.Delegate.Combine(this.OnAfterShellMenuSelectionEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterShellMenuSelectionEvent = ((IPTxShListEvents_OnAfterShellMenuSelectionEventHandler)(System.Delegate.Remove(this.OnAfterShellMenuSelectionEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopup {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeShellMenuPopupEvent = ((IPTxShListEvents_OnBeforeShellMenuPopupEventHandler)(System.Delegate.Combine(this.OnBeforeShellMenuPopupEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeShellMenuPopupEvent = ((IPTxShListEvents_OnBeforeShellMenuPopupEventHandler)(System.Delegate.Remove(this.OnBeforeShellMenuPopupEvent, value)));
            }
        }
        
        /// <summary>
        /// Typed as EventHandler, so handlers receive only the sender and the System.EventArgs
        /// passed to RaiseOnOnAfterFill.
        /// </summary>
        public event EventHandler OnAfterFill {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterFillEvent = ((EventHandler)(System.Delegate.Combine(this.OnAfterFillEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterFillEvent = ((EventHandler)(System.Delegate.Remove(this.OnAfterFillEvent, value)));
            }
        }
        
        public event EventHandler OnBeforeFill {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeFillEvent = ((EventHandler)(System.Delegate.Combine(this.OnBeforeFillEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeFillEvent = ((EventHandler)(System.Delegate.Remove(this.OnBeforeFillEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnBeforeOpenEventHandler OnBeforeOpen {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeOpenEvent = ((IPTxShListEvents_OnBeforeOpenEventHandler)(System.Delegate.Combine(this.OnBeforeOpenEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeOpenEvent = ((IPTxShListEvents_OnBeforeOpenEventHandler)(System.Delegate.Remove(this.OnBeforeOpenEvent, value)));
            }
        }
        
        /// <summary>
        /// Each event field is independent: subscribing here does nothing for OnBeforeStateChange,
        /// so code that needs both notifications must attach to both events.
        /// </summary>
        public event IPTxShListEvents_OnAfterStateChangeEventHandler OnAfterStateChange {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterStateChangeEvent = ((IPTxShListEvents_OnAfterStateChangeEventHandler)(System.Delegate.Combine(this.OnAfterStateChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterStateChangeEvent = ((IPTxShListEvents_OnAfterStateChangeEventHandler)(System.Delegate.Remove(this.OnAfterStateChangeEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnBeforeStateChangeEventHandler OnBeforeStateChange {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeStateChangeEvent = ((IPTxShListEvents_OnBeforeStateChangeEventHandler)(System.Delegate.Combine(this.OnBeforeStateChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeStateChangeEvent = ((IPTxShListEvents_OnBeforeStateChangeEventHandler)(System.Delegate.Remove(this.OnBeforeStateChangeEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnAfterSelectionChangeEventHandler OnAfterSelectionChange {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterSelectionChangeEvent = ((IPTxShListEvents_OnAfterSelectionChangeEventHandler)(System.Delegate.Combine(this.OnAfterSelectionChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterSelectionChangeEvent = ((IPTxShListEvents_OnAfterSelectionChangeEventHandler)(System.Delegate.Remove(this.OnAfterSelectionChangeEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnBeforeSelectionChangeEventHandler OnBeforeSelectionChange {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeSelectionChangeEvent = ((IPTxShListEvents_OnBeforeSelectionChangeEventHandler)(System.Delegate.Combine(this.OnBeforeSelectionChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeSelectionChangeEvent = ((IPTxShListEvents_OnBeforeSelectionChangeEventHandler)(System.Delegate.Remove(this.OnBeforeSelectionChangeEvent, value)));
            }
        }
        
        /// <summary>
        /// Named by DefaultEventAttribute on the class, so double-clicking the control in the
        /// designer wires a handler to this event; renaming it means changing that attribute string
        /// as well.
        /// </summary>
        public event EventHandler OnFolderChanged {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnFolderChangedEvent = ((EventHandler)(System.Delegate.Combine(this.OnFolderChangedEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnFolderChangedEvent = ((EventHandler)(System.Delegate.Remove(this.OnFolderChangedEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnPopupHintEventHandler OnPopupHint {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPopupHintEvent = ((IPTxShListEvents_OnPopupHintEventHandler)(System.Delegate.Combine(this.OnPopupHintEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPopupHintEvent = ((IPTxShListEvents_OnPopupHintEventHandler)(System.Delegate.Remove(this.OnPopupHintEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnDeleteItemEventHandler OnDeleteItem {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnDeleteItemEvent = ((IPTxShListEvents_OnDeleteItemEventHandler)(System.Delegate.Combine(this.OnDeleteItemEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnDeleteItemEvent = ((IPTxShListEvents_OnDeleteItemEventHandler)(System.Delegate.Remove(this.OnDeleteItemEvent, value)));
            }
        }
        
        /// <summary>
        /// An event introduced under this name hides the inherited Control.OnMouseUp method, so
        /// inside this class and its subclasses OnMouseUp refers to this event, not to the base
        /// method.
        /// </summary>
        public event IPTxShListEvents_OnMouseUpEventHandler OnMouseUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseUpEvent = ((IPTxShListEvents_OnMouseUpEventHandler)(System.Delegate.Combine(this.OnMouseUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseUpEvent = ((IPTxShListEvents_OnMouseUpEventHandler)(System.Delegate.Remove(this.OnMouseUpEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers receive the IPTxShListEvents_OnMouseMoveEvent object built for the callback
        /// rather than a Windows Forms MouseEventArgs, and they run once for each raise.
        /// </summary>
        public event IPTxShListEvents_OnMouseMoveEventHandler OnMouseMove {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseMoveEvent = ((IPTxShListEvents_OnMouseMoveEventHandler)(System.Delegate.Combine(this.OnMouseMoveEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseMoveEvent = ((IPTxShListEvents_OnMouseMoveEventHandler)(System.Delegate.Remove(this.OnMouseMoveEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnMouseDownEventHandler OnMouseDown {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseDownEvent = ((IPTxShListEvents_OnMouseDownEventHandler)(System.Delegate.Combine(this.OnMouseDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseDownEvent = ((IPTxShListEvents_OnMouseDownEventHandler)(System.Delegate.Remove(this.OnMouseDownEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnAfterLabelEditEventHandler OnAfterLabelEdit {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterLabelEditEvent = ((IPTxShListEvents_OnAfterLabelEditEventHandler)(System.Delegate.Combine(this.OnAfterLabelEditEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterLabelEditEvent = ((IPTxShListEvents_OnAfterLabelEditEventHandler)(System.Delegate.Remove(this.OnAfterLabelEditEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEdit {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeLabelEditEvent = ((IPTxShListEvents_OnBeforeLabelEditEventHandler)(System.Delegate.Combine(this.OnBeforeLabelEditEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeLabelEditEvent = ((IPTxShListEvents_OnBeforeLabelEditEventHandler)(System.Delegate.Remove(this.OnBeforeLabelEditEvent, value)));
            }
        }
        
        /// <summary>
        /// Also hides the inherited Control.OnKeyPress method by name; handlers get an
        /// IPTxShListEvents_OnKeyPressEvent argument rather than a KeyPressEventArgs.
        /// </summary>
        public event IPTxShListEvents_OnKeyPressEventHandler OnKeyPress {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyPressEvent = ((IPTxShListEvents_OnKeyPressEventHandler)(System.Delegate.Combine(this.OnKeyPressEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyPressEvent = ((IPTxShListEvents_OnKeyPressEventHandler)(System.Delegate.Remove(this.OnKeyPressEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnKeyUpEventHandler OnKeyUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyUpEvent = ((IPTxShListEvents_OnKeyUpEventHandler)(System.Delegate.Combine(this.OnKeyUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyUpEvent = ((IPTxShListEvents_OnKeyUpEventHandler)(System.Delegate.Remove(this.OnKeyUpEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnKeyDownEventHandler OnKeyDown {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyDownEvent = ((IPTxShListEvents_OnKeyDownEventHandler)(System.Delegate.Combine(this.OnKeyDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyDownEvent = ((IPTxShListEvents_OnKeyDownEventHandler)(System.Delegate.Remove(this.OnKeyDownEvent, value)));
            }
        }
        
        /// <summary>
        /// Control has no member named OnDblClick, so unlike OnClick this name hides nothing;
        /// handlers receive plain EventArgs.
        /// </summary>
        public event EventHandler OnDblClick {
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
        /// Hides the inherited Control.OnClick method by name, so within this class and its
        /// subclasses OnClick means this event.
        /// </summary>
        public event EventHandler OnClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnClickEvent = ((EventHandler)(System.Delegate.Combine(this.OnClickEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnClickEvent = ((EventHandler)(System.Delegate.Remove(this.OnClickEvent, value)));
            }
        }
        
        public event IPTxShListEvents_OnAfterAddItemEventHandler OnAfterAddItem {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterAddItemEvent = ((IPTxShListEvents_OnAfterAddItemEventHandler)(System.Delegate.Combine(this.OnAfterAddItemEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterAddItemEvent = ((IPTxShListEvents_OnAfterAddItemEventHandler)(System.Delegate.Remove(this.OnAfterAddItemEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers can be attached before the control is created; they wait in the field and run
        /// once RaiseOnOnBeforeAddItem is called.
        /// </summary>
        public event IPTxShListEvents_OnBeforeAddItemEventHandler OnBeforeAddItem {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeAddItemEvent = ((IPTxShListEvents_OnBeforeAddItemEventHandler)(System.Delegate.Combine(this.OnBeforeAddItemEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeAddItemEvent = ((IPTxShListEvents_OnBeforeAddItemEventHandler)(System.Delegate.Remove(this.OnBeforeAddItemEvent, value)));
            }
        }
        
        /// <summary>
        /// aLevels goes to the control unchanged; nothing here checks its range, so zero or
        /// negative values get whatever handling the control gives them.
        /// </summary>
        public virtual void GoUp(int aLevels) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GoUp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GoUp(aLevels);
        }
        
        /// <summary>
        /// Returns the control's bool result directly; aEditNow is passed through untouched.
        /// </summary>
        public virtual bool CreateNewFolder(bool aEditNow) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CreateNewFolder", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreateNewFolder(aEditNow);
        }
        
        /// <summary>
        /// aCmd is forwarded as given and never inspected here, so its meaning, and any error for a
        /// command the control does not accept, come from the control.
        /// </summary>
        public virtual void DoCommandForAllSelected(string aCmd) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("DoCommandForAllSelected", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DoCommandForAllSelected(aCmd);
        }
        
        /// <summary>
        /// Same forwarding as DoCommandForAllSelected but to the control's folder-level call; the
        /// two methods share no state in this class.
        /// </summary>
        public virtual void DoCommandForFolder(string aCmd) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("DoCommandForFolder", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DoCommandForFolder(aCmd);
        }
        
        /// <summary>
        /// x and y reach the control as the same floats, with no conversion between units, so
        /// callers must supply coordinates in whatever units the control expects.
        /// </summary>
        public virtual welrelix.scpax.interop.IPTxShListItem HitTest(float x, float y) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("HitTest", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.HitTest(x, y);
        }
        
        /// <summary>
        /// Same coordinate contract as HitTest, but it returns the control's IPTxShHitTestInfo
        /// object instead of an item.
        /// </summary>
        public virtual welrelix.scpax.interop.IPTxShHitTestInfo HitTestInfo(float x, float y) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("HitTestInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.HitTestInfo(x, y);
        }
        
        /// <summary>
        /// Both arguments pass straight through, AIconIndex with its capitalisation as it stands,
        /// and the item object the control creates is returned unchanged.
        /// </summary>
        public virtual welrelix.scpax.interop.IPTxShListItem AddCustomItem(string aCaption, int AIconIndex) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AddCustomItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddCustomItem(aCaption, AIconIndex);
        }
        
        /// <summary>
        /// Also the target of the delegate registered in the constructor, so asking AxHost to show
        /// the about box before the control is attached throws this same exception.
        /// </summary>
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// Builds the multicaster around this instance and has AxHost.ConnectionPointCookie advise
        /// it on the control's IPTxShListEvents connection point, using this.ocx as the source. Any
        /// exception is swallowed: the control still works, but no event handler here runs, and
        /// cookie keeps its earlier value.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxDorraFenShListEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(welrelix.scpax.interop.IPTxShListEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Disconnects through the cookie so the control stops calling the multicaster. Any
        /// exception is swallowed so teardown continues, including the case where cookie was never
        /// assigned.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Casts AxHost's underlying object to the interop DorraFenShList type. If the cast throws,
        /// the catch swallows it and ocx keeps its previous value, leaving every guarded member
        /// throwing InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((welrelix.scpax.interop.DorraFenShList)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Internal, so the multicaster in this assembly can raise the event while outside code can
        /// only subscribe. The null test skips the call when nobody is subscribed, and sender is
        /// passed on as received rather than replaced with this.
        /// </summary>
        internal void RaiseOnOnAfterCheck(object sender, IPTxShListEvents_OnAfterCheckEvent e) {
            if ((this.OnAfterCheckEvent != null)) {
                this.OnAfterCheckEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeCheck(object sender, IPTxShListEvents_OnBeforeCheckEvent e) {
            if ((this.OnBeforeCheckEvent != null)) {
                this.OnBeforeCheckEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleCompleteDrag(object sender, IPTxShListEvents_OnOleCompleteDragEvent e) {
            if ((this.OnOleCompleteDragEvent != null)) {
                this.OnOleCompleteDragEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleGiveFeedback(object sender, IPTxShListEvents_OnOleGiveFeedbackEvent e) {
            if ((this.OnOleGiveFeedbackEvent != null)) {
                this.OnOleGiveFeedbackEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleStartDrag(object sender, IPTxShListEvents_OnOleStartDragEvent e) {
            if ((this.OnOleStartDragEvent != null)) {
                this.OnOleStartDragEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleDragDrop(object sender, IPTxShListEvents_OnOleDragDropEvent e) {
            if ((this.OnOleDragDropEvent != null)) {
                this.OnOleDragDropEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleDragOver(object sender, IPTxShListEvents_OnOleDragOverEvent e) {
            if ((this.OnOleDragOverEvent != null)) {
                this.OnOleDragOverEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnItemContextMenu(object sender, IPTxShListEvents_OnItemContextMenuEvent e) {
            if ((this.OnItemContextMenuEvent != null)) {
                this.OnItemContextMenuEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterShellMenuSelection(object sender, IPTxShListEvents_OnAfterShellMenuSelectionEvent e) {
            if ((this.OnAfterShellMenuSelectionEvent != null)) {
                this.OnAfterShellMenuSelectionEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeShellMenuPopup(object sender, IPTxShListEvents_OnBeforeShellMenuPopupEvent e) {
            if ((this.OnBeforeShellMenuPopupEvent != null)) {
                this.OnBeforeShellMenuPopupEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the System.EventArgs instance it receives unchanged, matching the
        /// EventHandler-typed field it invokes.
        /// </summary>
        internal void RaiseOnOnAfterFill(object sender, System.EventArgs e) {
            if ((this.OnAfterFillEvent != null)) {
                this.OnAfterFillEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeFill(object sender, System.EventArgs e) {
            if ((this.OnBeforeFillEvent != null)) {
                this.OnBeforeFillEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeOpen(object sender, IPTxShListEvents_OnBeforeOpenEvent e) {
            if ((this.OnBeforeOpenEvent != null)) {
                this.OnBeforeOpenEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterStateChange(object sender, IPTxShListEvents_OnAfterStateChangeEvent e) {
            if ((this.OnAfterStateChangeEvent != null)) {
                this.OnAfterStateChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeStateChange(object sender, IPTxShListEvents_OnBeforeStateChangeEvent e) {
            if ((this.OnBeforeStateChangeEvent != null)) {
                this.OnBeforeStateChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterSelectionChange(object sender, IPTxShListEvents_OnAfterSelectionChangeEvent e) {
            if ((this.OnAfterSelectionChangeEvent != null)) {
                this.OnAfterSelectionChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeSelectionChange(object sender, IPTxShListEvents_OnBeforeSelectionChangeEvent e) {
            if ((this.OnBeforeSelectionChangeEvent != null)) {
                this.OnBeforeSelectionChangeEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Raises the default event; a handler that reads Folder gets the value straight from the
        /// control, so it sees whichever folder the control holds at that moment.
        /// </summary>
        internal void RaiseOnOnFolderChanged(object sender, System.EventArgs e) {
            if ((this.OnFolderChangedEvent != null)) {
                this.OnFolderChangedEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnPopupHint(object sender, IPTxShListEvents_OnPopupHintEvent e) {
            if ((this.OnPopupHintEvent != null)) {
                this.OnPopupHintEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnDeleteItem(object sender, IPTxShListEvents_OnDeleteItemEvent e) {
            if ((this.OnDeleteItemEvent != null)) {
                this.OnDeleteItemEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes handlers synchronously on the calling thread; nothing here uses Invoke or
        /// BeginInvoke to switch to the control's UI thread.
        /// </summary>
        internal void RaiseOnOnMouseUp(object sender, IPTxShListEvents_OnMouseUpEvent e) {
            if ((this.OnMouseUpEvent != null)) {
                this.OnMouseUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseMove(object sender, IPTxShListEvents_OnMouseMoveEvent e) {
            if ((this.OnMouseMoveEvent != null)) {
                this.OnMouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseDown(object sender, IPTxShListEvents_OnMouseDownEvent e) {
            if ((this.OnMouseDownEvent != null)) {
                this.OnMouseDownEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Handlers all share the same e, so a value one handler writes into it is visible to the
        /// handlers after it.
        /// </summary>
        internal void RaiseOnOnAfterLabelEdit(object sender, IPTxShListEvents_OnAfterLabelEditEvent e) {
            if ((this.OnAfterLabelEditEvent != null)) {
                this.OnAfterLabelEditEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeLabelEdit(object sender, IPTxShListEvents_OnBeforeLabelEditEvent e) {
            if ((this.OnBeforeLabelEditEvent != null)) {
                this.OnBeforeLabelEditEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyPress(object sender, IPTxShListEvents_OnKeyPressEvent e) {
            if ((this.OnKeyPressEvent != null)) {
                this.OnKeyPressEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyUp(object sender, IPTxShListEvents_OnKeyUpEvent e) {
            if ((this.OnKeyUpEvent != null)) {
                this.OnKeyUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyDown(object sender, IPTxShListEvents_OnKeyDownEvent e) {
            if ((this.OnKeyDownEvent != null)) {
                this.OnKeyDownEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Feeds only the OnDblClick field; the inherited Control.DoubleClick event is separate and
        /// is not raised by this method.
        /// </summary>
        internal void RaiseOnOnDblClick(object sender, System.EventArgs e) {
            if ((this.OnDblClickEvent != null)) {
                this.OnDblClickEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Raises only this class's OnClick delegates; the inherited Control.Click event is not
        /// fired here, so handlers on Click and on OnClick are independent.
        /// </summary>
        internal void RaiseOnOnClick(object sender, System.EventArgs e) {
            if ((this.OnClickEvent != null)) {
                this.OnClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterAddItem(object sender, IPTxShListEvents_OnAfterAddItemEvent e) {
            if ((this.OnAfterAddItemEvent != null)) {
                this.OnAfterAddItemEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Last of the relays; like the others it returns nothing, so anything handlers need to
        /// report back must be written into e, which the caller still holds after this method
        /// returns.
        /// </summary>
        internal void RaiseOnOnBeforeAddItem(object sender, IPTxShListEvents_OnBeforeAddItemEvent e) {
            if ((this.OnBeforeAddItemEvent != null)) {
                this.OnBeforeAddItemEvent(sender, e);
            }
        }
    }
}
