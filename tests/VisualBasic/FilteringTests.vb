Imports System.Linq
Imports welrelix.scpax
Imports welrelix.scpax.interop

Public Class FilteringTests
    <Fact>
    Public Sub F1_TheBoxesKeepNetworkAndMyComputerOutOfComboTreeAndListUntilCleared()
        Using form As New Filtering_VB.NET.Form1()
            form.Show()
            ' The list starts at the Desktop, so My Computer and Network are among its items as
            ' well as in the combo and under the tree's root.
            Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1").Folder.CSIDL = TPTxCSIDL.csidlDesktop
            Dim combo = CType(Field(Of AxDorraFenShCombo)(form, "_AxDorraFenShCombo1").GetOcx(), ComboBox)
            Dim tree = CType(Field(Of AxDorraFenShTree)(form, "_AxDorraFenShTree1").GetOcx(), TreeView)
            Dim shList = CType(Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1").GetOcx(), ListView)
            ' Returns the trimmed combo entries, the root node's children and the list's item
            ' names. They are read again on each call, so every assertion sees the filtering as it
            ' stands.
            Dim shown As Func(Of String()()) = Function() New String()() {
                combo.Items.Cast(Of Object)().Select(Function(i) i.ToString().Trim()).ToArray(),
                tree.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray(),
                Names(shList)}
            Assert.All(shown(), Sub(names) Assert.Contains("My Computer", names))
            ' Raising OnClick toggles a box just as a user's click does. With both boxes on, both
            ' folders disappear from all three views.
            [On](Field(Of CheckBox)(form, "_filterMyComputerCheckbox"), "OnClick", EventArgs.Empty)
            [On](Field(Of CheckBox)(form, "_filterNetworkCheckbox"), "OnClick", EventArgs.Empty)
            Assert.All(shown(), Sub(names) Assert.DoesNotContain("My Computer", names))
            Assert.All(shown(), Sub(names) Assert.DoesNotContain("Network", names))
            ' A second click clears only the My Computer filter, so My Computer comes back while
            ' Network stays hidden.
            [On](Field(Of CheckBox)(form, "_filterMyComputerCheckbox"), "OnClick", EventArgs.Empty)
            Assert.All(shown(), Sub(names) Assert.Contains("My Computer", names))
            Assert.All(shown(), Sub(names) Assert.DoesNotContain("Network", names))
            ' The list is moved into My Documents first. Clearing the Network filter must then
            ' leave My Documents as the tree's selected node.
            Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1").Folder.CSIDL = TPTxCSIDL.csidlPersonal
            [On](Field(Of CheckBox)(form, "_filterNetworkCheckbox"), "OnClick", EventArgs.Empty)
            Assert.True(tree.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "My Documents").IsSelected)
        End Using
    End Sub
End Class
