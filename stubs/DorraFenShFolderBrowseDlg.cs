// Stand-in for the folder browser (coclass DorraFenShFolderBrowseDlg), which is part of the
// product's own COM DLL and can't be had here: Show opens a modal dialog with a folder tree (the
// tree stand-in) at SelectedFolder, OK and Cancel, raising OnFormShow before it shows,
// OnSelectionChanged as the user selects folders and OnFormClose after it closes.
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    /// <summary>
    /// Show builds a fresh form on each call, with a DorraFenShTree, OK and Cancel, raises
    /// OnFormShow and shows the form modally. The tree is pointed at SelectedFolder, and
    /// OnSelectionChanged is hooked, only in Load, so that first selection raises no event. The
    /// node selected at FormClosing is the one taken. Only OK with a node that has a shell item
    /// updates SelectedFolder, in place on the same object, and OnFormClose fires either way.
    /// </summary>
    [Guid("C8E24C0B-E2CA-11D1-81A0-000021559381")]
    public class DorraFenShFolderBrowseDlg : welrelix.scpax.interop.DorraFenShFolderBrowseDlg
    {
        private readonly ShellFolder selectedFolder = new ShellFolder(Shell.Desktop, null);
        private IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler formShow;
        private IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler formClose;
        private IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler selectionChanged;

        public IPTxShFolder SelectedFolder
        {
            get { return selectedFolder; }
            set { selectedFolder.Item = Shell.FromIdList(value.IdList); }
        }

        /// <summary>True on OK, with SelectedFolder set to the chosen folder; false on Cancel.</summary>
        public bool Show()
        {
            using (var form = new Form { Text = "Browse for Folder", FormBorderStyle = FormBorderStyle.FixedDialog, ClientSize = new Size(300, 360), StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false, ShowInTaskbar = false })
            {
                var tree = new DorraFenShTree { Location = new Point(10, 10), Size = new Size(280, 305) };
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(130, 325) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(215, 325) };
                form.Controls.AddRange(new Control[] { tree, ok, cancel });
                form.AcceptButton = ok;
                form.CancelButton = cancel;
                ShTreeNode chosen = null;
                // Mono's TreeView keeps no selection made before its window exists, nor after it goes.
                form.Load += (s, e) =>
                {
                    tree.SelectFolder(selectedFolder.Item);
                    tree.AfterSelect += (s2, e2) => selectionChanged?.Invoke();
                };
                form.FormClosing += (s, e) => chosen = tree.SelectedNode as ShTreeNode;
                formShow?.Invoke();
                bool picked = form.ShowDialog() == DialogResult.OK && chosen?.Item != null;
                if (picked) selectedFolder.Item = chosen.Item;
                formClose?.Invoke();
                return picked;
            }
        }

        public void AboutBox() { throw new NotSupportedException(); }
        public int FormWindowState { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public string Title { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool OkEnabled { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public string StatusText { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public string SelectedPathName { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public IPTxShFolder BaseFolder { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int hWnd { get { throw new NotSupportedException(); } }
        public bool CreateDeleteButtons { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ContextMenus { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ReadOnly { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool IncludeNonFolders { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool OleDrag { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool OleDrop { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool CreateFolderIcon { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool DeleteFolderIcon { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool VirtualFolders { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ShowHidden { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int OwnerHWND { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public stdole.StdFont FormFont { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool Executing { get { throw new NotSupportedException(); } }
        public int FormWidth { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormHeight { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormLeft { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormTop { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }

        event IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler IPTxShFolderBrowseDlgEvents_Event.OnFormShow { add { formShow += value; } remove { formShow -= value; } }
        event IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler IPTxShFolderBrowseDlgEvents_Event.OnFormClose { add { formClose += value; } remove { formClose -= value; } }
        event IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler IPTxShFolderBrowseDlgEvents_Event.OnSelectionChanged { add { selectionChanged += value; } remove { selectionChanged -= value; } }
    }
}
