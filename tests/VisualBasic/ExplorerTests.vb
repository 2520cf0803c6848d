Imports System.Collections.Specialized
Imports System.IO
Imports System.Linq
Imports welrelix.scpax
Imports welrelix.scpax.interop

Public Class ExplorerTests
    ''' <summary>The Explorer form shown, its list in a folder of its own under $HOME.</summary>
    Private Shared Function ShowForm(folderName As String, ParamArray entries As String()) As Explorer_VB.NET.MainForm
        ' The list's folder is set only after Show. The tests then expect the combo and tree to
        ' follow it (see E1).
        Dim form As New Explorer_VB.NET.MainForm()
        form.Show()
        Field(Of AxDorraFenShList)(form, "_AxDorraFenShList").Folder.PathName = Folder(folderName, entries)
        Return form
    End Function

    ''' <summary>
    ''' These helpers, and the two that follow, read the wrapper field afresh on each call and cast
    ''' GetOcx to the Windows Forms control behind it, exposing items, nodes and selection to the
    ''' assertions.
    ''' </summary>
    Private Shared Function List(form As Form) As ListView
        Return CType(Field(Of AxDorraFenShList)(form, "_AxDorraFenShList").GetOcx(), ListView)
    End Function

    Private Shared Function Tree(form As Form) As TreeView
        Return CType(Field(Of AxDorraFenShTree)(form, "_AxDorraFenShTree").GetOcx(), TreeView)
    End Function

    Private Shared Function Combo(form As Form) As ComboBox
        Return CType(Field(Of AxDorraFenShCombo)(form, "_AxDorraFenShCombo").GetOcx(), ComboBox)
    End Function

    ''' <summary>Clicks a toolbar button; Mono's ToolBar takes the focus on a click.</summary>
    Private Shared Sub Button(form As Form, name As String)
        Dim toolBar = Field(Of ToolBar)(form, "_ToolBar1")
        ' The focus moves before the click event is raised, so the form meets the same focus
        ' sequence as with a real click.
        toolBar.Focus()
        ' The ToolBarButton field is named with a leading underscore, so callers pass bare names
        ' such as DetailsButton.
        [On](toolBar, "OnButtonClick", New ToolBarButtonClickEventArgs(Field(Of ToolBarButton)(form, "_" & name)))
    End Sub

    Private Shared Sub SelectItem(list As ListView, name As String)
        Dim item = list.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name)
        ' The item is both selected and focused, as after a real click on it. First throws if no
        ' item has that text.
        item.Selected = True
        item.Focused = True
    End Sub

    <Fact>
    Public Sub E1_ComboTreeAndListFollowOneFolder()
        ' Tree and combo already name E1vb, so both followed the list's folder set in ShowForm.
        Using form = ShowForm("E1vb", "inner/", "x.txt")
            Assert.Equal("E1vb", Tree(form).SelectedNode.Text)
            Assert.Equal("E1vb", Combo(form).Text.Trim())
            SelectItem(List(form), "inner")
            ' Activating inner opens it in the list, and the tree is expected to move down into
            ' the child node.
            [On](List(form), "OnItemActivate", EventArgs.Empty)
            Assert.Equal("inner", Tree(form).SelectedNode.Text)
            ' Moving the tree back to the parent drives the list and the combo back to E1vb.
            Tree(form).SelectedNode = Tree(form).SelectedNode.Parent
            Assert.Equal(New String() {"inner", "x.txt"}, Names(List(form)))
            Assert.Equal("E1vb", Combo(form).Text.Trim())
            ' Combo texts are compared after Trim. Setting SelectedIndex in code does not raise
            ' SelectionChangeCommitted, so OnSelectionChangeCommitted is raised by hand as a
            ' user's pick would.
            Combo(form).SelectedIndex = Combo(form).Items.Cast(Of Object)().ToList().FindIndex(Function(i) i.ToString().Trim() = "Network")
            [On](Combo(form), "OnSelectionChangeCommitted", EventArgs.Empty)
            Assert.Equal("Network", Tree(form).SelectedNode.Text)
            ' The Network folder is expected to list nothing in this setup.
            Assert.Empty(Names(List(form)))
        End Using
    End Sub

    <Fact>
    Public Sub E2_TheDetailsButtonStepsTheViewStylesAndBothMenusSetAndCheckThem()
        Using form = ShowForm("E2vb")
            Dim shList = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList")
            ' The four presses visit List, Report, Thumbnails and then Icon, so the press after
            ' Thumbnails returns to Icon.
            For Each style In New TPTxViewStyle() {TPTxViewStyle.ptvsList, TPTxViewStyle.ptvsReport, TPTxViewStyle.ptvsThumbnails, TPTxViewStyle.ptvsIcon}
                Button(form, "DetailsButton")
                Assert.Equal(style, shList.ViewStyle)
            Next
            Field(Of MenuItem)(form, "_ThumbnailsMenuItem").PerformClick()
            ' The popup event is raised before Checked is read, as opening the menu would.
            [On](Field(Of ContextMenu)(form, "_ViewStylesPopupMenu"), "OnPopup", EventArgs.Empty)
            Assert.True(Field(Of MenuItem)(form, "_ThumbnailsMenuItem").Checked)
            ' The whitespace menu's List item switches the underlying ListView to View.List, and
            ' on the next popup the check moves from Thumbnails to List.
            Field(Of MenuItem)(form, "_WViewListMenuItem").PerformClick()
            Assert.Equal(View.List, List(form).View)
            [On](Field(Of ContextMenu)(form, "_WhitespacePopupMenu"), "OnPopup", EventArgs.Empty)
            Assert.True(Field(Of MenuItem)(form, "_WViewListMenuItem").Checked)
            Assert.False(Field(Of MenuItem)(form, "_WViewThumbnailsMenuItem").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub E3_GoUpShowsTheParentFolder()
        Using form = ShowForm("E3vb")
            ' ShowForm put E3vb directly in $HOME, so one step up reaches the folder the tree
            ' names My Documents, whose listing includes E3vb.
            Button(form, "GoUpButton")
            Assert.Equal("My Documents", Tree(form).SelectedNode.Text)
            Assert.Contains("E3vb", Names(List(form)))
        End Using
    End Sub

    <Fact>
    Public Sub E4_TheVerbsGoToTheTreesFolderWhenTheTreeHasFocusElseToTheSelectedItems()
        Using form = ShowForm("E4vb", "a.txt", "keep.txt")
            Dim dir = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList").Folder.PathName
            ' With the list focused, Copy and Delete act on the selected a.txt.
            List(form).Focus()
            SelectItem(List(form), "a.txt")
            Button(form, "CopyButton")
            ' The clipboard's file drop list then holds exactly the full path of a.txt.
            Assert.Equal(New String() {Path.Combine(dir, "a.txt")}, Clipboard.GetFileDropList().Cast(Of String)())
            Button(form, "DeleteButton")
            Assert.Equal(New String() {"keep.txt"}, Names(List(form)))
            ' With the tree focused, Cut takes the tree's selected folder instead, which is the
            ' list's own folder, dir.
            Tree(form).Focus()
            Button(form, "CutButton")
            Assert.Equal(New String() {dir}, Clipboard.GetFileDropList().Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub E5_PasteMovesTheCutFilesIntoTheListsFolderAndIsOfferedOnlyWithAFileList()
        ' The source lives in its own folder, so its absence after Paste shows that the file was
        ' moved, not copied.
        Dim source = Path.Combine(Folder("E5vb-source", "moved.txt"), "moved.txt")
        Using form = ShowForm("E5vb")
            Dim paste = Field(Of MenuItem)(form, "_WPasteMenuItem")
            Dim menu = Field(Of ContextMenu)(form, "_WhitespacePopupMenu")
            ' With an empty clipboard, the popup handler disables Paste.
            Clipboard.Clear()
            [On](menu, "OnPopup", EventArgs.Empty)
            Assert.False(paste.Enabled)
            Dim data As New DataObject()
            data.SetFileDropList(New StringCollection From {source})
            ' The value 2 in the Preferred DropEffect stream is the shell's move effect, which
            ' marks the dropped files as cut. This is why the paste below moves the file.
            data.SetData("Preferred DropEffect", New MemoryStream(BitConverter.GetBytes(2)))
            ' True asks for the data to stay on the clipboard even after the application exits.
            Clipboard.SetDataObject(data, True)
            [On](menu, "OnPopup", EventArgs.Empty)
            Assert.True(paste.Enabled)
            paste.PerformClick()
            Assert.Equal(New String() {"moved.txt"}, Names(List(form)))
            Assert.False(File.Exists(source))
        End Using
    End Sub

    <Fact>
    Public Sub E6_ARightClickOnEmptySpaceOpensTheMenuWithNewFolderAndTheFoldersProperties()
        Using form = ShowForm("E6vb", "item.txt")
            Dim menu = Field(Of ContextMenu)(form, "_WhitespacePopupMenu")
            SelectItem(List(form), "item.txt")
            ' With an item selected, a right click at (300, 200), past the single item, does not
            ' open the whitespace menu. Once the selection is cleared, the same click does.
            Assert.False(Shows(menu, Sub() Click(List(form), MouseButtons.Right, 300, 200)))
            List(form).SelectedItems.Clear()
            Assert.True(Shows(menu, Sub() Click(List(form), MouseButtons.Right, 300, 200)))
            Dim shown = False
            ' Answer is armed before the click because the Properties dialog runs modal. The
            ' dialog's title is the folder name followed by Properties.
            Answer("E6vb Properties", Sub(d)
                                          shown = True
                                          d.Close()
                                      End Sub)
            Field(Of MenuItem)(form, "_WPropertiesMenuItem").PerformClick()
            Assert.True(shown)
            ' Focus goes back to the list before New Folder, whose name editor then becomes the
            ' form's active control.
            List(form).Focus()
            Field(Of MenuItem)(form, "_WNewFolderMenuItem").PerformClick()
            Assert.Equal("New Folder", CType(form.ActiveControl, TextBox).Text)
        End Using
    End Sub

    <Fact>
    Public Sub E7_FavoritesShowsTheFavoritesFolder()
        ' Favorites is made under $HOME, where the Favorites button is expected to find it.
        Folder("Favorites", "site.url")
        Using form = ShowForm("E7vb")
            Button(form, "FavoritesButton")
            Assert.Equal(New String() {"site.url"}, Names(List(form)))
        End Using
    End Sub

    <Fact>
    Public Sub E8_HighlightingAnItemOfTheListsOrTheTreesShellMenuShowsItsHint()
        Using form = ShowForm("E8vb", "a.txt")
            Dim status = Field(Of StatusBar)(form, "_StatusBar1")
            ' The tree's selected node is E8vb, the list's folder, so right-clicking it opens the
            ' shell menu for that folder.
            Dim node = Tree(form).SelectedNode.Bounds
            Click(Tree(form), MouseButtons.Right, node.X + 5, node.Y + 5)
            Dim menu = ShownMenu()
            ' Entering an item is the highlight that puts its hint in the status bar. In the
            ' tree's menu, item 1 carries the Cut hint.
            [On](menu.Items(1), "OnMouseEnter", EventArgs.Empty)
            Assert.Equal("Moves the selected items to the clipboard.", status.Text)
            menu.Close()
            SelectItem(List(form), "a.txt")
            Dim item = List(form).Items(0).Bounds
            Click(List(form), MouseButtons.Right, item.X + 5, item.Y + 5)
            menu = ShownMenu()
            ' In the item's menu, the first entry is Open.
            [On](menu.Items(0), "OnMouseEnter", EventArgs.Empty)
            Assert.Equal("Opens the selected item.", status.Text)
            menu.Close()
        End Using
    End Sub
End Class
