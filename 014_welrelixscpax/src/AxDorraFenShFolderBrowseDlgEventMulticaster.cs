/*
 * Relays the three callbacks of the interop folder-browse events interface to the
 * AxDorraFenShFolderBrowseDlg that owns this object. Each callback builds an empty EventArgs and
 * hands it to the owner's matching raise method, with the owner as sender. No state is kept beyond
 * the owner reference set at construction.
 */
using System;
using System.Drawing.Design;
using System.Windows.Forms;

namespace welrelix.scpax
{
    /// <summary>
   /// Event Multicaster Class for Interop Control DorraFenShFolderBrowseDlg
    /// </summary>
    public class AxDorraFenShFolderBrowseDlgEventMulticaster : welrelix.scpax.interop.IPTxShFolderBrowseDlgEvents
    {
        /// <summary>
        /// Set once by the constructor and never checked for null, so a null owner fails on the
        /// first callback.
        /// </summary>
        private AxDorraFenShFolderBrowseDlg parent;

        public AxDorraFenShFolderBrowseDlgEventMulticaster(AxDorraFenShFolderBrowseDlg parent)
        {
            this.parent = parent;
        }
    
        #region IPTxShFolderBrowseDlgEvents Members

        public virtual void OnSelectionChanged()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnSelectionChanged(parent, e);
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
