Imports System.Collections.Specialized
Imports System.IO
Imports welrelix.scpax
Imports welrelix.scpax.interop

Public Class ShellListTests
    <Fact>
    Public Sub L1_TheComboAndTheViewMenuSetTheViewStyleAndTheMenuChecksFollowTheList()
        Using form As New ShellList_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            Dim files = DirectCast(list.GetOcx(), ListView)
            ' Combo index 3 is expected to be Report, which the ListView shows as View.Details.
            Field(Of ComboBox)(form, "_ViewStyleCombo").SelectedIndex = 3
            Assert.Equal(View.Details, files.View)
            ' PerformSelect raises the View menu's Select, after which the item checks match the
            ' list's current style.
            Field(Of MenuItem)(form, "_ViewMenuItem").PerformSelect()
            Assert.True(Field(Of MenuItem)(form, "_ReportMenuItem").Checked)
            Assert.False(Field(Of MenuItem)(form, "_IconsMenuItem").Checked)
            Field(Of MenuItem)(form, "_ThumbnailsMenuItem").PerformClick()
            Assert.Equal(TPTxViewStyle.ptvsThumbnails, list.ViewStyle)
            ' In Thumbnails mode, the large image list holds 96-pixel-wide images.
            Assert.Equal(96, files.LargeImageList.ImageSize.Width)
            Field(Of MenuItem)(form, "_SmallIconsMenuItem").PerformClick()
            Assert.Equal(View.SmallIcon, files.View)
            Field(Of MenuItem)(form, "_ListMenuItem").PerformClick()
            Assert.Equal(View.List, files.View)
        End Using
    End Sub

    <Fact>
    Public Sub L2_TheBoxesSwitchHotTrackMultiselectGridLinesRowSelectAndCheckBoxes()
        Dim dir As String = Folder("L2vb", "a.txt", "b.txt")
        Using form As New ShellList_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            Dim files = DirectCast(list.GetOcx(), ListView)
            ' Multiselect starts off, so the first pass really switches it on.
            Assert.False(files.MultiSelect)
            ' The first pass turns all five boxes on and the second turns them off. HotTrack maps
            ' to HoverSelection and RowSelect to FullRowSelect.
            For Each isOn As Boolean In {True, False}
                For Each box As String In {"_HotTrackCheckbox", "_MultiselectCheckbox", "_GridlinesCheckbox", "_RowSelectCheckbox", "_CheckBoxesCheckbox"}
                    Field(Of CheckBox)(form, box).Checked = isOn
                Next
                Assert.Equal({isOn, isOn, isOn, isOn, isOn}, {files.HoverSelection, files.MultiSelect, files.GridLines, files.FullRowSelect, files.CheckBoxes})
                ' Both items were selected while the box was on; clearing it keeps one.
                Assert.Equal(If(isOn, 0, 1), files.SelectedItems.Count)
                ' Selecting every item at the end of each pass means the second pass starts with
                ' both items selected.
                For Each item As ListViewItem In files.Items
                    item.Selected = True
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub L3_TheFilterAppliesOnEnterAndOnLeavingTheBoxAndAnEmptyOneShowsAll()
        Dim dir As String = Folder("L3vb", "sub/", "a.txt", "b.doc", "c.TXT")
        Using form As New ShellList_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            Dim box = Field(Of TextBox)(form, "_FileFilterEdit")
            box.Text = "*.txt"
            [On](box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            ' Folders stay listed under any filter, and matching ignores case, so c.TXT passes
            ' *.txt while b.doc is dropped.
            Assert.Equal({"sub", "a.txt", "c.TXT"}, Names(DirectCast(list.GetOcx(), ListView)))
            ' Patterns are split at ';' with spaces allowed. Leaving the box applies the filter
            ' just as Enter does, which here gives b.doc through *.doc and c.TXT through c.*.
            box.Text = "*.doc; c.*"
            [On](box, "OnLeave", EventArgs.Empty)
            Assert.Equal({"sub", "b.doc", "c.TXT"}, Names(DirectCast(list.GetOcx(), ListView)))
            box.Text = ""
            [On](box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            ' With an empty filter, all four entries return: sub, a.txt, b.doc and c.TXT.
            Assert.Equal(4, list.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub L4_ThePathLabelFollowsTheFolderTheUserOpens()
        Dim dir As String = Folder("L4vb", "inner/")
        Using form As New ShellList_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            Dim files = DirectCast(list.GetOcx(), ListView)
            ' Item 0 is inner, the folder's only entry.
            files.Items(0).Selected = True
            files.Items(0).Focused = True
            [On](files, "OnItemActivate", EventArgs.Empty)
            ' The label shows the opened folder's full file-system path.
            Assert.Equal(Path.Combine(dir, "inner"), Field(Of Label)(form, "_PathnameLabel").Text)
        End Using
    End Sub

    <Fact>
    Public Sub L5_TheWhitespaceMenuPastesShowsFolderPropertiesAndMakesANewFolderToName()
        Dim dir As String = Folder("L5vb")
        ' The source file sits in another folder, so the paste has to bring it into the empty
        ' L5vb.
        Dim file As String = Path.Combine(Folder("L5vb-source", "copied.txt"), "copied.txt")
        Using form As New ShellList_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            Dim files = DirectCast(list.GetOcx(), ListView)
            ' L5vb is empty, so (300, 200) is empty space and the whitespace menu opens.
            Assert.True(Shows(Field(Of ContextMenu)(form, "_WhitespaceContextmenu"), Sub() Click(files, MouseButtons.Right, 300, 200)))
            Clipboard.SetFileDropList(New StringCollection From {file})
            Field(Of MenuItem)(form, "_PasteToFolderMenuItem").PerformClick()
            Assert.Equal({"copied.txt"}, Names(files))
            Dim shown As Boolean = False
            ' Armed before the click because the folder's Properties dialog runs modal.
            Answer("L5vb Properties", Sub(d)
                                          shown = True
                                          d.Close()
                                      End Sub)
            Field(Of MenuItem)(form, "_FolderPropertiesMenuItem").PerformClick()
            Assert.True(shown)
            Field(Of MenuItem)(form, "_NewFolderMenuItem").PerformClick()
            Dim editor = DirectCast(form.ActiveControl, TextBox)
            Assert.Equal("New Folder", editor.Text)
            editor.Text = "Named"
            ' Enter commits the typed name, so the new folder is created as Named, not New Folder.
            [On](editor, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.True(Directory.Exists(Path.Combine(dir, "Named")))
            ' The new folder is listed ahead of the pasted file.
            Assert.Equal({"Named", "copied.txt"}, Names(files))
        End Using
    End Sub

    <Fact>
    Public Sub L6_HighlightingAShellMenuItemPutsItsHintInTheStatusBar()
        Dim dir As String = Folder("L6vb", "a.txt")
        Using form As New ShellList_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            Dim files = DirectCast(list.GetOcx(), ListView)
            ' a.txt is selected first so that the right click opens the item's shell menu.
            files.Items(0).Selected = True
            Click(files, MouseButtons.Right, files.Items(0).Bounds.X + 5, files.Items(0).Bounds.Y + 5)
            Dim menu As ContextMenuStrip = ShownMenu()
            ' In this item menu, entry 2 is Copy, and entering it puts Copy's hint in the status
            ' bar.
            [On](menu.Items(2), "OnMouseEnter", EventArgs.Empty)
            Assert.Equal("Copies the selected items to the clipboard.", Field(Of StatusBar)(form, "_StatusBar1").Text)
            menu.Close()
        End Using
    End Sub
End Class
