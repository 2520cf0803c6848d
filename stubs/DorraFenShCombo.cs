// Stand-in for the address combo (coclass DorraFenShCombo), which is part of the product's own
// COM DLL and can't be had here: a drop-down of the path from the Desktop to its folder, with the
// Desktop's children listed too. Linked to a tree, it shows the tree's folder and a pick moves
// the tree.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    /// <summary>
    /// A drop-down list of ComboItem entries that Fill rebuilds from the current folder. The
    /// Desktop goes at level 0 and each Desktop child at level 1. Under the child equal to the
    /// second entry of the folder's ancestor path, the path's later entries go at levels 2 and up,
    /// each indented three spaces per level. OnBeforeAddItem can refuse any entry: a refused
    /// Desktop leaves the list empty, and a refused path entry stops the deeper ones. Fill runs
    /// when the handle is created, on Refresh and whenever ShowFolder sets the folder. A committed
    /// pick goes to the linked tree's SelectFolder, and the combo shows the folder itself only when
    /// no such tree is linked or that call gives false.
    /// </summary>
    [Guid("C8E24C09-E2CA-11D1-81A0-000021559381")]
    public class DorraFenShCombo : ComboBox, welrelix.scpax.interop.DorraFenShCombo
    {
        private ShellItem folder = Shell.Desktop;
        private welrelix.scpax.interop.DorraFenShTree tree;
        private IPTxShComboEvents_OnBeforeAddItemEventHandler beforeAddItem;
        private IPTxShComboEvents_OnAfterSelChangeEventHandler afterSelChange;

        public DorraFenShCombo()
        {
            DropDownStyle = ComboBoxStyle.DropDownList;
            // Its own colours and font, so that it never asks the host, whose come from here.
            BackColor = SystemColors.Window;
            ForeColor = SystemColors.WindowText;
            Font = Control.DefaultFont;
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            Fill();
        }

        /// <summary>Shows a folder: the Desktop, its children, and the path down to the folder under them.</summary>
        internal void ShowFolder(ShellItem shown)
        {
            folder = shown;
            Fill();
        }

        private void Fill()
        {
            var path = new List<ShellItem>();
            for (ShellItem item = folder; item != null; item = item.Parent) path.Insert(0, item);
            BeginUpdate();
            Items.Clear();
            if (Add(Shell.Desktop, 0))
            {
                foreach (ShellItem child in Shell.Desktop.Children(true))
                {
                    if (!Add(child, 1) || path.Count < 2 || !path[1].Equals(child)) continue;
                    for (int level = 2; level < path.Count && Add(path[level], level); level++) { }
                }
            }
            // FindIndex gives -1 when the folder's own entry was refused, which leaves nothing
            // selected.
            SelectedIndex = Items.Cast<ComboItem>().ToList().FindIndex(i => i.Item.Equals(folder));
            EndUpdate();
        }

        private bool Add(ShellItem item, int level)
        {
            var comboItem = new ComboItem(item, level);
            bool allowAdd = true;
            beforeAddItem?.Invoke(comboItem, ref allowAdd);
            if (allowAdd) Items.Add(comboItem);
            return allowAdd;
        }

        protected override void OnSelectionChangeCommitted(EventArgs e)
        {
            base.OnSelectionChangeCommitted(e);
            if (!(SelectedItem is ComboItem picked)) return;
            if (!(tree is DorraFenShTree linked && linked.SelectFolder(picked.Item))) ShowFolder(picked.Item);
            afterSelChange?.Invoke();
        }

        public welrelix.scpax.interop.DorraFenShTree ShTree
        {
            get { return tree; }
            set
            {
                tree = value;
                if (!(tree is DorraFenShTree linked)) return;
                linked.Combo = this;
                if (linked.SelectedNode is ShTreeNode node && node.Item != null) ShowFolder(node.Item);
            }
        }

        void IPTxShCombo.Refresh() => Fill();

        IPTxShComboItems IPTxShCombo.Items() => new ComboItems(this);

        IPTxShComboItem IPTxShCombo.SelectedItem => SelectedItem as ComboItem;

        public IPTxShFolder SelectedFolder { get => new ShellFolder(folder, ShowFolder); set => ShowFolder(Shell.FromIdList(value.IdList)); }

        public void AboutBox() { throw new NotSupportedException(); }
        public void Synchronize(bool aApplyToGroup) { throw new NotSupportedException(); }
        public void GoUp(int aLevels) { throw new NotSupportedException(); }
        uint IPTxShCombo.BackColor { get => OleColor.FromColor(BackColor); set => BackColor = OleColor.ToColor(value); }
        uint IPTxShCombo.ForeColor { get => OleColor.FromColor(ForeColor); set => ForeColor = OleColor.ToColor(value); }
        stdole.StdFont IPTxShCombo.Font { get => new OleFont(Font); set => Font = OleFont.ToFont(value); }
        public int hWnd => throw new NotSupportedException();
        public int DropDownLines { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public float IndentSize { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public welrelix.scpax.interop.DorraFenShList ShList { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public object _IUnk => throw new NotSupportedException();
        public bool VirtualFolders { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool IncludeNonFolders { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool AutoDropDownLines { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public object _ObjectDefault => throw new NotSupportedException();

        event IPTxShComboEvents_OnBeforeAddItemEventHandler IPTxShComboEvents_Event.OnBeforeAddItem { add { beforeAddItem += value; } remove { beforeAddItem -= value; } }
        event IPTxShComboEvents_OnAfterSelChangeEventHandler IPTxShComboEvents_Event.OnAfterSelChange { add { afterSelChange += value; } remove { afterSelChange -= value; } }
        // The events below are never raised by this stand-in, so their handlers are not kept.
        event IPTxShComboEvents_OnClickEventHandler IPTxShComboEvents_Event.OnClick { add { } remove { } }
        event IPTxShComboEvents_OnDblClickEventHandler IPTxShComboEvents_Event.OnDblClick { add { } remove { } }
        event IPTxShComboEvents_OnKeyDownEventHandler IPTxShComboEvents_Event.OnKeyDown { add { } remove { } }
        event IPTxShComboEvents_OnKeyUpEventHandler IPTxShComboEvents_Event.OnKeyUp { add { } remove { } }
        event IPTxShComboEvents_OnKeyPressEventHandler IPTxShComboEvents_Event.OnKeyPress { add { } remove { } }
        event IPTxShComboEvents_OnMouseDownEventHandler IPTxShComboEvents_Event.OnMouseDown { add { } remove { } }
        event IPTxShComboEvents_OnMouseMoveEventHandler IPTxShComboEvents_Event.OnMouseMove { add { } remove { } }
        event IPTxShComboEvents_OnMouseUpEventHandler IPTxShComboEvents_Event.OnMouseUp { add { } remove { } }
        event IPTxShComboEvents_OnDeleteItemEventHandler IPTxShComboEvents_Event.OnDeleteItem { add { } remove { } }
        event IPTxShComboEvents_OnCloseUpEventHandler IPTxShComboEvents_Event.OnCloseUp { add { } remove { } }
        event IPTxShComboEvents_OnSelEndOkEventHandler IPTxShComboEvents_Event.OnSelEndOk { add { } remove { } }
        event IPTxShComboEvents_OnSelEndCancelEventHandler IPTxShComboEvents_Event.OnSelEndCancel { add { } remove { } }

        /// <summary>One entry: a folder at its indent level.</summary>
        private sealed class ComboItem : IPTxShComboItem
        {
            public ComboItem(ShellItem item, int level)
            {
                Item = item;
                Level = level;
            }

            public ShellItem Item { get; }
            public int Level { get; }
            public string PathName => Item.PathName;
            public string DisplayName => Item.DisplayName;
            public int AbsoluteIdList => Item.IdList;
            public bool IsFileSystem => Item.IsFileSystem;
            public bool IsFolder => Item.IsFolder;
            public object Tag { get; set; }
            public override string ToString() => new string(' ', 3 * Level) + DisplayName;

            public object _ObjectDefault => throw new NotSupportedException();
            public int Image { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
            public int OverlayIndex { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
            public bool IsCustom => throw new NotSupportedException();
            public int Attributes => throw new NotSupportedException();
            public int Size => throw new NotSupportedException();
            public long Size64 => throw new NotSupportedException();
            public bool IsFileSystemAncestor => throw new NotSupportedException();
            public bool IsFile => throw new NotSupportedException();
        }

        private sealed class ComboItems : IPTxShComboItems
        {
            private readonly DorraFenShCombo combo;

            public ComboItems(DorraFenShCombo combo)
            {
                this.combo = combo;
            }

            IPTxShComboItem IPTxShComboItems.this[int aIndex] => (IPTxShComboItem)combo.Items[aIndex];
            IPTxShComboItem IPTxShComboItems.get_Item(int Index) => (IPTxShComboItem)combo.Items[Index];
            public int Count => combo.Items.Count;
            public void Clear() => combo.Items.Clear();
            public IEnumerator GetEnumerator() => combo.Items.GetEnumerator();
        }
    }
}
