/*
 * Wraps an ActiveX shell tree control for Windows Forms by deriving from AxHost. When the host
 * creates the COM object, AttachInterfaces stores it in ocx. Every public property and method then
 * forwards to that object, and each throws InvalidActiveXStateException while ocx is still null.
 * Events flow the other way: CreateSink connects an event multicaster to the control's
 * IPTxShTreeEvents connection point, and the internal RaiseOnOn methods invoke whatever delegates
 * were added through the public event accessors. DetachSink breaks that connection through the
 * stored cookie. The shared state is ocx, the cookie and one delegate field per event, and members
 * that reach the control throw until AttachInterfaces has stored it.
 */
namespace welrelix.scpax {
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using welrelix.scpax.interop;
    
    /// <summary>
    /// Hosts the shell tree control. The CLSID must match the string passed to the base constructor.
    /// </summary>
    [AxHost.ClsidAttribute("{c8e24c07-e2ca-11d1-81a0-000021559381}")]
    [ToolboxItemAttribute(true)]
    [DesignTimeVisibleAttribute(true)]
    [DefaultEventAttribute("OnAfterSelChange")]
    public class AxDorraFenShTree : AxHost {
        
        /// <summary>
        /// Typed reference to the hosted COM object. It stays null until AttachInterfaces succeeds,
        /// and every forwarding member tests it before use, so a wrapper whose control was never
        /// created fails with InvalidActiveXStateException rather than a NullReferenceException.
        /// </summary>
        private welrelix.scpax.interop.DorraFenShTree ocx = null;
        /// <summary>
        /// Sink object created in CreateSink with a reference to this wrapper and handed to the
        /// connection point. Keeping it in a field keeps it referenced for as long as the
        /// connection exists.
        /// </summary>
        private AxDorraFenShTreeEventMulticaster eventMulticaster;
        /// <summary>
        /// Result of connecting the sink in CreateSink, and the only handle DetachSink has for
        /// disconnecting. It is never assigned if CreateSink fails before the connection is made.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the public events follow. A null field means no subscribers. Each
        /// field is changed only by its event's add and remove accessors and read only by its
        /// RaiseOnOn method.
        /// </summary>
        private IPTxShTreeEvents_OnAfterCheckEventHandler OnAfterCheckEvent;
        private IPTxShTreeEvents_OnOleCompleteDragEventHandler OnOleCompleteDragEvent;
        private IPTxShTreeEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedbackEvent;
        private IPTxShTreeEvents_OnOleStartDragEventHandler OnOleStartDragEvent;
        private IPTxShTreeEvents_OnOleDragDropEventHandler OnOleDragDropEvent;
        private IPTxShTreeEvents_OnOleDragOverEventHandler OnOleDragOverEvent;
        private IPTxShTreeEvents_OnNodeContextMenuEventHandler OnNodeContextMenuEvent;
        private IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelectionEvent;
        private IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopupEvent;
        /// <summary>
        /// These events use the plain EventHandler type, so their handlers receive System.EventArgs
        /// rather than a control-specific argument class.
        /// </summary>
        private EventHandler OnAfterFillEvent;
        private EventHandler OnBeforeFillEvent;
        private IPTxShTreeEvents_OnAfterSelChangeEventHandler OnAfterSelChangeEvent;
        private IPTxShTreeEvents_OnBeforeSelChangeEventHandler OnBeforeSelChangeEvent;
        private IPTxShTreeEvents_OnPopupHintEventHandler OnPopupHintEvent;
        private IPTxShTreeEvents_OnAfterAddItemEventHandler OnAfterAddItemEvent;
        private IPTxShTreeEvents_OnBeforeAddItemEventHandler OnBeforeAddItemEvent;
        private EventHandler OnDblClickEvent;
        private EventHandler OnClickEvent;
        private IPTxShTreeEvents_OnMouseUpEventHandler OnMouseUpEvent;
        private IPTxShTreeEvents_OnMouseMoveEventHandler OnMouseMoveEvent;
        private IPTxShTreeEvents_OnMouseDownEventHandler OnMouseDownEvent;
        private IPTxShTreeEvents_OnKeyPressEventHandler OnKeyPressEvent;
        private IPTxShTreeEvents_OnKeyUpEventHandler OnKeyUpEvent;
        private IPTxShTreeEvents_OnKeyDownEventHandler OnKeyDownEvent;
        private IPTxShTreeEvents_OnDeleteNodeEventHandler OnDeleteNodeEvent;
        private IPTxShTreeEvents_OnAfterExpandEventHandler OnAfterExpandEvent;
        private IPTxShTreeEvents_OnBeforeExpandEventHandler OnBeforeExpandEvent;
        private IPTxShTreeEvents_OnAfterCollapseEventHandler OnAfterCollapseEvent;
        private IPTxShTreeEvents_OnBeforeCollapseEventHandler OnBeforeCollapseEvent;
        private IPTxShTreeEvents_OnAfterLabelEditEventHandler OnAfterLabelEditEvent;
        private IPTxShTreeEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEditEvent;
        
