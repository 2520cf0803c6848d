// Stand-in for the shell tree control (coclass DorraFenShTree), which is part of the product's own
// COM DLL and can't be had here: a TreeView of the shell namespace (stubs/Shell.cs) from its base
// folder, folders only, each node filled the first time it expands. Programs may add custom nodes
// anywhere; a right-click on a folder shows the shell context menu.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    /// <summary>
    /// The tree here is a WinForms TreeView that shows only folders of the shell namespace. Several
    /// interface members and most events do nothing or throw NotSupportedException. A program can
    /// rely only on the members with bodies: filling, selection, AddCustomNode, CreateNewFolder,
    /// the links to a list and a combo, and the add-item, fill, selection-change, popup-hint and
    /// shell-menu events.
    /// </summary>
    [Guid("C8E24C07-E2CA-11D1-81A0-000021559381")]
    public class DorraFenShTree : TreeView, welrelix.scpax.interop.DorraFenShTree
    {
        private readonly ShellFolder baseFolder;
        private IPTxShTreeEvents_OnBeforeAddItemEventHandler beforeAddItem;
        private IPTxShTreeEvents_OnAfterAddItemEventHandler afterAddItem;
        private IPTxShTreeEvents_OnBeforeFillEventHandler beforeFill;
        private IPTxShTreeEvents_OnAfterFillEventHandler afterFill;
        private IPTxShTreeEvents_OnAfterSelChangeEventHandler afterSelChange;
        private IPTxShTreeEvents_OnPopupHintEventHandler popupHint;
        private IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler beforeShellMenuPopup;
        private IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler afterShellMenuSelection;

        public DorraFenShTree()
        {
            ImageList = Shell.SmallImages;
            HideSelection = false;
            baseFolder = new ShellFolder(Shell.Desktop, item => { if (AutoFill) Fill(); });
            Shell.Changed += OnShellChanged;
            Fill();
        }

        /// <summary>The tree fills itself when its base folder changes and follows verbs that change the file system.</summary>
        public bool AutoFill { get; set; } = true;

        public bool Checkboxes
        {
            get { return CheckBoxes; }
            set { CheckBoxes = value; }
        }

        private welrelix.scpax.interop.DorraFenShList list;

        /// <summary>The linked list: it follows the tree's selected folder, and the tree follows a folder opened in it.</summary>
        public welrelix.scpax.interop.DorraFenShList ShList
        {
            get { return list; }
            set
            {
                list = value;
                if (!(list is DorraFenShList linked)) return;
                linked.Tree = this;
                SelectFolder(((ShellFolder)linked.Folder).Item);
            }
        }

        /// <summary>The combo linked to this tree (its ShTree); it shows the tree's selected folder.</summary>
        internal DorraFenShCombo Combo { get; set; }

        public IPTxShFolder BaseFolder
        {
            get { return baseFolder; }
            set
            {
                baseFolder.Item = Shell.FromIdList(value.IdList);
                if (AutoFill) Fill();
            }
        }

        IPTxShTreeNodes IPTxShTree.Nodes => new ShTreeNodes(Nodes);

        IPTxShTreeNode IPTxShTree.SelectedNode => SelectedNode as ShTreeNode;

        void IPTxShTree.Refresh() => Fill();

        public IPTxShTreeNode AddCustomNode(IPTxShTreeNode aRelative, string aCaption, int aClosedImageIndex, int aOpenImageIndex, TPTxNodeAttachMode aAttachMode)
        {
            var relative = (ShTreeNode)aRelative;
            var node = new ShTreeNode(null) { Text = aCaption, ImageIndex = aClosedImageIndex, SelectedImageIndex = aOpenImageIndex };
            // With no relative node the tree's top level takes the node; Insert then adds it last.
            TreeNodeCollection siblings = relative?.Parent?.Nodes ?? Nodes;
            switch (aAttachMode)
            {
                case TPTxNodeAttachMode.ptnaAdd: siblings.Add(node); break;
                case TPTxNodeAttachMode.ptnaAddFirst: siblings.Insert(0, node); break;
                case TPTxNodeAttachMode.ptnaInsert: siblings.Insert(relative?.Index ?? siblings.Count, node); break;
                case TPTxNodeAttachMode.ptnaAddChild:
                case TPTxNodeAttachMode.ptnaAddChildFirst:
                    FillChildren(relative);
                    TreeNodeCollection children = relative?.Nodes ?? Nodes;
                    children.Insert(aAttachMode == TPTxNodeAttachMode.ptnaAddChild ? children.Count : 0, node);
                    break;
            }
            node.EnsureVisible();
            return node;
        }

        /// <summary>
        /// Selects the node of a folder, expanding the path to it from the base folder; false when
        /// the folder lies outside the base folder or its node was dropped.
        /// </summary>
        internal bool SelectFolder(ShellItem folder)
        {
            var path = new List<ShellItem>();
            for (ShellItem item = folder; !baseFolder.Item.Equals(item); item = item.Parent)
            {
                if (item == null) return false;
                path.Insert(0, item);
            }
            ShTreeNode node = Nodes.OfType<ShTreeNode>().FirstOrDefault(n => baseFolder.Item.Equals(n.Item));
            foreach (ShellItem item in path)
            {
                if (node == null) return false;
                FillChildren(node);
                node = node.Nodes.OfType<ShTreeNode>().FirstOrDefault(n => item.Equals(n.Item));
            }
            if (node == null) return false;
            node.EnsureVisible();
            SelectedNode = node;
            return true;
        }

        /// <summary>Fills the tree afresh: the base folder's node, expanded; the linked list's folder, where it has a node, or else the base folder is selected.</summary>
        private void Fill()
        {
            beforeFill?.Invoke();
            BeginUpdate();
            Nodes.Clear();
            ShTreeNode top = Add(Nodes, 0, baseFolder.Item);
            top?.Expand();
            EndUpdate();
            if (!(list is DorraFenShList linked && SelectFolder(((ShellFolder)linked.Folder).Item))) SelectedNode = top;
            afterFill?.Invoke();
        }

        /// <summary>Adds a folder's node unless OnBeforeAddItem cancels it; until it expands, a folder with subfolders holds a placeholder.</summary>
        private ShTreeNode Add(TreeNodeCollection nodes, int index, ShellItem item)
        {
            var node = new ShTreeNode(item);
            bool cancel = false;
            beforeAddItem?.Invoke(node, out cancel);
            if (cancel) return null;
            if (item.Children(true).Any()) node.Nodes.Add(new TreeNode());
            nodes.Insert(index, node);
            afterAddItem?.Invoke(node);
            return node;
        }

        /// <summary>Puts a folder node's subfolders in place of its placeholder, once.</summary>
        private void FillChildren(ShTreeNode node)
        {
            if (node?.Item == null || node.Filled) return;
            node.Filled = true;
            node.Nodes.Clear();
            foreach (ShellItem child in node.Item.Children(true))
                Add(node.Nodes, node.Nodes.Count, child);
        }

        /// <summary>After a verb has changed the file system: drops the nodes of folders that are gone, adds new subfolders to filled nodes.</summary>
        private void OnShellChanged()
        {
            if (AutoFill) Follow(Nodes);
        }

        private void Follow(TreeNodeCollection nodes)
        {
            foreach (ShTreeNode node in nodes.OfType<ShTreeNode>().Where(n => n.Item != null).ToList())
            {
                if (node.Item.IsFileSystem && !Directory.Exists(node.Item.Key))
                {
                    node.Remove();
                    continue;
                }
                if (!node.Filled) continue;
                List<ShellItem> shown = node.Nodes.OfType<ShTreeNode>().Select(n => n.Item).ToList();
                List<ShellItem> children = node.Item.Children(true).ToList();
                for (int i = 0; i < children.Count; i++)
                    if (!shown.Contains(children[i])) Add(node.Nodes, Math.Min(i, node.Nodes.Count), children[i]);
                Follow(node.Nodes);
            }
        }

        protected override void OnBeforeExpand(TreeViewCancelEventArgs e)
        {
            base.OnBeforeExpand(e);
            if (!e.Cancel) FillChildren(e.Node as ShTreeNode);
        }

        protected override void OnAfterSelect(TreeViewEventArgs e)
        {
            base.OnAfterSelect(e);
            if (!(e.Node is ShTreeNode node)) return;
            if (node.Item != null)
            {
                Combo?.ShowFolder(node.Item);
                if (list is DorraFenShList linked && !node.Item.Equals(((ShellFolder)linked.Folder).Item)) linked.Browse(node.Item);
            }
            afterSelChange?.Invoke(node);
        }

        /// <summary>Makes "New Folder" (or "New Folder (2)" …) in the selected folder, selects its node and, with aEditName, starts editing its name.</summary>
        public bool CreateNewFolder(bool aEditName)
        {
            if (!(SelectedNode is ShTreeNode parent) || parent.Item == null || !parent.Item.IsFileSystem) return false;
            var folder = new ShellItem(Shell.CreateNewFolder(parent.Item));
            if (parent.Filled) Add(parent.Nodes, parent.Item.Children(true).ToList().IndexOf(folder), folder);
            else FillChildren(parent);
            parent.Expand();
            ShTreeNode node = parent.Nodes.OfType<ShTreeNode>().FirstOrDefault(n => folder.Equals(n.Item));
            if (node == null) return false;
            SelectedNode = node;
            if (!aEditName) return true;
            LabelEdit = true;
            node.BeginEdit();
            return true;
        }

        /// <summary>A finished edit renames the folder; a name that is empty or taken keeps the old one.</summary>
        protected override void OnAfterLabelEdit(NodeLabelEditEventArgs e)
        {
            base.OnAfterLabelEdit(e);
            LabelEdit = false;
            if (e.Label == null || !(e.Node is ShTreeNode node) || node.Item == null) return;
            ShellItem renamed = Shell.Rename(node.Item, e.Label);
            if (renamed == null)
            {
                e.CancelEdit = true;
                return;
            }
            node.Item = renamed;
            if (node == SelectedNode) OnAfterSelect(new TreeViewEventArgs(node));
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Right && GetNodeAt(e.Location) is ShTreeNode node && node.Item != null)
                ShowShellMenu(node, e.Location);
        }

        /// <summary>The shell context menu of a folder: the program may change or cancel it first; a pick runs its verb unless the program cancels that.</summary>
        private void ShowShellMenu(ShTreeNode node, Point at)
        {
            var menu = new ShellContextMenu();
            bool cancel = false;
            beforeShellMenuPopup?.Invoke(menu, node, ShellContextMenu.FirstCustomId, ref cancel);
            if (cancel) return;
            menu.Popup(this, at, hint => popupHint?.Invoke(hint), id =>
            {
                bool cancelDefault = false;
                afterShellMenuSelection?.Invoke(node, id, ref cancelDefault);
                string verb = ShellContextMenu.VerbOf(id);
                if (!cancelDefault && verb != null) ((IPTxShTreeNode)node).DoCommand(verb);
            });
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Shell.Changed -= OnShellChanged;
            base.Dispose(disposing);
        }

        /// <summary>
        /// GoUp, HitTest, HitTestInfo, the three AddCustom shortcuts, Synchronize and AboutBox
        /// throw NotSupportedException in this stub; only AddCustomNode places custom nodes.
        /// </summary>
        public void AboutBox() { throw new NotSupportedException(); }
        public void GoUp(int aLevels) { throw new NotSupportedException(); }
        public IPTxShTreeNode HitTest(float x, float y) { throw new NotSupportedException(); }
        public IPTxShHitTestInfo HitTestInfo(float x, float y) { throw new NotSupportedException(); }
        public IPTxShTreeNode AddCustomFirstNode(IPTxShTreeNode aSiblingNode, string aCaption, int aClosedImageIndex, int aOpenImageIndex) { throw new NotSupportedException(); }
        public IPTxShTreeNode AddCustomChildNode(IPTxShTreeNode aParentNode, string aCaption, int aClosedImageIndex, int aOpenImageIndex) { throw new NotSupportedException(); }
        public IPTxShTreeNode AddCustomChildFirstNode(IPTxShTreeNode aParentNode, string aCaption, int aClosedImageIndex, int aOpenImageIndex) { throw new NotSupportedException(); }
        public void Synchronize(bool aApplyToGroup) { throw new NotSupportedException(); }

        event IPTxShTreeEvents_OnBeforeAddItemEventHandler IPTxShTreeEvents_Event.OnBeforeAddItem { add { beforeAddItem += value; } remove { beforeAddItem -= value; } }
        event IPTxShTreeEvents_OnAfterAddItemEventHandler IPTxShTreeEvents_Event.OnAfterAddItem { add { afterAddItem += value; } remove { afterAddItem -= value; } }
        event IPTxShTreeEvents_OnBeforeFillEventHandler IPTxShTreeEvents_Event.OnBeforeFill { add { beforeFill += value; } remove { beforeFill -= value; } }
        event IPTxShTreeEvents_OnAfterFillEventHandler IPTxShTreeEvents_Event.OnAfterFill { add { afterFill += value; } remove { afterFill -= value; } }
        event IPTxShTreeEvents_OnAfterSelChangeEventHandler IPTxShTreeEvents_Event.OnAfterSelChange { add { afterSelChange += value; } remove { afterSelChange -= value; } }
        event IPTxShTreeEvents_OnPopupHintEventHandler IPTxShTreeEvents_Event.OnPopupHint { add { popupHint += value; } remove { popupHint -= value; } }
        event IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler IPTxShTreeEvents_Event.OnBeforeShellMenuPopup { add { beforeShellMenuPopup += value; } remove { beforeShellMenuPopup -= value; } }
        event IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler IPTxShTreeEvents_Event.OnAfterShellMenuSelection { add { afterShellMenuSelection += value; } remove { afterShellMenuSelection -= value; } }
        // No program here handles the tree's other events: never raised.
        event IPTxShTreeEvents_OnBeforeLabelEditEventHandler IPTxShTreeEvents_Event.OnBeforeLabelEdit { add { } remove { } }
        event IPTxShTreeEvents_OnAfterLabelEditEventHandler IPTxShTreeEvents_Event.OnAfterLabelEdit { add { } remove { } }
        event IPTxShTreeEvents_OnBeforeCollapseEventHandler IPTxShTreeEvents_Event.OnBeforeCollapse { add { } remove { } }
        event IPTxShTreeEvents_OnAfterCollapseEventHandler IPTxShTreeEvents_Event.OnAfterCollapse { add { } remove { } }
        event IPTxShTreeEvents_OnBeforeExpandEventHandler IPTxShTreeEvents_Event.OnBeforeExpand { add { } remove { } }
        event IPTxShTreeEvents_OnAfterExpandEventHandler IPTxShTreeEvents_Event.OnAfterExpand { add { } remove { } }
        event IPTxShTreeEvents_OnDeleteNodeEventHandler IPTxShTreeEvents_Event.OnDeleteNode { add { } remove { } }
        event IPTxShTreeEvents_OnKeyDownEventHandler IPTxShTreeEvents_Event.OnKeyDown { add { } remove { } }
        event IPTxShTreeEvents_OnKeyUpEventHandler IPTxShTreeEvents_Event.OnKeyUp { add { } remove { } }
        event IPTxShTreeEvents_OnKeyPressEventHandler IPTxShTreeEvents_Event.OnKeyPress { add { } remove { } }
        event IPTxShTreeEvents_OnMouseDownEventHandler IPTxShTreeEvents_Event.OnMouseDown { add { } remove { } }
        event IPTxShTreeEvents_OnMouseMoveEventHandler IPTxShTreeEvents_Event.OnMouseMove { add { } remove { } }
        event IPTxShTreeEvents_OnMouseUpEventHandler IPTxShTreeEvents_Event.OnMouseUp { add { } remove { } }
        event IPTxShTreeEvents_OnClickEventHandler IPTxShTreeEvents_Event.OnClick { add { } remove { } }
        event IPTxShTreeEvents_OnDblClickEventHandler IPTxShTreeEvents_Event.OnDblClick { add { } remove { } }
        event IPTxShTreeEvents_OnBeforeSelChangeEventHandler IPTxShTreeEvents_Event.OnBeforeSelChange { add { } remove { } }
        event IPTxShTreeEvents_OnNodeContextMenuEventHandler IPTxShTreeEvents_Event.OnNodeContextMenu { add { } remove { } }
        event IPTxShTreeEvents_OnOleDragOverEventHandler IPTxShTreeEvents_Event.OnOleDragOver { add { } remove { } }
        event IPTxShTreeEvents_OnOleDragDropEventHandler IPTxShTreeEvents_Event.OnOleDragDrop { add { } remove { } }
        event IPTxShTreeEvents_OnOleStartDragEventHandler IPTxShTreeEvents_Event.OnOleStartDrag { add { } remove { } }
        event IPTxShTreeEvents_OnOleGiveFeedbackEventHandler IPTxShTreeEvents_Event.OnOleGiveFeedback { add { } remove { } }
        event IPTxShTreeEvents_OnOleCompleteDragEventHandler IPTxShTreeEvents_Event.OnOleCompleteDrag { add { } remove { } }
        event IPTxShTreeEvents_OnAfterCheckEventHandler IPTxShTreeEvents_Event.OnAfterCheck { add { } remove { } }
    }

    /// <summary>A node of the tree (IPTxShTreeNode): a folder of the shell namespace, or a program's custom node with no folder.</summary>
    internal sealed class ShTreeNode : TreeNode, IPTxShTreeNode
    {
        public ShTreeNode(ShellItem item)
        {
            Item = item;
            if (item == null) return;
            Text = item.DisplayName;
            ImageIndex = Shell.ImageIndex(item, false);
            SelectedImageIndex = Shell.ImageIndex(item, true);
        }

        /// <summary>The folder, or null for a custom node.</summary>
        public ShellItem Item { get; set; }

        /// <summary>Whether the subfolders have taken the placeholder's place.</summary>
        public bool Filled { get; set; }

        public string DisplayName => Item?.DisplayName ?? Text;

        public string PathName => Item?.PathName ?? "";

        public int AbsoluteIdList => Item?.IdList ?? throw new NotSupportedException("A custom node has no IdList.");

        public bool Bold
        {
            get { return NodeFont != null && NodeFont.Bold; }
            set { NodeFont = value ? new Font(TreeView?.Font ?? Control.DefaultFont, FontStyle.Bold) : null; }
        }

        /// <summary>Runs a verb on the folder: open selects and expands its node, the others go to the shell.</summary>
        public void DoCommand(string aCmd)
        {
            if (aCmd.ToLowerInvariant() != "open")
            {
                Shell.DoCommand(aCmd, new[] { Item }, TreeView);
                return;
            }
            TreeView.SelectedNode = this;
            Expand();
        }

        /// <summary>
        /// Apart from DisplayName, PathName, AbsoluteIdList, Bold and DoCommand, these node members
        /// throw NotSupportedException here, including the interface's Parent, EnsureVisible and
        /// enumeration. TreeNode's own Parent and EnsureVisible still work for code that holds a
        /// ShTreeNode.
        /// </summary>
        IEnumerator IPTxShTreeNode.GetEnumerator() { throw new NotSupportedException(); }
        IEnumerator IEnumerable.GetEnumerator() { throw new NotSupportedException(); }
        public object _ObjectDefault { get { throw new NotSupportedException(); } }
        public IPTxShTreeNode Child { get { throw new NotSupportedException(); } }
        public int ChildCount { get { throw new NotSupportedException(); } }
        public bool Expanded { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public IPTxShTreeNode FirstSibling { get { throw new NotSupportedException(); } }
        public int Image { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public IPTxShTreeNode LastSibling { get { throw new NotSupportedException(); } }
        public IPTxShTreeNode Next { get { throw new NotSupportedException(); } }
        IPTxShTreeNode IPTxShTreeNode.Parent { get { throw new NotSupportedException(); } }
        public IPTxShTreeNode Previous { get { throw new NotSupportedException(); } }
        public IPTxShTreeNode Root { get { throw new NotSupportedException(); } }
        public bool Selected { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int SelectedImage { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool Visible { get { throw new NotSupportedException(); } }
        bool IPTxShTreeNode.EnsureVisible() { throw new NotSupportedException(); }
        public bool Editable { get { throw new NotSupportedException(); } }
        public bool Highlight { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool HasChildren { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool EditText() { throw new NotSupportedException(); }
        public bool IsCustom { get { throw new NotSupportedException(); } }
        public int Attributes { get { throw new NotSupportedException(); } }
        public int Size { get { throw new NotSupportedException(); } }
        public long Size64 { get { throw new NotSupportedException(); } }
        public bool IsFileSystem { get { throw new NotSupportedException(); } }
        public bool IsFileSystemAncestor { get { throw new NotSupportedException(); } }
        public bool IsFolder { get { throw new NotSupportedException(); } }
        public bool IsFile { get { throw new NotSupportedException(); } }
    }

    /// <summary>The tree's top-level nodes (IPTxShTreeNodes).</summary>
    internal sealed class ShTreeNodes : IPTxShTreeNodes
    {
        private readonly TreeNodeCollection nodes;

        public ShTreeNodes(TreeNodeCollection nodes)
        {
            this.nodes = nodes;
        }

        public void Clear() => nodes.Clear();

        /// <summary>
        /// Only Clear works on this node collection; enumeration, indexing, Count, Delete and
        /// GetFirstNode throw NotSupportedException, so a program can't walk the tree through the
        /// interface.
        /// </summary>
        IEnumerator IPTxShTreeNodes.GetEnumerator() { throw new NotSupportedException(); }
        IEnumerator IEnumerable.GetEnumerator() { throw new NotSupportedException(); }
        IPTxShTreeNode IPTxShTreeNodes.this[int Index] { get { throw new NotSupportedException(); } }
        public int Count { get { throw new NotSupportedException(); } }
        IPTxShTreeNode IPTxShTreeNodes.get_Item(int Index) { throw new NotSupportedException(); }
        public void Delete(IPTxShTreeNode aNodeToDelete) { throw new NotSupportedException(); }
        public IPTxShTreeNode GetFirstNode() { throw new NotSupportedException(); }
    }
}
