Imports System.Linq
Imports welrelix.scpax

Public Class ShellTreeTests
    ''' <summary>
    ''' The user's home folder, which the tree names My Documents and the path box shows as its
    ''' path.
    ''' </summary>
    Private Shared ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)

    Private Shared Function Tree(form As Form) As TreeView
        Return CType(Field(Of AxDorraFenShTree)(form, "_AxDorraFenShTree1").GetOcx(), TreeView)
    End Function

    ''' <summary>A click on the node's label, as the user selects it.</summary>
    Private Shared Function SelectNode(view As TreeView, text As String) As TreeNode
        ' Only the root node's direct children are searched. First throws if no child has that
        ' text.
        Dim node = view.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = text)
        ' The click lands 2 pixels inside the node's bounds, on its label, as a user's selecting
        ' click would.
        Click(view, MouseButtons.Left, node.Bounds.X + 2, node.Bounds.Y + 2)
        Return node
    End Function

    ''' <summary>A click on a check box: OnClick turns it and raises Click.</summary>
    Private Shared Sub Tick(form As Form, name As String)
        ' CheckBox's protected OnClick is called through reflection, which turns the box and
        ' raises Click.
        GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Field(Of CheckBox)(form, name), New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SelectingAFolderShowsItsNameAndPathAndAVirtualFolderShowsNone()
        Using form As New ShellTree_VB.NET.Form1()
            form.Show()
            SelectNode(Tree(form), "My Documents")
            Assert.Equal("My Documents", Field(Of TextBox)(form, "_selectedFolderEdit").Text)
            Assert.Equal(Home, Field(Of TextBox)(form, "_selectedPathnameEdit").Text)
            SelectNode(Tree(form), "Network")
            Assert.Equal("Network", Field(Of TextBox)(form, "_selectedFolderEdit").Text)
            Assert.Equal("<none>", Field(Of TextBox)(form, "_selectedPathnameEdit").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheBoldBoxMakesTheSelectedNodeBoldAlsoBeforeAnyNodeIsChosen()
        Using form As New ShellTree_VB.NET.Form1()
            form.Show()
            ' Before any node is chosen, ticking bolds the tree's initially selected node.
            Tick(form, "_boldCheckBox")
            Assert.True(Tree(form).SelectedNode.NodeFont.Bold)
            Dim node = SelectNode(Tree(form), "My Computer")
            ' Selecting another node leaves the box unticked, so the next tick bolds that new
            ' node.
            Assert.False(Field(Of CheckBox)(form, "_boldCheckBox").Checked)
            Tick(form, "_boldCheckBox")
            Assert.True(node.NodeFont.Bold)
        End Using
    End Sub

    <Fact>
    Public Sub TheCheckBoxesBoxShowsTheTreesCheckBoxes()
        Using form As New ShellTree_VB.NET.Form1()
            form.Show()
            Tick(form, "_checkboxesCheckBox")
            Assert.True(Tree(form).CheckBoxes)
        End Using
    End Sub

    <Fact>
    Public Sub SetBaseFolderRootsTheTreeAtTheChosenFolderOnOKAndLeavesItOnCancel()
        Using form As New ShellTree_VB.NET.Form1()
            form.Show()
            ' The dialog is answered from a timer while it runs modal. The answer picks My
            ' Documents in the dialog's own tree and presses its AcceptButton.
            Answer("Browse for Folder", Sub(d)
                                            SelectNode(d.Controls.OfType(Of TreeView)().First(), "My Documents")
                                            CType(d.AcceptButton, Button).PerformClick()
                                        End Sub)
            Field(Of Button)(form, "_setBaseFolderButton").PerformClick()
            Assert.Equal("My Documents", Tree(form).Nodes(0).Text)
            ' The second dialog opens on the current base folder and is cancelled, so the base
            ' folder must stay at the home path.
            Answer("Browse for Folder", Sub(d)
                                            Assert.Equal("My Documents", d.Controls.OfType(Of TreeView)().First().SelectedNode.Text)
                                            CType(d.CancelButton, Button).PerformClick()
                                        End Sub)
            Field(Of Button)(form, "_setBaseFolderButton").PerformClick()
            Assert.Equal(Home, Field(Of AxDorraFenShTree)(form, "_AxDorraFenShTree1").BaseFolder.PathName)
        End Using
    End Sub

    <Fact>
    Public Sub HintsOfTheShellMenuShowInTheStatusBar()
        Using form As New ShellTree_VB.NET.Form1()
            form.Show()
            Dim view = Tree(form)
            ' The root's second child is right-clicked to get the shell menu for that folder.
            Dim node = view.Nodes(0).Nodes(1)
            Click(view, MouseButtons.Right, node.Bounds.X + 2, node.Bounds.Y + 2)
            Dim menu = ShownMenu()
            Dim delete = menu.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "&Delete")
            ' ToolStripItem.OnMouseEnter is protected, so it is invoked through reflection. The
            ' status text is checked after the menu closes, so closing the menu must not clear the
            ' hint.
            GetType(ToolStripItem).GetMethod("OnMouseEnter", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(delete, New Object() {EventArgs.Empty})
            menu.Close()
            Assert.Equal("Deletes the selected items.", Field(Of StatusBar)(form, "_statusBar1").Text)
        End Using
    End Sub
End Class
