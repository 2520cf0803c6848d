/*
 * Tests that drive the C# Explorer sample form through its toolbar buttons, menu items and shell
 * controls, then check the tree, combo box, list, status bar, clipboard and file system. Each test
 * shows a mainForm with its shell list set to a folder of its own, then takes the list, tree and
 * combo from their ActiveX wrappers through GetOcx. The tests share the system clipboard and
 * folders under the user's profile, so what one test leaves behind can reach another (E4's
 * clipboard file list, for one).
 */
using System;
using System.Collections.Specialized;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using welrelix.scpax;
using welrelix.scpax.interop;
using Xunit;

namespace Scpax.Tests
{
    public class ExplorerTests
    {
        /// <summary>The Explorer form shown, its list in a folder of its own under $HOME.</summary>
        private static Explorer_CSharp.mainForm Show(string folder, params string[] entries)
        {
            var form = new Explorer_CSharp.mainForm();
            form.Show();
            // Setting the list's folder path is the only navigation done here; E1 checks that the
            // tree and combo box follow it.
            Ui.Field<AxDorraFenShList>(form, "axDorraFenShList").Folder.PathName = Ui.Folder(folder, entries);
            return form;
        }

        /// <summary>
        /// GetOcx hands back the control behind the wrapper; the cast throws InvalidCastException
        /// if that control is not a ListView.
        /// </summary>
        private static ListView List(Form form) => (ListView)Ui.Field<AxDorraFenShList>(form, "axDorraFenShList").GetOcx();

        private static TreeView Tree(Form form) => (TreeView)Ui.Field<AxDorraFenShTree>(form, "axDorraFenShTree").GetOcx();

        private static ComboBox Combo(Form form) => (ComboBox)Ui.Field<AxDorraFenShCombo>(form, "axDorraFenShCombo").GetOcx();

        /// <summary>Clicks a toolbar button; Mono's ToolBar takes the focus on a click.</summary>
        private static void Button(Form form, string button)
        {
            var toolBar = Ui.Field<ToolBar>(form, "toolBar1");
            toolBar.Focus();
            Ui.On(toolBar, "OnButtonClick", new ToolBarButtonClickEventArgs(Ui.Field<ToolBarButton>(form, button)));
        }

        private static void Select(ListView list, string name)
        {
            // First throws when no item has that text, so a misspelt or missing name fails the
            // test at this point.
            ListViewItem item = list.Items.Cast<ListViewItem>().First(i => i.Text == name);
            item.Selected = item.Focused = true;
        }

        [Fact]
        public void E1_ComboTreeAndListFollowOneFolder()
        {
            // The entry that ends in a slash is the one opened below as a folder; x.txt stays a
            // file.
            using (var form = Show("E1cs", "inner/", "x.txt"))
            {
                Assert.Equal("E1cs", Tree(form).SelectedNode.Text);
                Assert.Equal("E1cs", Combo(form).Text.Trim());
                Select(List(form), "inner");
                // Activating the selected folder item opens it, and the tree and combo box must
                // then name that folder too.
                Ui.On(List(form), "OnItemActivate", EventArgs.Empty);
                Assert.Equal("inner", Tree(form).SelectedNode.Text);
                Assert.Equal("inner", Combo(form).Text.Trim());
                Tree(form).SelectedNode = Tree(form).SelectedNode.Parent;
                // Folders come before files here, as the stub's Children orders them.
                Assert.Equal(new[] { "inner", "x.txt" }, Ui.Names(List(form)));
                Assert.Equal("E1cs", Combo(form).Text.Trim());
                // Setting SelectedIndex in code does not raise SelectionChangeCommitted, which
                // WinForms raises only for a user's choice, so the test raises it itself.
                Combo(form).SelectedIndex = Combo(form).Items.Cast<object>().ToList().FindIndex(i => i.ToString().Trim() == "My Computer");
                Ui.On(Combo(form), "OnSelectionChangeCommitted", EventArgs.Empty);
                Assert.Equal("My Computer", Tree(form).SelectedNode.Text);
                // In the stub namespace, My Computer has the single child "/".
                Assert.Equal(new[] { "/" }, Ui.Names(List(form)));
            }
        }

