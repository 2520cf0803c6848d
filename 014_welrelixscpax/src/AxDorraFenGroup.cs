/*
 * Wraps an ActiveX control for use as a Windows Forms control: the AxHost base creates the control
 * from the CLSID, AttachInterfaces then keeps its IPTxGroup interface in ocx, and CreateSink
 * connects an event multicaster to the control's IPTxGroupEvents connection point. Property and
 * method calls go through ocx, while the internal RaiseOn methods invoke whatever handlers were
 * attached through the public events. DetachSink disconnects the connection point through the
 * stored cookie.
 */
namespace welrelix.scpax {
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using welrelix.scpax.interop;
    
    /// <summary>
    /// Hosts the panel control, which draws a frame and passes on its clicks.
    /// </summary>
    [AxHost.ClsidAttribute("{c8e24c06-e2ca-11d1-81a0-000021559381}")]
    [ToolboxItemAttribute(true)]
    [DesignTimeVisibleAttribute(true)]
    [DefaultEventAttribute("OnClick")]
    public class AxDorraFenGroup : AxHost {
        
        /// <summary>
        /// Stays null until AttachInterfaces succeeds; FrameStyle and AboutBox throw
        /// InvalidActiveXStateException while it is null, whereas BackColor falls back to the base
        /// value.
        /// </summary>
        private welrelix.scpax.interop.IPTxGroup ocx = null;
        /// <summary>
        /// Given this control when it is created, and registered with the control's connection
        /// point as the sink for IPTxGroupEvents.
        /// </summary>
        private AxDorraFenGroupEventMulticaster eventMulticaster;
        /// <summary>
        /// Set by CreateSink and used by DetachSink to disconnect the sink; it is null if
        /// CreateSink failed before the connection was made.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the public events; each is null while no handler is attached.
        /// </summary>
        private EventHandler OnClickEvent;
        private EventHandler OnDblClickEvent;
        private IPTxGroupEvents_OnMouseDownEventHandler OnMouseDownEvent;
        private IPTxGroupEvents_OnMouseMoveEventHandler OnMouseMoveEvent;
        private IPTxGroupEvents_OnMouseUpEventHandler OnMouseUpEvent;
        
        public AxDorraFenGroup() : 
                base("c8e24c06-e2ca-11d1-81a0-000021559381") {
            // Registers AboutBox with the AxHost base, so the base can show the control's own
            // about box on request.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        [ComAliasName("System.UInt32")]
        [DispId(-501)]
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Color BackColor {
            // The value is read from the control only when ocx is attached and PropsValid is true;
            // otherwise the base property's value is returned.
            get {
                if (((this.ocx != null) 
                            && this.PropsValid())) {
                    return GetColorFromOleColor(this.ocx.BackColor);
                }
                return base.BackColor;
            }
            set {
                // The base value is set first, so it still holds the colour while the control is
                // not attached; it is also what the getter returns then.
                base.BackColor = value;
                if ((this.ocx != null)) {
                    this.ocx.BackColor = GetOleColorFromColor(value);
                }
            }
        }
        
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual welrelix.scpax.interop.TPTxFrameStyle FrameStyle {
            get {
                // Unlike BackColor, this property has no fallback and fails when the control is
                // not attached.
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FrameStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FrameStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FrameStyle = value;
            }
        }
        
        public event EventHandler OnClick {
            // Synchronized on an instance accessor locks this object, so concurrent add and remove
            // calls cannot lose one another's changes to the delegate field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnClickEvent = ((EventHandler)(System.Delegate.Combine(this.OnClickEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnClickEvent = ((EventHandler)(System.Delegate.Remove(this.OnClickEvent, value)));
            }
        }
        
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
        
        public event IPTxGroupEvents_OnMouseDownEventHandler OnMouseDown {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseDownEvent = ((IPTxGroupEvents_OnMouseDownEventHandler)(System.Delegate.Combine(this.OnMouseDownEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseDownEvent = ((IPTxGroupEvents_OnMouseDownEventHandler)(System.Delegate.Remove(this.OnMouseDownEvent, value)));
            }
        }
        
        public event IPTxGroupEvents_OnMouseMoveEventHandler OnMouseMove {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseMoveEvent = ((IPTxGroupEvents_OnMouseMoveEventHandler)(System.Delegate.Combine(this.OnMouseMoveEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseMoveEvent = ((IPTxGroupEvents_OnMouseMoveEventHandler)(System.Delegate.Remove(this.OnMouseMoveEvent, value)));
            }
        }
        
        public event IPTxGroupEvents_OnMouseUpEventHandler OnMouseUp {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                this.OnMouseUpEvent = ((IPTxGroupEvents_OnMouseUpEventHandler)(System.Delegate.Combine(this.OnMouseUpEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                this.OnMouseUpEvent = ((IPTxGroupEvents_OnMouseUpEventHandler)(System.Delegate.Remove(this.OnMouseUpEvent, value)));
            }
        }
        
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// Any exception is swallowed, so if the connection cannot be made the control still works,
        /// but none of its events arrive.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxDorraFenGroupEventMulticaster(this);
                // Uses ocx, so AttachInterfaces must already have set it.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(welrelix.scpax.interop.IPTxGroupEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// If cookie was never set, the resulting exception is caught here.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        protected override void AttachInterfaces() {
            try {
                // If the cast fails the exception is swallowed and ocx stays null, which later
                // shows up as InvalidActiveXStateException from FrameStyle or AboutBox.
                this.ocx = ((welrelix.scpax.interop.IPTxGroup)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Internal entry point that forwards sender and arguments unchanged to the OnClick
        /// handlers, and does nothing when none are attached.
        /// </summary>
        internal void RaiseOnOnClick(object sender, System.EventArgs e) {
            if ((this.OnClickEvent != null)) {
                this.OnClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnDblClick(object sender, System.EventArgs e) {
            if ((this.OnDblClickEvent != null)) {
                this.OnDblClickEvent(sender, e);
            }
        }
        
        /// <summary>
        /// The mouse-down, mouse-move and mouse-up variants pass on the event-specific argument
        /// objects of the interop types unchanged, and each does nothing when no handler is
        /// attached.
        /// </summary>
        internal void RaiseOnOnMouseDown(object sender, IPTxGroupEvents_OnMouseDownEvent e) {
            if ((this.OnMouseDownEvent != null)) {
                this.OnMouseDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseMove(object sender, IPTxGroupEvents_OnMouseMoveEvent e) {
            if ((this.OnMouseMoveEvent != null)) {
                this.OnMouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnMouseUp(object sender, IPTxGroupEvents_OnMouseUpEvent e) {
            if ((this.OnMouseUpEvent != null)) {
                this.OnMouseUpEvent(sender, e);
            }
        }
    }
}