        /// <summary>
        /// AxHost creates the COM object from this CLSID later, when the control itself is created,
        /// not inside this constructor. That is why ocx starts null and the members below must
        /// check it.
        /// </summary>
        public AxDorraFenShTree() : 
                base("c8e24c07-e2ca-11d1-81a0-000021559381") {
            // Registers AboutBox with AxHost so the host's about-box command is routed to the
            // method below. That method still throws if the control has not been created yet.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// The DispId values 1 through 6 on these properties are metadata only; the getters and
        /// setters reach the control through the typed ocx reference. Hidden keeps the designer
        /// from writing this property into generated code, and Browsable(false) keeps it out of the
        /// property grid.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShFolder BaseFolder {
            get {
                // Reading this before the control exists, for example in a form constructor before
                // the handle is created, throws. The exception names the member and says it was a
                // PropertyGet, so the message shows which access failed.
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BaseFolder", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BaseFolder;
            }
            // The assigned value is passed straight to the control. This wrapper does no checking
            // of its own, so anything the control rejects surfaces from the COM call.
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BaseFolder", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BaseFolder = value;
            }
        }
        
        /// <summary>
        /// Read-only: there is no setter, so the node collection can only be obtained, never
        /// replaced, through this wrapper. Each read goes to the control again rather than to a
        /// cached copy.
        /// </summary>
        [DispId(2)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShTreeNodes Nodes {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Nodes", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Nodes;
            }
        }
        
