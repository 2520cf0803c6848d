/*
 * Wraps a COM object in a Windows Forms component: the AxHost base creates the object from the
 * CLSID passed to the constructor and then calls AttachInterfaces, which keeps it as the interop
 * interface. Each of the three public methods forwards to that interface, so they can only be used
 * once the object exists.
 */
namespace welrelix.scpax {
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using welrelix.scpax.interop;
    
    /// <summary>
    /// Hosts the shell utilities object, which has no window and raises no events.
    /// </summary>
    [AxHost.ClsidAttribute("{c8e24c0c-e2ca-11d1-81a0-000021559381}")]
    [ToolboxItemAttribute(true)]
    [DesignTimeVisibleAttribute(true)]
    public class AxDorraFenShUtils : AxHost {
        
        private welrelix.scpax.interop.IPTxShUtils ocx = null;
        
        public AxDorraFenShUtils() : 
                base("c8e24c0c-e2ca-11d1-81a0-000021559381") {
            // Hands AboutBox to the base class, so an about-box request made through the base also
            // goes through the null check below.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        public virtual int GetImageIndexForExtension(string aExtension, bool aOpenImage) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetImageIndexForExtension", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetImageIndexForExtension(aExtension, aOpenImage);
        }
        
        public virtual bool CSIDLEqualsIdList(int aIdList, welrelix.scpax.interop.TPTxCSIDL aCSIDL) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CSIDLEqualsIdList", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CSIDLEqualsIdList(aIdList, aCSIDL);
        }
        
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        protected override void AttachInterfaces() {
            try {
                // If the object does not implement the interface, the exception is swallowed and
                // ocx stays null, so each method then throws InvalidActiveXStateException rather
                // than a null reference error.
                this.ocx = ((welrelix.scpax.interop.IPTxShUtils)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
    }
}
