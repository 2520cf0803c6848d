Imports System.IO
Imports welrelix.scpax

Public Class CustomItemsTests
    <Fact>
    Public Sub C1_GoUpComesFirstOpensTheParentCannotBeDraggedOrDroppedOnAndTheDesktopHasNone()
        ' C1vb, with a subfolder, is created directly in $HOME, the list's starting folder, so it
        ' appears there as a folder item to hover over.
        Folder("C1vb", "inner/")
        ' The dragged payload is one real file kept in a separate folder, so hovering over items
        ' never depends on the listed folder's contents.
        Dim dragged As New DataObject(DataFormats.FileDrop, {Path.Combine(Folder("C1vb-source", "x.txt"), "x.txt")})
        Using form As New CustomItems_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            Dim files = DirectCast(list.GetOcx(), ListView)
            Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), list.Folder.PathName)
            Assert.Equal("Go Up", files.Items(0).Text)
            ' The payload is hovered 5 pixels inside an item and the list's answer is read back
            ' from Effect, which starts at None. The point goes to screen coordinates because
            ' DragEventArgs carries screen positions.
            Dim dropOn = Function(item As ListViewItem) As DragDropEffects
                             Dim at As Point = files.PointToScreen(New Point(item.Bounds.X + 5, item.Bounds.Y + 5))
                             Dim e As New DragEventArgs(dragged, 0, at.X, at.Y, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
                             [On](files, "OnDragOver", e)
                             Return e.Effect
                         End Function
            ' Go Up refuses the drop, while a real folder picks Move out of the allowed Copy and
            ' Move.
            Assert.Equal(DragDropEffects.None, dropOn(files.Items(0)))
            Assert.Equal(DragDropEffects.Move, dropOn(files.FindItemWithText("C1vb")))
            ' A file dragged onto a folder moves there; a click on empty space afterwards selects nothing.
            list.Folder.PathName = Folder("C1vb-drag", "dest/", "a.txt", "b.txt")
            ' Aims 20 pixels into an item's bounds and converts to screen coordinates, since Press
            ' moves the real X pointer rather than calling handlers.
            Dim onItem = Function(text As String) files.PointToScreen(files.FindItemWithText(text).Bounds.Location + New Size(20, 20))
            Press(onItem("a.txt"), onItem("dest"))
            Assert.True(File.Exists(Path.Combine(list.Folder.PathName, "dest", "a.txt")))
            ' (300, 300) in the list's client area is taken to lie past the three items, on empty
            ' space.
            Press(files.PointToScreen(New Point(300, 300)))
            Assert.Equal(0, files.SelectedItems.Count)
            list.Folder.PathName = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            Dim allowed As Integer = -1
            ' The handler records the effects the list offers for the drag, then zeroes them.
            ' Recording 0 therefore shows that the list already forbids dragging Go Up, before any
            ' handler changes it.
            AddHandler list.OnOleStartDrag, Sub(s, e)
                                                allowed = e.aAllowedEffects
                                                e.aAllowedEffects = 0
                                            End Sub
            files.Items(0).Selected = True
            [On](files, "OnItemDrag", New ItemDragEventArgs(MouseButtons.Left, files.Items(0)))
            Assert.Equal(0, allowed)
            ' Go Up is still selected, so activating it leaves the home folder. The list is then
            ' expected to have IdList 0 and no Go Up item of its own.
            [On](files, "OnItemActivate", EventArgs.Empty)
            Assert.Equal(0, list.Folder.IdList)
            Assert.DoesNotContain("Go Up", Names(files))
        End Using
    End Sub
End Class
