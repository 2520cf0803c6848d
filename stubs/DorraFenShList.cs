// Stand-in for the shell list control (coclass DorraFenShList), which is part of the product's own
// COM DLL and can't be had here: a ListView of one folder of the shell namespace (stubs/Shell.cs).
// It opens in the Personal folder. Opening a folder item (double-click or Enter) browses into it;
// the file filter keeps files that match one of its ';'-separated wildcards, folders always show.
// It fills itself when its folder is set, on Refresh and, with DynamicRefresh, after a shell verb
// changed the file system: OnBeforeFill, OnBeforeAddItem (cancel drops the item) and
// OnAfterAddItem for each item, OnAfterFill; a custom item stays until the next fill. A finished
// edit of an item's name renames it. Items drag as a file list (OnOleStartDrag may stop it); files
// dropped on a folder item (OnOleDragOver may refuse, then OnOleDragDrop) move there, or with Ctrl
// are copied; no program reads these events' IPTxDataObject, which is null. A right-click on
// selected items shows the shell context menu (stubs/ShellMenu.cs): OnBeforeShellMenuPopup,
// OnPopupHint while an item is highlighted, OnAfterShellMenuSelection after a pick, then its verb
// unless cancelled.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Reflection;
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
        private IPTxShListEvents_OnOleStartDragEventHandler oleStartDrag;
        private IPTxShListEvents_OnOleDragOverEventHandler oleDragOver;
        private IPTxShListEvents_OnOleDragDropEventHandler oleDragDrop;
        private IPTxShListEvents_OnBeforeShellMenuPopupEventHandler beforeShellMenuPopup;
        private IPTxShListEvents_OnAfterShellMenuSelectionEventHandler afterShellMenuSelection;
        private IPTxShListEvents_OnPopupHintEventHandler popupHint;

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
            MultiSelect = false;
            AllowDrop = true;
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

        /// <summary>Off at first; turned off, it keeps only the first selected item (Mono's ListView would keep them all).</summary>
        public new bool MultiSelect
        {
            get { return base.MultiSelect; }
            set
            {
                base.MultiSelect = value;
                if (!value) foreach (ListViewItem item in SelectedItems.Cast<ListViewItem>().Skip(1).ToList()) item.Selected = false;
            }
        }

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
            ShellListItem item = Items.Cast<ShellListItem>().FirstOrDefault(i => i.Item?.Key == path);
            if (aEditNow && item != null)
            {
                item.EnsureVisible();
                item.EditText();
            }
            return true;
        }

        /// <summary>An item with no file behind it, whose Tag the program sets; it stays until the next fill.</summary>
        public IPTxShListItem AddCustomItem(string aCaption, int AIconIndex)
        {
            var item = new ShellListItem(aCaption, AIconIndex);
            Items.Add(item);
            return item;
        }

        protected override void OnItemActivate(EventArgs e)
        {
            base.OnItemActivate(e);
            Open((ShellListItem)Selected);
        }

        /// <summary>Opens the item: OnBeforeOpen first, then a folder browses into it unless handled.</summary>
        private void Open(ShellListItem item)
        {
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
            ShellItem renamed = Shell.Rename(item.Item, name);
            if (renamed == null) return;
            item.Item = renamed;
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
            if (e.Button == MouseButtons.Right && GetItemAt(e.X, e.Y) is ShellListItem item && item.Selected) ShowShellMenu(e.Location);
        }

        private void ShowShellMenu(Point at)
        {
            List<ShellListItem> selected = SelectedItems.Cast<ShellListItem>().ToList();
            var menu = new ShellContextMenu();
            bool cancel = false;
            beforeShellMenuPopup?.Invoke(menu, new ShellListSearch(selected), ShellContextMenu.FirstCustomId, ref cancel);
            if (cancel) return;
            menu.Popup(this, at, hint => popupHint?.Invoke(hint), id =>
            {
                bool cancelDefault = false;
                afterShellMenuSelection?.Invoke(new ShellListSearch(selected), id, ref cancelDefault);
                string verb = ShellContextMenu.VerbOf(id);
                if (cancelDefault || verb == null) return;
                if (verb == "open") Open(selected[0]);
                else Shell.DoCommand(verb, selected.Where(i => i.Item != null).Select(i => i.Item).ToList(), this);
            });
        }

        protected override void OnItemDrag(ItemDragEventArgs e)
        {
            base.OnItemDrag(e);
            int allowed = (int)(DragDropEffects.Copy | DragDropEffects.Move);
            oleStartDrag?.Invoke(null, ref allowed);
            string[] files = SelectedShellItems.Where(i => i.IsFileSystem).Select(i => i.Key).ToArray();
            if (allowed == 0 || files.Length == 0) return;
            DoDragDrop(new DataObject(DataFormats.FileDrop, files), (DragDropEffects)allowed);
            // A Mono difference: its drag loop swallows the button's release, so Mono's ListView would
            // still hold the dragged item as pressed (its private item_control); hand it the release.
            if (typeof(ListView).GetField("item_control", BindingFlags.Instance | BindingFlags.NonPublic)?.GetValue(this) is Control pressed)
                typeof(Control).GetMethod("OnMouseUp", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(pressed, new object[] { new MouseEventArgs(e.Button, 0, -1, -1, 0) });
        }

        protected override void OnDragEnter(DragEventArgs e)
        {
            base.OnDragEnter(e);
            DragOver(e, 0);
        }

        protected override void OnDragOver(DragEventArgs e)
        {
            base.OnDragOver(e);
            DragOver(e, 2);
        }

        /// <summary>OnOleDragOver (aState 0 entering, 2 over) with the effect a drop there would have; 0 refuses it.</summary>
        private void DragOver(DragEventArgs e, short state)
        {
            Point p = PointToClient(new Point(e.X, e.Y));
            int effect = DropEffect(e, p);
            short button = DorraFenGroup.OleButton(MouseButtons), shift = DorraFenGroup.OleShift();
            oleDragOver?.Invoke(null, ref effect, ref button, ref shift, p.X, p.Y, state);
            e.Effect = (DragDropEffects)effect;
        }

        protected override void OnDragDrop(DragEventArgs e)
        {
            base.OnDragDrop(e);
            Point p = PointToClient(new Point(e.X, e.Y));
            int effect = DropEffect(e, p);
            short button = DorraFenGroup.OleButton(MouseButtons), shift = DorraFenGroup.OleShift();
            oleDragDrop?.Invoke(null, ref effect, ref button, ref shift, p.X, p.Y);
            ShellItem target = DropTarget(e, p);
            if (effect != 0 && target != null) Shell.Transfer((string[])e.Data.GetData(DataFormats.FileDrop), target.Key, effect == (int)DragDropEffects.Move);
        }

        /// <summary>The folder item under the pointer that dropped files would go into, or null.</summary>
        private ShellItem DropTarget(DragEventArgs e, Point p)
        {
            ShellItem target = (GetItemAt(p.X, p.Y) as ShellListItem)?.Item;
            return e.Data.GetData(DataFormats.FileDrop) is string[] files && target != null && target.IsFileSystem && target.IsFolder && !files.Contains(target.Key) ? target : null;
        }

        /// <summary>Move, or with Ctrl copy, where the source allows it and the pointer is on a folder item; else 0.</summary>
        private int DropEffect(DragEventArgs e, Point p)
        {
            DragDropEffects wanted = (ModifierKeys & Keys.Control) != 0 ? DragDropEffects.Copy : DragDropEffects.Move;
            return DropTarget(e, p) == null ? 0 : (int)(e.AllowedEffect & wanted);
        }

        public void AboutBox() { throw new NotSupportedException(); }
        public void Synchronize(bool aApplyToGroup) { throw new NotSupportedException(); }
        public void SortByColumn(int aColumn, bool aAscending) { throw new NotSupportedException(); }
        public IPTxShListSearch StartSearch() { throw new NotSupportedException(); }

        event IPTxShListEvents_OnBeforeAddItemEventHandler IPTxShListEvents_Event.OnBeforeAddItem { add { beforeAddItem += value; } remove { beforeAddItem -= value; } }
        event IPTxShListEvents_OnAfterAddItemEventHandler IPTxShListEvents_Event.OnAfterAddItem { add { afterAddItem += value; } remove { afterAddItem -= value; } }
        event IPTxShListEvents_OnBeforeFillEventHandler IPTxShListEvents_Event.OnBeforeFill { add { beforeFill += value; } remove { beforeFill -= value; } }
        event IPTxShListEvents_OnAfterFillEventHandler IPTxShListEvents_Event.OnAfterFill { add { afterFill += value; } remove { afterFill -= value; } }
        event IPTxShListEvents_OnFolderChangedEventHandler IPTxShListEvents_Event.OnFolderChanged { add { folderChanged += value; } remove { folderChanged -= value; } }
        event IPTxShListEvents_OnBeforeOpenEventHandler IPTxShListEvents_Event.OnBeforeOpen { add { beforeOpen += value; } remove { beforeOpen -= value; } }
        event IPTxShListEvents_OnMouseDownEventHandler IPTxShListEvents_Event.OnMouseDown { add { mouseDown += value; } remove { mouseDown -= value; } }
        event IPTxShListEvents_OnMouseMoveEventHandler IPTxShListEvents_Event.OnMouseMove { add { mouseMove += value; } remove { mouseMove -= value; } }
        event IPTxShListEvents_OnMouseUpEventHandler IPTxShListEvents_Event.OnMouseUp { add { mouseUp += value; } remove { mouseUp -= value; } }
        event IPTxShListEvents_OnOleStartDragEventHandler IPTxShListEvents_Event.OnOleStartDrag { add { oleStartDrag += value; } remove { oleStartDrag -= value; } }
        event IPTxShListEvents_OnOleDragOverEventHandler IPTxShListEvents_Event.OnOleDragOver { add { oleDragOver += value; } remove { oleDragOver -= value; } }
        event IPTxShListEvents_OnOleDragDropEventHandler IPTxShListEvents_Event.OnOleDragDrop { add { oleDragDrop += value; } remove { oleDragDrop -= value; } }
        event IPTxShListEvents_OnBeforeShellMenuPopupEventHandler IPTxShListEvents_Event.OnBeforeShellMenuPopup { add { beforeShellMenuPopup += value; } remove { beforeShellMenuPopup -= value; } }
        event IPTxShListEvents_OnAfterShellMenuSelectionEventHandler IPTxShListEvents_Event.OnAfterShellMenuSelection { add { afterShellMenuSelection += value; } remove { afterShellMenuSelection -= value; } }
        event IPTxShListEvents_OnPopupHintEventHandler IPTxShListEvents_Event.OnPopupHint { add { popupHint += value; } remove { popupHint -= value; } }
        // No program asks for these: never raised.
        event IPTxShListEvents_OnClickEventHandler IPTxShListEvents_Event.OnClick { add { } remove { } }
        event IPTxShListEvents_OnDblClickEventHandler IPTxShListEvents_Event.OnDblClick { add { } remove { } }
        event IPTxShListEvents_OnKeyDownEventHandler IPTxShListEvents_Event.OnKeyDown { add { } remove { } }
        event IPTxShListEvents_OnKeyUpEventHandler IPTxShListEvents_Event.OnKeyUp { add { } remove { } }
        event IPTxShListEvents_OnKeyPressEventHandler IPTxShListEvents_Event.OnKeyPress { add { } remove { } }
        event IPTxShListEvents_OnBeforeLabelEditEventHandler IPTxShListEvents_Event.OnBeforeLabelEdit { add { } remove { } }
        event IPTxShListEvents_OnAfterLabelEditEventHandler IPTxShListEvents_Event.OnAfterLabelEdit { add { } remove { } }
        event IPTxShListEvents_OnDeleteItemEventHandler IPTxShListEvents_Event.OnDeleteItem { add { } remove { } }
        event IPTxShListEvents_OnBeforeSelectionChangeEventHandler IPTxShListEvents_Event.OnBeforeSelectionChange { add { } remove { } }
        event IPTxShListEvents_OnAfterSelectionChangeEventHandler IPTxShListEvents_Event.OnAfterSelectionChange { add { } remove { } }
        event IPTxShListEvents_OnBeforeStateChangeEventHandler IPTxShListEvents_Event.OnBeforeStateChange { add { } remove { } }
        event IPTxShListEvents_OnAfterStateChangeEventHandler IPTxShListEvents_Event.OnAfterStateChange { add { } remove { } }
        event IPTxShListEvents_OnItemContextMenuEventHandler IPTxShListEvents_Event.OnItemContextMenu { add { } remove { } }
        event IPTxShListEvents_OnOleGiveFeedbackEventHandler IPTxShListEvents_Event.OnOleGiveFeedback { add { } remove { } }
        event IPTxShListEvents_OnOleCompleteDragEventHandler IPTxShListEvents_Event.OnOleCompleteDrag { add { } remove { } }
        event IPTxShListEvents_OnBeforeCheckEventHandler IPTxShListEvents_Event.OnBeforeCheck { add { } remove { } }
        event IPTxShListEvents_OnAfterCheckEventHandler IPTxShListEvents_Event.OnAfterCheck { add { } remove { } }
    }
}