        [Fact]
        public void E2_TheDetailsButtonStepsTheViewStylesAndBothMenusSetAndCheckThem()
        {
            using (var form = Show("E2cs"))
            {
                var list = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList");
                // Each press of the details button is checked against the next style in this
                // order.
                var steps = new[] { TPTxViewStyle.ptvsList, TPTxViewStyle.ptvsReport, TPTxViewStyle.ptvsThumbnails, TPTxViewStyle.ptvsIcon };
                foreach (TPTxViewStyle style in steps)
                {
                    Button(form, "detailsButton");
                    Assert.Equal(style, list.ViewStyle);
                }
                Ui.Field<MenuItem>(form, "listMenuItem").PerformClick();
                // The check marks are asserted only after Popup is raised, because the form sets
                // them when a menu pops up.
                Ui.On(Ui.Field<ContextMenu>(form, "viewStylesPopupMenu"), "OnPopup", EventArgs.Empty);
                Assert.True(Ui.Field<MenuItem>(form, "listMenuItem").Checked);
                Assert.False(Ui.Field<MenuItem>(form, "iconsMenuItem").Checked);
                Ui.Field<MenuItem>(form, "wViewDetailsMenuItem").PerformClick();
                Assert.Equal(View.Details, List(form).View);
                Ui.On(Ui.Field<ContextMenu>(form, "whitespacePopupMenu"), "OnPopup", EventArgs.Empty);
                Assert.True(Ui.Field<MenuItem>(form, "wViewDetailsMenuItem").Checked);
                Assert.False(Ui.Field<MenuItem>(form, "wViewListMenuItem").Checked);
            }
        }

