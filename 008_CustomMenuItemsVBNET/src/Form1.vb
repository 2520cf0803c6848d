' Customises a shell context menu on the list control and copies chosen items into two list boxes.
' Before the menu pops up, it removes entries with command id 1017 or 1024 and inserts a top entry
' holding two sub-items. After a choice, the picked sub-item decides which list box receives the
' selected items. The popup handler stores the two sub-item ids in fields that the selection
' handler reads, so a popup must come before a selection.
Imports System.ComponentModel

Imports welrelix.scpax
Imports welrelix.scpax.interop

'/ <summary>
'/ Summary description for Form1.
'/ </summary>
Public Class Form1

    Const DELETE_ID As Integer = 1017
    Const CUT_ID As Integer = 1024

    Private FAddToList1ItemId As Integer
    Private FAddToList2ItemId As Integer

    <STAThread()>
    Shared Sub Main()
        Application.Run(New Form1)
    End Sub 'Main

    Public Sub New()
        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub 'New

    Private Sub AxDorraFenShList1_OnAfterShellMenuSelection(ByVal sender As Object, ByVal e As IPTxShListEvents_OnAfterShellMenuSelectionEvent) Handles AxDorraFenShList1.OnAfterShellMenuSelection
        Dim _list As ListBox = Nothing
        ' An id matching neither field leaves _list Nothing, so other menu choices add nothing.
        If e.aSelectedMenuItemId = FAddToList1ItemId Then
            _list = listBox1
        ElseIf e.aSelectedMenuItemId = FAddToList2ItemId Then
            _list = listBox2
        End If
        If _list IsNot Nothing Then
            For Each i As IPTxShListItem In e.aSelectedItems
                If i.IsFileSystem Then
                    _list.Items.Add(i.PathName)
                Else
                    _list.Items.Add(i.DisplayName)
                End If
            Next
        End If
    End Sub

    Private Sub AxDorraFenShList1_OnBeforeShellMenuPopup(ByVal sender As Object, ByVal e As IPTxShListEvents_OnBeforeShellMenuPopupEvent) Handles AxDorraFenShList1.OnBeforeShellMenuPopup
        ' Ids are taken fresh on each popup, and the second follows the first: 500 gives 500 and
        ' 501.
        FAddToList1ItemId = e.aNextCustomMenuId
        FAddToList2ItemId = FAddToList1ItemId + 1
        Dim i As IPTxMenuItem
        For Each i In e.aMenu.MenuItems
            If i.CommandId = DELETE_ID Or i.CommandId = CUT_ID Then
                e.aMenu.MenuItems.DeleteItem(i.Position)
            End If
        Next
        Dim LItem As IPTxMenuItem = e.aMenu.MenuItems.InsertItem(0, 0, "** Custom Items Live Here **")
        e.aMenu.MenuItems.InsertItem(1, 0, "-")
        LItem.Items.AppendItem(FAddToList1ItemId, "Add to List &1").DefaultItem = True
        LItem.Items.AppendItem(FAddToList2ItemId, "Add to List &2")
    End Sub
End Class
