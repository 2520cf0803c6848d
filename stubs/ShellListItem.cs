// Part of the stand-in for the shell list control (stubs/DorraFenShList.cs): the objects it hands
// out: its items (IPTxShListItem, a ListViewItem with the shell item behind it, or none for a
// custom item), its item collection (IPTxShListItems), the selected items that its shell menu events
// hand on (IPTxShListSearch) and the result of HitTestInfo.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    internal sealed class ShellListItem : ListViewItem, IPTxShListItem
    {
        /// <summary>An item of the list's folder: name, size, type and modified date.</summary>
        public ShellListItem(ShellItem item)
            : base(item.DisplayName, Shell.ImageIndex(item, false))
        {
            Item = item;
            bool file = item.IsFileSystem && !item.IsFolder;
            SubItems.Add(file ? (item.Size + 1023) / 1024 + " KB" : "");
            SubItems.Add(item.TypeName);
            SubItems.Add(item.IsFileSystem ? (item.IsFolder ? Directory.GetLastWriteTime(item.Key) : File.GetLastWriteTime(item.Key)).ToString("g") : "");
        }

        /// <summary>A custom item, with no file behind it.</summary>
        public ShellListItem(string caption, int image)
            : base(caption, image)
        {
        }

        /// <summary>The shell item behind it; null for a custom item.</summary>
        public ShellItem Item { get; set; }

        public string PathName => Item?.PathName ?? "";

        public string DisplayName => Item?.DisplayName ?? Text;

        public bool IsFileSystem => Item != null && Item.IsFileSystem;

        public int AbsoluteIdList => Item.IdList;

        public void EnsureVisible(bool aPartialOk) => EnsureVisible();

        /// <summary>Starts editing the name; false for an item that is not in the file system.</summary>
        public bool EditText()
        {
            if (ListView == null || !IsFileSystem) return false;
            ListView.LabelEdit = true;
            BeginEdit();
            return true;
        }

        public object _ObjectDefault => throw new NotSupportedException();
        public int Image { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Editable => throw new NotSupportedException();
        public bool Bold { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Highlight { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public void DoCommand(string aCmd) { throw new NotSupportedException(); }
        public void Open() { throw new NotSupportedException(); }
        public void EndEdit(bool aCancel) { throw new NotSupportedException(); }
        public bool IsCustom => throw new NotSupportedException();
        public int Attributes => throw new NotSupportedException();
        public int Size => throw new NotSupportedException();
        public long Size64 => throw new NotSupportedException();
        public bool IsFileSystemAncestor => throw new NotSupportedException();
        public bool IsFolder => throw new NotSupportedException();
        public bool IsFile => throw new NotSupportedException();
    }

    /// <summary>The list's items as IPTxShListItems.</summary>
    internal sealed class ShellListItems : IPTxShListItems
    {
        private readonly ListView list;

        public ShellListItems(ListView list)
        {
            this.list = list;
        }

        public int Count => list.Items.Count;

        public void Clear() => list.Items.Clear();

        public IEnumerator GetEnumerator() { throw new NotSupportedException(); }
        IPTxShListItem IPTxShListItems.this[int Index] => throw new NotSupportedException();
        IPTxShListItem IPTxShListItems.get_Item(int Index) { throw new NotSupportedException(); }
        public void Delete(int aIndex) { throw new NotSupportedException(); }
    }

    /// <summary>The items a shell menu was opened on, to enumerate.</summary>
    internal sealed class ShellListSearch : IPTxShListSearch
    {
        private readonly List<ShellListItem> items;

        public ShellListSearch(IEnumerable<ShellListItem> items)
        {
            this.items = items.ToList();
        }

        public IEnumerator GetEnumerator() => items.GetEnumerator();

        public IPTxShListItem CurrentItem { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public TPTxLvSearchDirection Direction { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool None { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Cut { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool DropHighlighted { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Focused { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Selected { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Activating { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public IPTxShListItem Next() { throw new NotSupportedException(); }
    }

    /// <summary>Where a point of the list lies: Nowhere is inside the list but on no item.</summary>
    internal sealed class ShellHitTestInfo : IPTxShHitTestInfo
    {
        public ShellHitTestInfo(bool nowhere)
        {
            Nowhere = nowhere;
        }

        public bool Nowhere { get; }

        public bool Above => throw new NotSupportedException();
        public bool Below => throw new NotSupportedException();
        public bool OnItem => throw new NotSupportedException();
        public bool OnButton => throw new NotSupportedException();
        public bool OnIcon => throw new NotSupportedException();
        public bool OnIndent => throw new NotSupportedException();
        public bool OnLabel => throw new NotSupportedException();
        public bool OnRight => throw new NotSupportedException();
        public bool OnStateIcon => throw new NotSupportedException();
        public bool ToLeft => throw new NotSupportedException();
        public bool ToRight => throw new NotSupportedException();
    }
}
