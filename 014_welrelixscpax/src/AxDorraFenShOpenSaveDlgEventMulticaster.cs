/*
 * Forwards the six callbacks of the interop open/save dialog events interface to the
 * AxDorraFenShOpenSaveDlg that owns this object. The callbacks carry no data of their own, so each
 * one creates a fresh empty EventArgs. It then calls the owner's matching raise method, passing
 * the owner rather than this relay as the sender. The methods are virtual, so a subclass can
 * override a single callback.
 */
using System;
using System.Drawing.Design;
using System.Windows.Forms;

namespace welrelix.scpax
{
    /// <summary>
   /// Event Multicaster Class for Interop Control DorraFenShOpenSaveDlg
    /// </summary>
    public class AxDorraFenShOpenSaveDlgEventMulticaster : welrelix.scpax.interop.IPTxShOpenSaveDlgEvents
    {
        /// <summary>
        /// The owner is supplied at construction, and every callback dereferences it, so it must
        /// not be null.
        /// </summary>
        private AxDorraFenShOpenSaveDlg parent;

        public AxDorraFenShOpenSaveDlgEventMulticaster(AxDorraFenShOpenSaveDlg parent)
        {
            this.parent = parent;
        }
    
        #region IPTxShOpenSaveDlgEvents Members

        public virtual void OnHelp()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnHelp(parent, e);
        }

        public virtual void OnTypeChanged()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnTypeChanged(parent, e);
        }

        public virtual void OnSelectionChanged()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnSelectionChanged(parent, e);
        }

        public virtual void OnFolderChanged()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnFolderChanged(parent, e);
        }

        public virtual void OnFormClose()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnFormClose(parent, e);
        }

        public virtual void OnFormShow()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnFormShow(parent, e);
        }

        #endregion
    }
}