        [Fact]
        public void E3_GoUpShowsTheParentFolder()
        {
            using (var form = Show("E3cs"))
            {
                Button(form, "goUpButton");
                // Going up from the test folder, which lies directly under $HOME, lands on $HOME,
                // which the stub's namespace calls "My Documents".
                Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), Ui.Field<AxDorraFenShList>(form, "axDorraFenShList").Folder.PathName);
                Assert.Equal("My Documents", Tree(form).SelectedNode.Text);
            }
        }

        [Fact]
        public void E4_TheVerbsGoToTheTreesFolderWhenTheTreeHasFocusElseToTheSelectedItems()
        {
            using (var form = Show("E4cs", "a.txt", "keep.txt"))
            {
                // The path is kept so that the clipboard and the final delete can be checked
                // against it after the list has changed.
                string dir = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList").Folder.PathName;
                List(form).Focus();
                Select(List(form), "a.txt");
                // With the list focused, delete acts on the selected a.txt only.
                Button(form, "deleteButton");
                Assert.Equal(new[] { "keep.txt" }, Ui.Names(List(form)));
                Select(List(form), "keep.txt");
                Button(form, "cutButton");
                Assert.Equal(new[] { Path.Combine(dir, "keep.txt") }, Clipboard.GetFileDropList().Cast<string>());
                // With the tree focused, copy takes the tree's selected folder, the whole test
                // folder, instead of the list's selection.
                Tree(form).Focus();
                Button(form, "copyButton");
                Assert.Equal(new[] { dir }, Clipboard.GetFileDropList().Cast<string>());
                // Delete then removes that folder; the stub deletes a directory together with its
                // contents.
                Button(form, "deleteButton");
                Assert.False(Directory.Exists(dir));
            }
        }

        [Fact]
        public void E5_PasteCopiesTheClipboardsFilesIntoTheListsFolderAndIsOfferedOnlyWithAFileList()
        {
            string source = Ui.Folder("E5cs-source", "pasted.txt");
            using (var form = Show("E5cs"))
            {
                var paste = Ui.Field<MenuItem>(form, "wPasteMenuItem");
                var menu = Ui.Field<ContextMenu>(form, "whitespacePopupMenu");
                // Clearing first is needed because an earlier test, such as E4, can leave a file
                // list on the shared clipboard, and Paste would then start out enabled.
                Clipboard.Clear();
                Ui.On(menu, "OnPopup", EventArgs.Empty);
                Assert.False(paste.Enabled);
                // No Preferred DropEffect is set, and the stub's paste moves only when that value
                // is 2, so the source file stays where it is.
                Clipboard.SetFileDropList(new StringCollection { Path.Combine(source, "pasted.txt") });
                Ui.On(menu, "OnPopup", EventArgs.Empty);
                Assert.True(paste.Enabled);
                paste.PerformClick();
                Assert.Equal(new[] { "pasted.txt" }, Ui.Names(List(form)));
                Button(form, "pasteButton");
                // A second paste of the same name lands under FreeName's next free name, stem plus
                // " (2)"; the names are sorted before comparing.
                Assert.Equal(new[] { "pasted (2).txt", "pasted.txt" }, Ui.Names(List(form)).OrderBy(n => n));
            }
        }

        [Fact]
        public void E6_ARightClickOnEmptySpaceOpensTheMenuWithTheFoldersPropertiesAndANewFolderNamedInTheFocusedControl()
        {
            using (var form = Show("E6cs", "item.txt"))
            {
                var menu = Ui.Field<ContextMenu>(form, "whitespacePopupMenu");
                Select(List(form), "item.txt");
                // The point (300, 200) is meant to fall on empty space; while an item is still
                // selected, the whitespace menu must stay hidden.
                Assert.False(Ui.Shows(menu, () => Ui.Click(List(form), MouseButtons.Right, 300, 200)));
                List(form).SelectedItems.Clear();
                Assert.True(Ui.Shows(menu, () => Ui.Click(List(form), MouseButtons.Right, 300, 200)));
                bool shown = false;
                // The stub's properties dialog is titled with the folder's name, and its Size line
                // sums the lengths of every file under the folder, which the test expects to be 8
                // bytes here.
                Ui.Answer("E6cs Properties", d => { shown = d.Controls.OfType<Label>().Single().Text.Contains("Size: 8 bytes"); d.Close(); });
                Ui.Field<MenuItem>(form, "wPropertiesMenuItem").PerformClick();
                Assert.True(shown);
                List(form).Focus();
                Ui.Field<MenuItem>(form, "wNewFolderMenuItem").PerformClick();
                // New Folder in the focused list starts a label edit, so the active control is the
                // editor holding the new name; Enter commits it.
                var editor = (TextBox)form.ActiveControl;
                Assert.Equal("New Folder", editor.Text);
                Ui.On(editor, "OnKeyDown", new KeyEventArgs(Keys.Enter));
                Tree(form).Focus();
                Ui.Field<MenuItem>(form, "wNewFolderMenuItem").PerformClick();
                // "New Folder" now exists, so FreeName tries n = 2 and the tree's new node is "New
                // Folder (2)", left in edit mode.
                Assert.Equal("New Folder (2)", Tree(form).SelectedNode.Text);
                Assert.True(Tree(form).SelectedNode.IsEditing);
            }
        }

        [Fact]
        public void E7_FavoritesShowsTheFavoritesFolder()
        {
            Ui.Folder("Favorites", "site.url");
            using (var form = Show("E7cs"))
            {
                Button(form, "favoritesButton");
                Assert.Equal(new[] { "site.url" }, Ui.Names(List(form)));
            }
        }

        [Fact]
        public void E8_HighlightingAnItemOfTheListsOrTheTreesShellMenuShowsItsHint()
        {
            using (var form = Show("E8cs", "a.txt"))
            {
                var status = Ui.Field<StatusBar>(form, "statusBar1");
                Select(List(form), "a.txt");
                Rectangle item = List(form).Items[0].Bounds;
                Ui.Click(List(form), MouseButtons.Right, item.X + 5, item.Y + 5);
                ContextMenuStrip menu = Ui.ShownMenu();
                // Items run Open, Cut, Copy, Delete, Properties, so index 3 is Delete; raising
                // MouseEnter stands in for the pointer, since that is where the shell menu reports
                // its hint.
                Ui.On(menu.Items[3], "OnMouseEnter", EventArgs.Empty);
                Assert.Equal("Deletes the selected items.", status.Text);
                menu.Close();
                Rectangle node = Tree(form).SelectedNode.Bounds;
                Ui.Click(Tree(form), MouseButtons.Right, node.X + 5, node.Y + 5);
                menu = Ui.ShownMenu();
                // Index 4 is Properties, the last of the five verbs.
                Ui.On(menu.Items[4], "OnMouseEnter", EventArgs.Empty);
                Assert.Equal("Shows the properties of the selected items.", status.Text);
                menu.Close();
            }
        }
    }
}
