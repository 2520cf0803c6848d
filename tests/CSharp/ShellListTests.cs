using System;
using System.Collections.Specialized;
using System.IO;
using System.Windows.Forms;
using welrelix.scpax;
using welrelix.scpax.interop;
using Xunit;

namespace Scpax.Tests
{
    public class ShellListTests
    {
        [Fact]
        public void L1_TheComboAndTheViewMenuSetTheViewStyleAndTheMenuChecksFollowTheList()
        {
            using (var form = new ShellList_CSharp.Form1())
            {
                form.Show();
                var list = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1");
                var view = (ListView)list.GetOcx();
                Ui.Field<ComboBox>(form, "ViewStyleCombo").SelectedIndex = 3;
                Assert.Equal(View.Details, view.View);
                Ui.Field<MenuItem>(form, "ViewMenuItem").PerformSelect();
                Assert.True(Ui.Field<MenuItem>(form, "ReportMenuItem").Checked);
                Assert.False(Ui.Field<MenuItem>(form, "IconsMenuItem").Checked);
                Ui.Field<MenuItem>(form, "ThumbnailsMenuItem").PerformClick();
                Assert.Equal(TPTxViewStyle.ptvsThumbnails, list.ViewStyle);
                Assert.Equal(View.LargeIcon, view.View);
                Assert.Equal(96, view.LargeImageList.ImageSize.Width);
                Ui.Field<MenuItem>(form, "SmallIconsMenuItem").PerformClick();
                Assert.Equal(View.SmallIcon, view.View);
                Ui.Field<MenuItem>(form, "ListMenuItem").PerformClick();
                Assert.Equal(View.List, view.View);
            }
        }

        [Fact]
        public void L2_TheBoxesSwitchHotTrackMultiselectGridLinesRowSelectAndCheckBoxes()
        {
            string dir = Ui.Folder("L2cs", "a.txt", "b.txt");
            using (var form = new ShellList_CSharp.Form1())
            {
                form.Show();
                var list = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1");
                list.Folder.PathName = dir;
                var view = (ListView)list.GetOcx();
                Assert.False(view.MultiSelect);
                var boxes = new[] { "HotTrackCheckbox", "MultiselectCheckbox", "GridlinesCheckbox", "RowSelectCheckbox", "CheckBoxesCheckbox" };
                foreach (bool on in new[] { true, false })
                {
                    foreach (string box in boxes) Ui.Field<CheckBox>(form, box).Checked = on;
                    Assert.Equal(new[] { on, on, on, on, on }, new[] { view.HoverSelection, view.MultiSelect, view.GridLines, view.FullRowSelect, view.CheckBoxes });
                    // Both items were selected while the box was on; clearing it keeps one.
                    Assert.Equal(on ? 0 : 1, view.SelectedItems.Count);
                    foreach (ListViewItem item in view.Items) item.Selected = true;
                }
            }
        }

        [Fact]
        public void L3_TheFilterAppliesOnEnterAndOnLeavingTheBoxAndAnEmptyOneShowsAll()
        {
            string dir = Ui.Folder("L3cs", "sub/", "a.txt", "b.doc", "c.TXT");
            using (var form = new ShellList_CSharp.Form1())
            {
                form.Show();
                var list = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1");
                list.Folder.PathName = dir;
                var box = Ui.Field<TextBox>(form, "FileFilterEdit");
                box.Text = "*.txt";
                Ui.On(box, "OnKeyDown", new KeyEventArgs(Keys.Enter));
                Assert.Equal(new[] { "sub", "a.txt", "c.TXT" }, Ui.Names((ListView)list.GetOcx()));
                box.Text = "*.doc; c.*";
                Ui.On(box, "OnLeave", EventArgs.Empty);
                Assert.Equal(new[] { "sub", "b.doc", "c.TXT" }, Ui.Names((ListView)list.GetOcx()));
                box.Text = "";
                Ui.On(box, "OnKeyDown", new KeyEventArgs(Keys.Enter));
                Assert.Equal(4, list.Items.Count);
            }
        }

        [Fact]
        public void L4_ThePathLabelFollowsTheFolderTheUserOpens()
        {
            string dir = Ui.Folder("L4cs", "inner/");
            using (var form = new ShellList_CSharp.Form1())
            {
                form.Show();
                var list = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1");
                list.Folder.PathName = dir;
                var view = (ListView)list.GetOcx();
                view.Items[0].Selected = view.Items[0].Focused = true;
                Ui.On(view, "OnItemActivate", EventArgs.Empty);
                Assert.Equal(Path.Combine(dir, "inner"), Ui.Field<Label>(form, "pathnameLabel").Text);
            }
        }

        [Fact]
        public void L5_TheWhitespaceMenuPastesShowsFolderPropertiesAndMakesANewFolderToName()
        {
            string dir = Ui.Folder("L5cs"), file = Path.Combine(Ui.Folder("L5cs-source", "copied.txt"), "copied.txt");
            using (var form = new ShellList_CSharp.Form1())
            {
                form.Show();
                var list = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1");
                list.Folder.PathName = dir;
                var view = (ListView)list.GetOcx();
                Assert.True(Ui.Shows(Ui.Field<ContextMenu>(form, "WhitespaceContextmenu"), () => Ui.Click(view, MouseButtons.Right, 300, 200)));
                Clipboard.SetFileDropList(new StringCollection { file });
                Ui.Field<MenuItem>(form, "PasteToFolderMenuItem").PerformClick();
                Assert.True(File.Exists(Path.Combine(dir, "copied.txt")));
                Assert.Equal(new[] { "copied.txt" }, Ui.Names(view));
                bool shown = false;
                Ui.Answer("L5cs Properties", d => { shown = true; d.Close(); });
                Ui.Field<MenuItem>(form, "FolderPropertiesMenuItem").PerformClick();
                Assert.True(shown);
                Ui.Field<MenuItem>(form, "NewFolderMenuItem").PerformClick();
                var editor = (TextBox)form.ActiveControl;
                Assert.Equal("New Folder", editor.Text);
                editor.Text = "Named";
                Ui.On(editor, "OnKeyDown", new KeyEventArgs(Keys.Enter));
                Assert.True(Directory.Exists(Path.Combine(dir, "Named")));
                Assert.Equal(new[] { "Named", "copied.txt" }, Ui.Names(view));
            }
        }

        [Fact]
        public void L6_HighlightingAShellMenuItemPutsItsHintInTheStatusBar()
        {
            string dir = Ui.Folder("L6cs", "a.txt");
            using (var form = new ShellList_CSharp.Form1())
            {
                form.Show();
                var list = Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1");
                list.Folder.PathName = dir;
                var view = (ListView)list.GetOcx();
                view.Items[0].Selected = true;
                Ui.Click(view, MouseButtons.Right, view.Items[0].Bounds.X + 5, view.Items[0].Bounds.Y + 5);
                ContextMenuStrip menu = Ui.ShownMenu();
                Ui.On(menu.Items[2], "OnMouseEnter", EventArgs.Empty);
                Assert.Equal("Copies the selected items to the clipboard.", Ui.Field<StatusBar>(form, "statusBar1").Text);
                menu.Close();
            }
        }
    }
}
