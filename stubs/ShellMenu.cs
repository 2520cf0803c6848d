// Part of the stand-ins for the shell controls: the shell context menu (IPTxContextMenu with its
// IPTxMenuItems and IPTxMenuItem), which a program may change before it shows, turned into a
// WinForms ContextMenuStrip. Each item carries a one-line hint, raised while the pointer is on it
// (Mono's ContextMenu raises no Select, its ContextMenuStrip items do raise MouseEnter).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    internal sealed class ShellContextMenu : DorraFenContextMenu
    {
        /// <summary>The first command id free for a program's own items; the shell's verbs lie above 1000.</summary>
        public const int FirstCustomId = 1;

        private static readonly (int Id, string Verb, string Caption, string Hint)[] verbs =
        {
            (1001, "open", "&Open", "Opens the selected item."),
            (1024, "cut", "Cu&t", "Moves the selected items to the clipboard."),
            (1025, "copy", "&Copy", "Copies the selected items to the clipboard."),
            (1017, "delete", "&Delete", "Deletes the selected items."),
            (1019, "properties", "P&roperties", "Shows the properties of the selected items.")
        };

        private readonly ShellMenuItems items = new ShellMenuItems(null);

        /// <summary>Open, Cut, Copy, Delete and Properties.</summary>
        public ShellContextMenu()
        {
            foreach (var verb in verbs)
                items.AppendItem(verb.Id, verb.Caption).Hint = verb.Hint;
        }

        public IPTxMenuItems MenuItems => items;

        /// <summary>The verb a command id stands for, or null for a program's own item.</summary>
        public static string VerbOf(int commandId) => verbs.FirstOrDefault(v => v.Id == commandId).Verb;

        /// <summary>Shows the menu; hint gets the highlighted item's hint, picked the chosen command id.</summary>
        public void Popup(Control owner, Point at, Action<string> hint, Action<int> picked)
        {
            var menu = new ContextMenuStrip();
            menu.Items.AddRange(items.ToWinForms(hint, picked));
            menu.Show(owner, at);
        }

        public void ConnectTo(int aHandle, bool aTakeOwnership) { throw new NotSupportedException(); }

        public int Disconnect() { throw new NotSupportedException(); }

        public IPTxMenuItem Show(int aParentWindow, float ax, float ay) { throw new NotSupportedException(); }
    }

    internal sealed class ShellMenuItems : IPTxMenuItems
    {
        private readonly List<ShellMenuItem> list = new List<ShellMenuItem>();
        private readonly ShellMenuItem owner;

        public ShellMenuItems(ShellMenuItem owner)
        {
            this.owner = owner;
        }

        public int Count => list.Count;

        public IPTxMenuItem this[int aIndex] => list[aIndex];

        /// <summary>Walks a copy, so that a program may delete items while it enumerates.</summary>
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();

        IPTxMenuItem IPTxMenuItems.AppendItem(int aCommandId, string aCaption) => AppendItem(aCommandId, aCaption);

        public ShellMenuItem AppendItem(int aCommandId, string aCaption) => InsertItem(list.Count, aCommandId, aCaption);

        IPTxMenuItem IPTxMenuItems.InsertItem(int aPosition, int aCommandId, string aCaption) => InsertItem(aPosition, aCommandId, aCaption);

        public ShellMenuItem InsertItem(int aPosition, int aCommandId, string aCaption)
        {
            var item = new ShellMenuItem(owner, this) { CommandId = aCommandId, Caption = aCaption };
            list.Insert(Math.Min(Math.Max(aPosition, 0), list.Count), item);
            return item;
        }

        public void Clear() => list.Clear();

        public void DeleteItem(int aSubItemPosition) => list.RemoveAt(aSubItemPosition);

        public IPTxMenuItem FindItemById(int aCommandId) => list.FirstOrDefault(i => i.CommandId == aCommandId);

        internal int PositionOf(ShellMenuItem item) => list.IndexOf(item);

        internal ToolStripItem[] ToWinForms(Action<string> hint, Action<int> picked)
        {
            return list.Select(item =>
            {
                if (item.Caption == "-") return (ToolStripItem)new ToolStripSeparator();
                var menuItem = new ToolStripMenuItem(item.Caption) { Enabled = item.Enabled, Checked = item.Checked };
                if (item.DefaultItem) menuItem.Font = new Font(menuItem.Font, FontStyle.Bold);
                if (item.IsParent) menuItem.DropDownItems.AddRange(item.SubItems.ToWinForms(hint, picked));
                else menuItem.Click += (s, e) => picked(item.CommandId);
                menuItem.MouseEnter += (s, e) => hint(item.Hint ?? "");
                return menuItem;
            }).ToArray();
        }
    }

    internal sealed class ShellMenuItem : IPTxMenuItem
    {
        private readonly ShellMenuItems siblings;

        public ShellMenuItem(ShellMenuItem parent, ShellMenuItems siblings)
        {
            Parent = parent;
            this.siblings = siblings;
            SubItems = new ShellMenuItems(this);
        }

        public ShellMenuItems SubItems { get; }

        public string Hint { get; set; }

        public IPTxMenuItem Parent { get; }

        public bool IsParent => SubItems.Count > 0;

        public string Caption { get; set; }

        public int CommandId { get; set; }

        public bool Checked { get; set; }

        public bool DefaultItem { get; set; }

        public bool Enabled { get; set; } = true;

        public int Position => siblings.PositionOf(this);

        public IPTxMenuItems Items => SubItems;

        public bool BarBreak { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }

        public bool Break { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }

        public bool RadioCheck { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
    }
}
