Imports welrelix.scpax

Public Class CustomMenuItemsTests
    <Fact>
    Public Sub M1_TheMenuLacksDeleteAndCutAndItsItemsAddTheSelectedPathsToList1Or2()
        Dim dir As String = Folder("M1vb", "a.txt", "b.txt")
        Using form As New CustomMenuItems_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            Dim files = DirectCast(list.GetOcx(), ListView)
            ' Item 1 is expected to be b.txt, which is why the expected path names b.txt.
            files.Items(1).Selected = True
            Dim expected = {IO.Path.Combine(dir, "b.txt")}
            ' The menu is opened afresh for each target because it is closed after every pick.
            For Each target As String In {"_listBox1", "_listBox2"}
                Click(files, MouseButtons.Right, files.Items(1).Bounds.X + 5, files.Items(1).Bounds.Y + 5)
                Dim menu As ContextMenuStrip = ShownMenu()
                ' The custom submenu leads the menu, and the shell verbs that follow lack Delete
                ' and Cut.
                Assert.Equal({"** Custom Items Live Here **", "", "&Open", "&Copy", "P&roperties"}, menu.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
                Dim custom = DirectCast(menu.Items(0), ToolStripMenuItem)
                Assert.True(custom.DropDownItems(0).Font.Bold)
                ' The first submenu entry fills _listBox1 and the second fills _listBox2, each
                ' with the full path of the selected item.
                custom.DropDownItems(If(target = "_listBox1", 0, 1)).PerformClick()
                menu.Close()
                Assert.Equal(expected, Field(Of ListBox)(form, target).Items.Cast(Of String)())
            Next
        End Using
    End Sub
End Class
