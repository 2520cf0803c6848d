''' <summary>
''' Shows a shell combo box, tree and list, and hides chosen entries from them according to three
''' checkboxes. On load it turns on auto-fill, links the combo to the tree and the tree to the list,
''' then refreshes all three. Each checkbox click refreshes them again. As each control adds entries
''' it raises OnBeforeAddItem, where the handlers reject the Network folder, the My Computer
''' (drives) folder or the A:\ drive when the matching box is checked.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Main entry point "

    ''' <summary>
    ''' STAThread is required because the form hosts COM ActiveX controls.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

#End Region

    ' Refresh all controls to reflect filtering changes
    Private Sub RefreshAll()
        CType(AxDorraFenShCombo1.GetOcx(), welrelix.scpax.interop.IPTxShCombo).Refresh()
        ' The tree's nodes and the list's items are cleared before their Refresh calls, so entries
        ' hidden or shown by a checkbox change do not linger from the previous fill.
        AxDorraFenShTree1.Nodes.Clear()
        CType(AxDorraFenShTree1.GetOcx(), welrelix.scpax.interop.IPTxShTree).Refresh()
        AxDorraFenShList1.Items.Clear()
        CType(AxDorraFenShList1.GetOcx(), welrelix.scpax.interop.IPTxShList).Refresh()
    End Sub

    ' Activate auto-fill
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AxDorraFenShTree1.AutoFill = True
        AxDorraFenShList1.AutoFill = True

        ' Link controls (enhance performance)
        AxDorraFenShCombo1.ShTree = CType(AxDorraFenShTree1.GetOcx(), welrelix.scpax.interop.DorraFenShTree)
        ' These links must be set before RefreshAll runs, because the first fill happens there.
        AxDorraFenShTree1.ShList = CType(AxDorraFenShList1.GetOcx(), welrelix.scpax.interop.DorraFenShList)

        RefreshAll()
    End Sub

    ' Respond to checkbox clicks
    Private Sub filterCheckbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filterNetworkCheckbox.Click, filterMyComputerCheckbox.Click, filterADriveCheckbox.Click
        ' One handler serves all three checkboxes, since every filter is read fresh from the
        ' Checked states during each refresh.
        RefreshAll()
    End Sub

    ' Determine if item should be filtered out from combobox
    Private Sub AxDorraFenShCombo1_OnBeforeAddItem(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShComboEvents_OnBeforeAddItemEvent) Handles AxDorraFenShCombo1.OnBeforeAddItem
        ' The combo uses aAllowAdd, where True keeps the item. Each test runs only while the item
        ' is still allowed, so an earlier rejection is never undone. For example, with the Network
        ' box checked and the Network folder arriving, aAllowAdd becomes False and the later tests
        ' are skipped.
        If (e.aAllowAdd And filterNetworkCheckbox.Checked) Then e.aAllowAdd = Not (AxDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, welrelix.scpax.interop.TPTxCSIDL.csidlNetwork))
        If (e.aAllowAdd And filterMyComputerCheckbox.Checked) Then e.aAllowAdd = Not (AxDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, welrelix.scpax.interop.TPTxCSIDL.csidlDrives))
        ' ToLower makes the match case-insensitive, so both "A:\" and "a:\" are rejected.
        If (e.aAllowAdd And filterADriveCheckbox.Checked) Then e.aAllowAdd = Not (e.aItem.PathName.ToLower.Equals("a:\"))
    End Sub

    ' Determine if item should be filtered out from treeview
    Private Sub AxDorraFenShTree1_OnBeforeAddItem(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShTreeEvents_OnBeforeAddItemEvent) Handles AxDorraFenShTree1.OnBeforeAddItem
        ' The tree and list use the inverse flag, aCancel, where True drops the entry. Each test
        ' runs only while the entry is not yet cancelled.
        If (Not (e.aCancel) And filterNetworkCheckbox.Checked) Then
            e.aCancel = AxDorraFenShUtils1.CSIDLEqualsIdList(e.aNode.AbsoluteIdList, welrelix.scpax.interop.TPTxCSIDL.csidlNetwork)
        End If
        If (Not (e.aCancel) And filterMyComputerCheckbox.Checked) Then
            e.aCancel = AxDorraFenShUtils1.CSIDLEqualsIdList(e.aNode.AbsoluteIdList, welrelix.scpax.interop.TPTxCSIDL.csidlDrives)
        End If
        If (Not (e.aCancel) And filterADriveCheckbox.Checked) Then
            ' This is the same case-insensitive A:\ match as the combo uses, applied to the node's
            ' path.
            e.aCancel = e.aNode.PathName.ToLower.Equals("a:\")
        End If
    End Sub

    ' Determine if item should be filtered out from listview
    Private Sub AxDorraFenShList1_OnBeforeAddItem(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShListEvents_OnBeforeAddItemEvent) Handles AxDorraFenShList1.OnBeforeAddItem
        If (Not (e.aCancel) And filterNetworkCheckbox.Checked) Then
            e.aCancel = AxDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, welrelix.scpax.interop.TPTxCSIDL.csidlNetwork)
        End If
        If (Not (e.aCancel) And filterMyComputerCheckbox.Checked) Then
            e.aCancel = AxDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, welrelix.scpax.interop.TPTxCSIDL.csidlDrives)
        End If
        If (Not (e.aCancel) And filterADriveCheckbox.Checked) Then
            ' This is the last list filter. An entry that passes all three tests keeps its aCancel
            ' as False and is added.
            e.aCancel = e.aItem.PathName.ToLower.Equals("a:\")
        End If
    End Sub

End Class
