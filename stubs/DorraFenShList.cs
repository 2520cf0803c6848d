// Stand-in for the shell list control (coclass DorraFenShList), which is part of the product's own
// COM DLL and can't be had here: a ListView of one folder of the shell namespace (stubs/Shell.cs).
// It opens in the Personal folder. Opening a folder item (double-click or Enter) browses into it;
// the file filter keeps files that match one of its ';'-separated wildcards, folders always show.
// It fills itself when its folder is set, on Refresh and, with DynamicRefresh, after a shell verb
// changed the file system: OnBeforeFill, OnBeforeAddItem (cancel drops the item) and
// OnAfterAddItem for each item, OnAfterFill. A finished edit of an item's name renames it.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    [Guid("C8E24C08-E2CA-11D1-81A0-000021559381")]
    public class DorraFenShList : ListView, welrelix.scpax.interop.DorraFenShList
    {
        /// <summary>Large placeholder images for the thumbnails view.</summary>
        private static readonly ImageList thumbnails = Thumbnails();
        private readonly ShellFolder folder;
        private readonly ShellListItems items;
        private TPTxViewStyle viewStyle;
        private string fileFilter = "";
        private bool autoFill = true, dynamicRefresh = true;
        private IPTxShListEvents_OnBeforeAddItemEventHandler beforeAddItem;
        private IPTxShListEvents_OnAfterAddItemEventHandler afterAddItem;
        private IPTxShListEvents_OnBeforeFillEventHandler beforeFill;
        private IPTxShListEvents_OnAfterFillEventHandler afterFill;
        private IPTxShListEvents_OnFolderChangedEventHandler folderChanged;
        private IPTxShListEvents_OnBeforeOpenEventHandler beforeOpen;
        private IPTxShListEvents_OnMouseDownEventHandler mouseDown;
        private IPTxShListEvents_OnMouseMoveEventHandler mouseMove;
        private IPTxShListEvents_OnMouseUpEventHandler mouseUp;

        public DorraFenShList()
        {
            folder = new ShellFolder(new ShellItem(Shell.Home), Browse);
            items = new ShellListItems(this);
            SmallImageList = Shell.SmallImages;
            LargeImageList = Shell.LargeImages;
            Columns.Add("Name", 180);
            Columns.Add("Size", 80, HorizontalAlignment.Right);
            Columns.Add("Type", 100);
            Columns.Add("Modified", 120);
            View = View.LargeIcon;
            Shell.Changed += ShellChanged;
            Fill();
        }

        private static ImageList Thumbnails()
        {
            var list = new ImageList { ImageSize = new Size(96, 96), ColorDepth = ColorDepth.Depth24Bit };
            foreach (Image image in Shell.LargeImages.Images) list.Images.Add(image);
            return list;
        }

        /// <summary>The tree this list is linked to (the tree's ShList); it follows the list's folder.</summary>
        internal DorraFenShTree Tree { get; set; }

        /// <summary>Moves the list to a folder: fills it (with AutoFill) and raises OnFolderChanged.</summary>
        internal void Browse(ShellItem item)
        {
            folder.Item = item;
            if (autoFill) Fill();
            if (Tree != null && !(Tree.SelectedNode is ShTreeNode node && item.Equals(node.Item))) Tree.SelectFolder(item);
            folderChanged?.Invoke();
        }

        private void Fill()
        {
            Items.Clear();
            beforeFill?.Invoke();
            foreach (ShellItem child in folder.Item.Children(false).Where(c => c.IsFolder || Matches(c)))
            {
                var item = new ShellListItem(child);
                bool cancel = false;
                beforeAddItem?.Invoke(item, ref cancel);
                if (cancel) continue;
                Items.Add(item);
                afterAddItem?.Invoke(item);
            }
            afterFill?.Invoke();
        }

        private bool Matches(ShellItem item)
        {
            string[] patterns = fileFilter.Split(';').Select(p => p.Trim()).Where(p => p.Length > 0).ToArray();
            return patterns.Length == 0 || patterns.Any(p => Regex.IsMatch(item.DisplayName, "^" + Regex.Escape(p).Replace(@"\*", ".*").Replace(@"\?", ".") + "$", RegexOptions.IgnoreCase));
        }

        private void ShellChanged()
        {
            if (dynamicRefresh) Fill();
        }

        protected override void Dispose(bool disposing)
        {
            Shell.Changed -= ShellChanged;
            base.Dispose(disposing);
        }

        private List<ShellItem> SelectedShellItems => SelectedItems.Cast<ShellListItem>().Where(i => i.Item != null).Select(i => i.Item).ToList();

        public IPTxShFolder Folder => folder;

        public TPTxViewStyle ViewStyle
        {
            get { return viewStyle; }
            set
            {
                viewStyle = value;
                LargeImageList = value == TPTxViewStyle.ptvsThumbnails ? thumbnails : Shell.LargeImages;
                View = value == TPTxViewStyle.ptvsSmallIcon ? View.SmallIcon : value == TPTxViewStyle.ptvsList ? View.List : value == TPTxViewStyle.ptvsReport ? View.Details : View.LargeIcon;
            }
        }

        public string FileFilter
        {
            get { return fileFilter; }
            set { fileFilter = value ?? ""; Fill(); }
        }

        public bool AutoFill { get => autoFill; set => autoFill = value; }

        public bool DynamicRefresh { get => dynamicRefresh; set => dynamicRefresh = value; }

        /// <summary>Hot tracking selects the item the pointer rests on.</summary>
        public bool HotTrack { get => HoverSelection; set => HoverSelection = value; }

        public bool RowSelect { get => FullRowSelect; set => FullRowSelect = value; }

        bool IPTxShList.Checkboxes { get => CheckBoxes; set => CheckBoxes = value; }

        IPTxShListItems IPTxShList.Items => items;

        public IPTxShListItem Selected => SelectedItems.Count > 0 ? (ShellListItem)SelectedItems[0] : null;

        void IPTxShList.Refresh() => Fill();

        public void GoUp(int aLevels)
        {
            ShellItem item = folder.Item;
            for (int i = 0; i < aLevels && item.Parent != null; i++) item = item.Parent;
            if (!item.Equals(folder.Item)) Browse(item);
        }

        public IPTxShListItem HitTest(float x, float y) => GetItemAt((int)x, (int)y) as ShellListItem;

        public IPTxShHitTestInfo HitTestInfo(float x, float y)
        {
            return new ShellHitTestInfo(ClientRectangle.Contains((int)x, (int)y) && GetItemAt((int)x, (int)y) == null);
        }

        public void DoCommandForFolder(string aCmd) => Shell.DoCommand(aCmd, new[] { folder.Item }, this);

        public void DoCommandForAllSelected(string aCmd) => Shell.DoCommand(aCmd, SelectedShellItems, this);

        /// <summary>Makes "New Folder" (or "New Folder (2)" …) in the list's folder and, with aEditNow, starts editing its name.</summary>
        public bool CreateNewFolder(bool aEditNow)
        {
            if (!folder.Item.IsFileSystem) return false;
            string path = Shell.CreateNewFolder(folder.Item);
            Fill();
            ShellListItem item = Items.Cast<ShellListItem>().FirstOrDefault(i => i.Item.Key == path);
            if (aEditNow && item != null)
            {
                item.EnsureVisible();
                item.EditText();
            }
            return true;
        }

        /// <summary>Opens the item: OnBeforeOpen first, then a folder browses into it unless handled.</summary>
        protected override void OnItemActivate(EventArgs e)
        {
            base.OnItemActivate(e);
            var item = (ShellListItem)Selected;
            if (item == null) return;
            bool handled = false;
            beforeOpen?.Invoke(ref handled);
            if (!handled && item.Item != null && item.Item.IsFolder) Browse(item.Item);
        }

        /// <summary>Renames the file or folder; the list shows the new name only when that worked.</summary>
        protected override void OnAfterLabelEdit(LabelEditEventArgs e)
        {
            base.OnAfterLabelEdit(e);
            LabelEdit = false;
            e.CancelEdit = true;
            var item = (ShellListItem)Items[e.Item];
            // Mono edits a large icon's name in a multiline box, where the Enter that ends the edit lands too.
            string name = e.Label?.Replace("\r", "").Replace("\n", "");
            if (!Shell.Rename(item.Item, name)) return;
            item.Item = new ShellItem(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(item.Item.Key), name));
            item.Text = name;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            mouseDown?.Invoke(DorraFenGroup.OleButton(e.Button), DorraFenGroup.OleShift(), e.X, e.Y);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            mouseMove?.Invoke(DorraFenGroup.OleButton(e.Button), DorraFenGroup.OleShift(), e.X, e.Y);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            mouseUp?.Invoke(DorraFenGroup.OleButton(e.Button), DorraFenGroup.OleShift(), e.X, e.Y);
        }

        public void AboutBox() { throw new NotSupportedException(); }
        public void Synchronize(bool aApplyToGroup) { throw new NotSupportedException(); }
        public void SortByColumn(int aColumn, bool aAscending) { throw new NotSupportedException(); }
        public IPTxShListSearch StartSearch() { throw new NotSupportedException(); }
        public IPTxShListItem AddCustomItem(string aCaption, int AIconIndex) { throw new NotSupportedException(); }

        event IPTxShListEvents_OnBeforeAddItemEventHandler IPTxShListEvents_Event.OnBeforeAddItem { add { beforeAddItem += value; } remove { beforeAddItem -= value; } }
        event IPTxShListEvents_OnAfterAddItemEventHandler IPTxShListEvents_Event.OnAfterAddItem { add { afterAddItem += value; } remove { afterAddItem -= value; } }
        event IPTxShListEvents_OnBeforeFillEventHandler IPTxShListEvents_Event.OnBeforeFill { add { beforeFill += value; } remove { beforeFill -= value; } }
        event IPTxShListEvents_OnAfterFillEventHandler IPTxShListEvents_Event.OnAfterFill { add { afterFill += value; } remove { afterFill -= value; } }
        event IPTxShListEvents_OnFolderChangedEventHandler IPTxShListEvents_Event.OnFolderChanged { add { folderChanged += value; } remove { folderChanged -= value; } }
        event IPTxShListEvents_OnBeforeOpenEventHandler IPTxShListEvents_Event.OnBeforeOpen { add { beforeOpen += value; } remove { beforeOpen -= value; } }
        event IPTxShListEvents_OnMouseDownEventHandler IPTxShListEvents_Event.OnMouseDown { add { mouseDown += value; } remove { mouseDown -= value; } }
        event IPTxShListEvents_OnMouseMoveEventHandler IPTxShListEvents_Event.OnMouseMove { add { mouseMove += value; } remove { mouseMove -= value; } }
        event IPTxShListEvents_OnMouseUpEventHandler IPTxShListEvents_Event.OnMouseUp { add { mouseUp += value; } remove { mouseUp -= value; } }
        // No program asks for these: never raised.
        event IPTxShListEvents_OnClickEventHandler IPTxShListEvents_Event.OnClick { add { } remove { } }
        event IPTxShListEvents_OnDblClickEventHandler IPTxShListEvents_Event.OnDblClick { add { } remove { } }
        event IPTxShListEvents_OnKeyDownEventHandler IPTxShListEvents_Event.OnKeyDown { add { } remove { } }
        event IPTxShListEvents_OnKeyUpEventHandler IPTxShListEvents_Event.OnKeyUp { add { } remove { } }
        event IPTxShListEvents_OnKeyPressEventHandler IPTxShListEvents_Event.OnKeyPress { add { } remove { } }
        event IPTxShListEvents_OnBeforeLabelEditEventHandler IPTxShListEvents_Event.OnBeforeLabelEdit { add { } remove { } }
        event IPTxShListEvents_OnAfterLabelEditEventHandler IPTxShListEvents_Event.OnAfterLabelEdit { add { } remove { } }
        event IPTxShListEvents_OnDeleteItemEventHandler IPTxShListEvents_Event.OnDeleteItem { add { } remove { } }
        event IPTxShListEvents_OnPopupHintEventHandler IPTxShListEvents_Event.OnPopupHint { add { } remove { } }
        event IPTxShListEvents_OnBeforeSelectionChangeEventHandler IPTxShListEvents_Event.OnBeforeSelectionChange { add { } remove { } }
        event IPTxShListEvents_OnAfterSelectionChangeEventHandler IPTxShListEvents_Event.OnAfterSelectionChange { add { } remove { } }
        event IPTxShListEvents_OnBeforeStateChangeEventHandler IPTxShListEvents_Event.OnBeforeStateChange { add { } remove { } }
        event IPTxShListEvents_OnAfterStateChangeEventHandler IPTxShListEvents_Event.OnAfterStateChange { add { } remove { } }
        event IPTxShListEvents_OnBeforeShellMenuPopupEventHandler IPTxShListEvents_Event.OnBeforeShellMenuPopup { add { } remove { } }
        event IPTxShListEvents_OnAfterShellMenuSelectionEventHandler IPTxShListEvents_Event.OnAfterShellMenuSelection { add { } remove { } }
        event IPTxShListEvents_OnItemContextMenuEventHandler IPTxShListEvents_Event.OnItemContextMenu { add { } remove { } }
        event IPTxShListEvents_OnOleDragOverEventHandler IPTxShListEvents_Event.OnOleDragOver { add { } remove { } }
        event IPTxShListEvents_OnOleDragDropEventHandler IPTxShListEvents_Event.OnOleDragDrop { add { } remove { } }
        event IPTxShListEvents_OnOleStartDragEventHandler IPTxShListEvents_Event.OnOleStartDrag { add { } remove { } }
        event IPTxShListEvents_OnOleGiveFeedbackEventHandler IPTxShListEvents_Event.OnOleGiveFeedback { add { } remove { } }
        event IPTxShListEvents_OnOleCompleteDragEventHandler IPTxShListEvents_Event.OnOleCompleteDrag { add { } remove { } }
        event IPTxShListEvents_OnBeforeCheckEventHandler IPTxShListEvents_Event.OnBeforeCheck { add { } remove { } }
        event IPTxShListEvents_OnAfterCheckEventHandler IPTxShListEvents_Event.OnAfterCheck { add { } remove { } }
    }
}
