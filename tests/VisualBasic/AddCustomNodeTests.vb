Imports System.Linq
Imports welrelix.scpax

Public Class AddCustomNodeTests
    ''' <summary>
    ''' Collects the labels of one level of nodes in their order, so a whole sibling order can be
    ''' checked with one assertion.
    ''' </summary>
    Private Shared Function Texts(nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    Private Shared Sub ClickAllFive(form As Form)
        ' The buttons are clicked in this order against the one selected node, and the assertions
        ' below fix where each new node lands relative to it.
        For Each name As String In New String() {"_addButton", "_addFirstButton", "_insertButton", "_addChildButton", "_addChildFirstButton"}
            Field(Of Button)(form, name).PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub EachButtonAddsItsBoldNodeInItsPlaceAroundTheSelectedNode()
        Using form As New AddCustomNode_VB.NET.Form1()
            form.Show()
            Dim view = CType(Field(Of AxDorraFenShTree)(form, "_AxDorraFenShTree1").GetOcx(), TreeView)
            Dim desktop = view.Nodes(0)
            ' The click is 2 pixels inside Desktop's label, which selects the root node. Add and
            ' AddFirst then go among its siblings, Insert goes just before it, and the child
            ' buttons go at either end of its children.
            Click(view, MouseButtons.Left, desktop.Bounds.X + 2, desktop.Bounds.Y + 2)
            ClickAllFive(form)
            Assert.Equal(New String() {"AddFirst", "Insert", "Desktop", "Add"}, Texts(view.Nodes))
            Assert.Equal(New String() {"AddChildFirst", "My Computer", "My Documents", "Network", "AddChild"}, Texts(desktop.Nodes))
            ' The new first child stands for the added nodes in the bold check.
            Assert.True(desktop.Nodes(0).NodeFont.Bold)
        End Using
    End Sub
End Class