        /// <summary>
        /// Read-only and fetched from the control on each access. If AttachInterfaces failed, ocx
        /// is null and this throws rather than returning null.
        /// </summary>
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.IPTxShTreeNode SelectedNode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectedNode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectedNode;
            }
        }
        
        /// <summary>
        /// Typed as the interop coclass, not as an AxHost wrapper. The setter forwards whatever
        /// object it is given, unchanged, to the control.
        /// </summary>
        [DispId(4)]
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
        
        /// <summary>
        /// This property has no Browsable(false), so it appears in the property grid. Hidden still
        /// keeps the designer from generating code for it, and both accessors throw while ocx is
        /// null.
        /// </summary>
        [DispId(5)]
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
        /// Browsable like AutoFill but also not serialized into generated code. The getter returns
        /// the control's value directly, so it reflects changes the control makes itself.
        /// </summary>
        [DispId(6)]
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
        /// Every event below follows one pattern: add and remove rebuild the backing delegate, and
        /// the matching RaiseOnOn method invokes it. Subscribing does not touch ocx, so handlers
        /// can be attached before the control is created.
        /// </summary>
        public event IPTxShTreeEvents_OnAfterCheckEventHandler OnAfterCheck {
            // Synchronized locks on this instance for the duration of the accessor. Concurrent
            // adds and removes on the same control therefore cannot overwrite each other's update
            // of the field; the RaiseOnOn methods do not take this lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // Combine with a null field returns value itself, so the first subscriber becomes
                // the whole list. Adding the same handler twice puts it in the list twice, and it
                // then runs twice per event.
                this.OnAfterCheckEvent = ((IPTxShTreeEvents_OnAfterCheckEventHandler)(System.Delegate.Combine(this.OnAfterCheckEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Remove takes out the last occurrence of value. If value is not in the list, the
                // field is unchanged. Removing the only handler sets the field back to null, which
                // RaiseOnOnAfterCheck treats as no subscribers.
                this.OnAfterCheckEvent = ((IPTxShTreeEvents_OnAfterCheckEventHandler)(System.Delegate.Remove(this.OnAfterCheckEvent, value)));
            }
        }
        
        /// <summary>
        /// Same add and remove rules as OnAfterCheck: duplicates run once per subscription, and
        /// removing an absent handler changes nothing.
        /// </summary>
        public event IPTxShTreeEvents_OnOleCompleteDragEventHandler OnOleCompleteDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleCompleteDragEvent = ((IPTxShTreeEvents_OnOleCompleteDragEventHandler)(System.Delegate.Combine(this.OnOleCompleteDragEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleCompleteDragEvent = ((IPTxShTreeEvents_OnOleCompleteDragEventHandler)(System.Delegate.Remove(this.OnOleCompleteDragEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedback {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleGiveFeedbackEvent = ((IPTxShTreeEvents_OnOleGiveFeedbackEventHandler)(System.Delegate.Combine(this.OnOleGiveFeedbackEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleGiveFeedbackEvent = ((IPTxShTreeEvents_OnOleGiveFeedbackEventHandler)(System.Delegate.Remove(this.OnOleGiveFeedbackEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnOleStartDragEventHandler OnOleStartDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleStartDragEvent = ((IPTxShTreeEvents_OnOleStartDragEventHandler)(System.Delegate.Combine(this.OnOleStartDragEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleStartDragEvent = ((IPTxShTreeEvents_OnOleStartDragEventHandler)(System.Delegate.Remove(this.OnOleStartDragEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers of this event are reached only through RaiseOnOnOleDragDrop. They form a list
        /// separate from the inherited Windows Forms DragDrop event.
        /// </summary>
        public event IPTxShTreeEvents_OnOleDragDropEventHandler OnOleDragDrop {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleDragDropEvent = ((IPTxShTreeEvents_OnOleDragDropEventHandler)(System.Delegate.Combine(this.OnOleDragDropEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleDragDropEvent = ((IPTxShTreeEvents_OnOleDragDropEventHandler)(System.Delegate.Remove(this.OnOleDragDropEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers receive the control's own argument object unchanged, so any values a handler
        /// writes into it are seen by code that still holds that object after the call returns.
        /// </summary>
        public event IPTxShTreeEvents_OnOleDragOverEventHandler OnOleDragOver {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnOleDragOverEvent = ((IPTxShTreeEvents_OnOleDragOverEventHandler)(System.Delegate.Combine(this.OnOleDragOverEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnOleDragOverEvent = ((IPTxShTreeEvents_OnOleDragOverEventHandler)(System.Delegate.Remove(this.OnOleDragOverEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnNodeContextMenuEventHandler OnNodeContextMenu {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnNodeContextMenuEvent = ((IPTxShTreeEvents_OnNodeContextMenuEventHandler)(System.Delegate.Combine(this.OnNodeContextMenuEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnNodeContextMenuEvent = ((IPTxShTreeEvents_OnNodeContextMenuEventHandler)(System.Delegate.Remove(this.OnNodeContextMenuEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelection {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterShellMenuSelectionEvent = ((IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler)(System.Delegate.Combine(this.OnAfterShellMenuSelectionEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterShellMenuSelectionEvent = ((IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler)(System.Delegate.Remove(this.OnAfterShellMenuSelectionEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopup {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeShellMenuPopupEvent = ((IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler)(System.Delegate.Combine(this.OnBeforeShellMenuPopupEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeShellMenuPopupEvent = ((IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler)(System.Delegate.Remove(this.OnBeforeShellMenuPopupEvent, value)));
            }
        }
        
        /// <summary>
        /// One of the events declared with plain EventHandler, paired with OnBeforeFill below. Both
        /// go through the same locked Combine and Remove steps as the typed events.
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
        
        /// <summary>
        /// DefaultEventAttribute on the class names this event, so the designer wires a handler to
        /// OnAfterSelChange when the control is double-clicked on a form.
        /// </summary>
        public event IPTxShTreeEvents_OnAfterSelChangeEventHandler OnAfterSelChange {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterSelChangeEvent = ((IPTxShTreeEvents_OnAfterSelChangeEventHandler)(System.Delegate.Combine(this.OnAfterSelChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterSelChangeEvent = ((IPTxShTreeEvents_OnAfterSelChangeEventHandler)(System.Delegate.Remove(this.OnAfterSelChangeEvent, value)));
            }
        }
        
        /// <summary>
        /// The Before and After selection events have separate backing fields and separate
        /// RaiseOnOn methods. Subscribing to one has no effect on the other.
        /// </summary>
        public event IPTxShTreeEvents_OnBeforeSelChangeEventHandler OnBeforeSelChange {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeSelChangeEvent = ((IPTxShTreeEvents_OnBeforeSelChangeEventHandler)(System.Delegate.Combine(this.OnBeforeSelChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeSelChangeEvent = ((IPTxShTreeEvents_OnBeforeSelChangeEventHandler)(System.Delegate.Remove(this.OnBeforeSelChangeEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnPopupHintEventHandler OnPopupHint {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnPopupHintEvent = ((IPTxShTreeEvents_OnPopupHintEventHandler)(System.Delegate.Combine(this.OnPopupHintEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnPopupHintEvent = ((IPTxShTreeEvents_OnPopupHintEventHandler)(System.Delegate.Remove(this.OnPopupHintEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnAfterAddItemEventHandler OnAfterAddItem {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterAddItemEvent = ((IPTxShTreeEvents_OnAfterAddItemEventHandler)(System.Delegate.Combine(this.OnAfterAddItemEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterAddItemEvent = ((IPTxShTreeEvents_OnAfterAddItemEventHandler)(System.Delegate.Remove(this.OnAfterAddItemEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnBeforeAddItemEventHandler OnBeforeAddItem {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeAddItemEvent = ((IPTxShTreeEvents_OnBeforeAddItemEventHandler)(System.Delegate.Combine(this.OnBeforeAddItemEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeAddItemEvent = ((IPTxShTreeEvents_OnBeforeAddItemEventHandler)(System.Delegate.Remove(this.OnBeforeAddItemEvent, value)));
            }
        }
        
        /// <summary>
        /// The field OnDblClickEvent is a list separate from the inherited DoubleClick event.
        /// Handlers added here run only when RaiseOnOnDblClick is called.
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
        /// The name OnClick also belongs to Control's protected OnClick method. Inside this class
        /// and its subclasses, the name resolves to this event, so reaching the base method needs
        /// base.OnClick.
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
        
        /// <summary>
        /// The mouse events use control-specific argument classes instead of MouseEventArgs. The
        /// same name-hiding rule as OnClick applies to the inherited OnMouseUp, OnMouseMove and
        /// OnMouseDown methods.
        /// </summary>
        public event IPTxShTreeEvents_OnMouseUpEventHandler OnMouseUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseUpEvent = ((IPTxShTreeEvents_OnMouseUpEventHandler)(System.Delegate.Combine(this.OnMouseUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseUpEvent = ((IPTxShTreeEvents_OnMouseUpEventHandler)(System.Delegate.Remove(this.OnMouseUpEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnMouseMoveEventHandler OnMouseMove {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseMoveEvent = ((IPTxShTreeEvents_OnMouseMoveEventHandler)(System.Delegate.Combine(this.OnMouseMoveEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseMoveEvent = ((IPTxShTreeEvents_OnMouseMoveEventHandler)(System.Delegate.Remove(this.OnMouseMoveEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnMouseDownEventHandler OnMouseDown {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseDownEvent = ((IPTxShTreeEvents_OnMouseDownEventHandler)(System.Delegate.Combine(this.OnMouseDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseDownEvent = ((IPTxShTreeEvents_OnMouseDownEventHandler)(System.Delegate.Remove(this.OnMouseDownEvent, value)));
            }
        }
        
        /// <summary>
        /// The key events likewise hide the inherited OnKeyPress, OnKeyUp and OnKeyDown method
        /// names within this class hierarchy. Their handlers form lists separate from KeyPress,
        /// KeyUp and KeyDown.
        /// </summary>
        public event IPTxShTreeEvents_OnKeyPressEventHandler OnKeyPress {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyPressEvent = ((IPTxShTreeEvents_OnKeyPressEventHandler)(System.Delegate.Combine(this.OnKeyPressEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyPressEvent = ((IPTxShTreeEvents_OnKeyPressEventHandler)(System.Delegate.Remove(this.OnKeyPressEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnKeyUpEventHandler OnKeyUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyUpEvent = ((IPTxShTreeEvents_OnKeyUpEventHandler)(System.Delegate.Combine(this.OnKeyUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyUpEvent = ((IPTxShTreeEvents_OnKeyUpEventHandler)(System.Delegate.Remove(this.OnKeyUpEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnKeyDownEventHandler OnKeyDown {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnKeyDownEvent = ((IPTxShTreeEvents_OnKeyDownEventHandler)(System.Delegate.Combine(this.OnKeyDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnKeyDownEvent = ((IPTxShTreeEvents_OnKeyDownEventHandler)(System.Delegate.Remove(this.OnKeyDownEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers are kept in OnDeleteNodeEvent until removed. This wrapper never clears the list
        /// itself, not even in DetachSink.
        /// </summary>
        public event IPTxShTreeEvents_OnDeleteNodeEventHandler OnDeleteNode {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnDeleteNodeEvent = ((IPTxShTreeEvents_OnDeleteNodeEventHandler)(System.Delegate.Combine(this.OnDeleteNodeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnDeleteNodeEvent = ((IPTxShTreeEvents_OnDeleteNodeEventHandler)(System.Delegate.Remove(this.OnDeleteNodeEvent, value)));
            }
        }
        
        /// <summary>
        /// Expand and collapse each come as Before and After pairs. All four have independent
        /// delegate fields and independent RaiseOnOn methods.
        /// </summary>
        public event IPTxShTreeEvents_OnAfterExpandEventHandler OnAfterExpand {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterExpandEvent = ((IPTxShTreeEvents_OnAfterExpandEventHandler)(System.Delegate.Combine(this.OnAfterExpandEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterExpandEvent = ((IPTxShTreeEvents_OnAfterExpandEventHandler)(System.Delegate.Remove(this.OnAfterExpandEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnBeforeExpandEventHandler OnBeforeExpand {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeExpandEvent = ((IPTxShTreeEvents_OnBeforeExpandEventHandler)(System.Delegate.Combine(this.OnBeforeExpandEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeExpandEvent = ((IPTxShTreeEvents_OnBeforeExpandEventHandler)(System.Delegate.Remove(this.OnBeforeExpandEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnAfterCollapseEventHandler OnAfterCollapse {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterCollapseEvent = ((IPTxShTreeEvents_OnAfterCollapseEventHandler)(System.Delegate.Combine(this.OnAfterCollapseEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterCollapseEvent = ((IPTxShTreeEvents_OnAfterCollapseEventHandler)(System.Delegate.Remove(this.OnAfterCollapseEvent, value)));
            }
        }
        
        public event IPTxShTreeEvents_OnBeforeCollapseEventHandler OnBeforeCollapse {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeCollapseEvent = ((IPTxShTreeEvents_OnBeforeCollapseEventHandler)(System.Delegate.Combine(this.OnBeforeCollapseEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeCollapseEvent = ((IPTxShTreeEvents_OnBeforeCollapseEventHandler)(System.Delegate.Remove(this.OnBeforeCollapseEvent, value)));
            }
        }
        
        /// <summary>
        /// Label editing has a Before and After pair too. Both use the same Synchronized accessor
        /// pattern as every other event in the class.
        /// </summary>
        public event IPTxShTreeEvents_OnAfterLabelEditEventHandler OnAfterLabelEdit {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnAfterLabelEditEvent = ((IPTxShTreeEvents_OnAfterLabelEditEventHandler)(System.Delegate.Combine(this.OnAfterLabelEditEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnAfterLabelEditEvent = ((IPTxShTreeEvents_OnAfterLabelEditEventHandler)(System.Delegate.Remove(this.OnAfterLabelEditEvent, value)));
            }
        }
        
        /// <summary>
        /// This is the last event pair. Its field, OnBeforeLabelEditEvent, is read only by
        /// RaiseOnOnBeforeLabelEdit at the end of the class.
        /// </summary>
        public event IPTxShTreeEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEdit {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnBeforeLabelEditEvent = ((IPTxShTreeEvents_OnBeforeLabelEditEventHandler)(System.Delegate.Combine(this.OnBeforeLabelEditEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnBeforeLabelEditEvent = ((IPTxShTreeEvents_OnBeforeLabelEditEventHandler)(System.Delegate.Remove(this.OnBeforeLabelEditEvent, value)));
            }
        }
        
        /// <summary>
        /// Returns the control's bool result unchanged. aEditName is forwarded as given, and the
        /// method throws with MethodInvoke as the kind while ocx is null.
        /// </summary>
        public virtual bool CreateNewFolder(bool aEditName) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CreateNewFolder", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreateNewFolder(aEditName);
        }
        
        /// <summary>
        /// All five arguments are forwarded in the same order. The image indexes and attach mode
        /// are not range-checked here, and the returned node comes straight from the control.
        /// </summary>
        public virtual welrelix.scpax.interop.IPTxShTreeNode AddCustomNode(welrelix.scpax.interop.IPTxShTreeNode aRelative, string aCaption, int aClosedImageIndex, int aOpenImageIndex, welrelix.scpax.interop.TPTxNodeAttachMode aAttachMode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AddCustomNode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddCustomNode(aRelative, aCaption, aClosedImageIndex, aOpenImageIndex, aAttachMode);
        }
        
        /// <summary>
        /// Reached both by direct calls and through the delegate registered in the constructor.
        /// Either way, it throws InvalidActiveXStateException if the control has not been created.
        /// </summary>
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// AxHost calls this to hook up events. Any exception is swallowed, so a failed connection
        /// leaves the control usable but silent: no RaiseOnOn method is triggered through the sink.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The multicaster must exist before the cookie is built, because it is the sink
                // object passed into the connection. It is given this wrapper as its constructor
                // argument.
                this.eventMulticaster = new AxDorraFenShTreeEventMulticaster(this);
                // Connects the sink to the connection point for IPTxShTreeEvents on the object in
                // ocx. If that throws, the cookie field is not assigned.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(welrelix.scpax.interop.IPTxShTreeEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// AxHost calls this to unhook events. Exceptions are swallowed, so detaching never raises
        /// an error to the host.
        /// </summary>
        protected override void DetachSink() {
            try {
                // If CreateSink never assigned the cookie, this call throws
                // NullReferenceException, and the catch below absorbs it.
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// AxHost calls this after creating the COM object. It is the only place in this class
        /// where ocx is assigned.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // GetOcx returns the hosted object, and the explicit cast throws
                // InvalidCastException if that object is not a DorraFenShTree. The catch then
                // leaves ocx null, and every forwarding member throws InvalidActiveXStateException
                // from then on.
                this.ocx = ((welrelix.scpax.interop.DorraFenShTree)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// The RaiseOnOn methods are internal, so only code in this assembly can fire the public
        /// events. Each passes sender and e through unchanged; with no subscribers the call does
        /// nothing.
        /// </summary>
        internal void RaiseOnOnAfterCheck(object sender, IPTxShTreeEvents_OnAfterCheckEvent e) {
            // Handlers run in subscription order. An exception from one handler propagates to the
            // caller of this method, and the handlers after it in the list do not run.
            if ((this.OnAfterCheckEvent != null)) {
                this.OnAfterCheckEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleCompleteDrag(object sender, IPTxShTreeEvents_OnOleCompleteDragEvent e) {
            if ((this.OnOleCompleteDragEvent != null)) {
                this.OnOleCompleteDragEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleGiveFeedback(object sender, IPTxShTreeEvents_OnOleGiveFeedbackEvent e) {
            if ((this.OnOleGiveFeedbackEvent != null)) {
                this.OnOleGiveFeedbackEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleStartDrag(object sender, IPTxShTreeEvents_OnOleStartDragEvent e) {
            if ((this.OnOleStartDragEvent != null)) {
                this.OnOleStartDragEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleDragDrop(object sender, IPTxShTreeEvents_OnOleDragDropEvent e) {
            if ((this.OnOleDragDropEvent != null)) {
                this.OnOleDragDropEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnOleDragOver(object sender, IPTxShTreeEvents_OnOleDragOverEvent e) {
            if ((this.OnOleDragOverEvent != null)) {
                this.OnOleDragOverEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnNodeContextMenu(object sender, IPTxShTreeEvents_OnNodeContextMenuEvent e) {
            if ((this.OnNodeContextMenuEvent != null)) {
                this.OnNodeContextMenuEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterShellMenuSelection(object sender, IPTxShTreeEvents_OnAfterShellMenuSelectionEvent e) {
            if ((this.OnAfterShellMenuSelectionEvent != null)) {
                this.OnAfterShellMenuSelectionEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeShellMenuPopup(object sender, IPTxShTreeEvents_OnBeforeShellMenuPopupEvent e) {
            if ((this.OnBeforeShellMenuPopupEvent != null)) {
                this.OnBeforeShellMenuPopupEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes System.EventArgs through as received. Handlers therefore see the same object the
        /// caller supplied, not a fresh EventArgs.Empty.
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
        
        internal void RaiseOnOnAfterSelChange(object sender, IPTxShTreeEvents_OnAfterSelChangeEvent e) {
            if ((this.OnAfterSelChangeEvent != null)) {
                this.OnAfterSelChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeSelChange(object sender, IPTxShTreeEvents_OnBeforeSelChangeEvent e) {
            if ((this.OnBeforeSelChangeEvent != null)) {
                this.OnBeforeSelChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnPopupHint(object sender, IPTxShTreeEvents_OnPopupHintEvent e) {
            if ((this.OnPopupHintEvent != null)) {
                this.OnPopupHintEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterAddItem(object sender, IPTxShTreeEvents_OnAfterAddItemEvent e) {
            if ((this.OnAfterAddItemEvent != null)) {
                this.OnAfterAddItemEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeAddItem(object sender, IPTxShTreeEvents_OnBeforeAddItemEvent e) {
            if ((this.OnBeforeAddItemEvent != null)) {
                this.OnBeforeAddItemEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnDblClick(object sender, System.EventArgs e) {
            if ((this.OnDblClickEvent != null)) {
                this.OnDblClickEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes only the handlers added through the OnClick event. Handlers on the inherited
        /// Click event are not run by this method.
        /// </summary>
        internal void RaiseOnOnClick(object sender, System.EventArgs e) {
            if ((this.OnClickEvent != null)) {
                this.OnClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseUp(object sender, IPTxShTreeEvents_OnMouseUpEvent e) {
            if ((this.OnMouseUpEvent != null)) {
                this.OnMouseUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseMove(object sender, IPTxShTreeEvents_OnMouseMoveEvent e) {
            if ((this.OnMouseMoveEvent != null)) {
                this.OnMouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseDown(object sender, IPTxShTreeEvents_OnMouseDownEvent e) {
            if ((this.OnMouseDownEvent != null)) {
                this.OnMouseDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyPress(object sender, IPTxShTreeEvents_OnKeyPressEvent e) {
            if ((this.OnKeyPressEvent != null)) {
                this.OnKeyPressEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyUp(object sender, IPTxShTreeEvents_OnKeyUpEvent e) {
            if ((this.OnKeyUpEvent != null)) {
                this.OnKeyUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnKeyDown(object sender, IPTxShTreeEvents_OnKeyDownEvent e) {
            if ((this.OnKeyDownEvent != null)) {
                this.OnKeyDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnDeleteNode(object sender, IPTxShTreeEvents_OnDeleteNodeEvent e) {
            if ((this.OnDeleteNodeEvent != null)) {
                this.OnDeleteNodeEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterExpand(object sender, IPTxShTreeEvents_OnAfterExpandEvent e) {
            if ((this.OnAfterExpandEvent != null)) {
                this.OnAfterExpandEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeExpand(object sender, IPTxShTreeEvents_OnBeforeExpandEvent e) {
            if ((this.OnBeforeExpandEvent != null)) {
                this.OnBeforeExpandEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterCollapse(object sender, IPTxShTreeEvents_OnAfterCollapseEvent e) {
            if ((this.OnAfterCollapseEvent != null)) {
                this.OnAfterCollapseEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnBeforeCollapse(object sender, IPTxShTreeEvents_OnBeforeCollapseEvent e) {
            if ((this.OnBeforeCollapseEvent != null)) {
                this.OnBeforeCollapseEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnAfterLabelEdit(object sender, IPTxShTreeEvents_OnAfterLabelEditEvent e) {
            if ((this.OnAfterLabelEditEvent != null)) {
                this.OnAfterLabelEditEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same null test and pass-through as every other RaiseOnOn method. If nothing subscribed
        /// to OnBeforeLabelEdit, the call returns without effect.
        /// </summary>
        internal void RaiseOnOnBeforeLabelEdit(object sender, IPTxShTreeEvents_OnBeforeLabelEditEvent e) {
            if ((this.OnBeforeLabelEditEvent != null)) {
                this.OnBeforeLabelEditEvent(sender, e);
            }
        }
    }
}
