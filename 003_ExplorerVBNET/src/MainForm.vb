' Builds a file-browser window around three shell controls: a tree, a combo box and a list. On
' load it links the combo to the tree and the tree to the list. Hover hints from the tree and list
' go to the status bar. Toolbar buttons, a view-style menu and a whitespace context menu switch
' the list's view style or send shell verbs. Item verbs go to the tree's selected node when the
' tree has focus, and otherwise to the list's selected items.
Imports welrelix.scpax.interop

Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' The single-threaded apartment is needed for the hosted ActiveX controls and for the
    ''' clipboard access used by the whitespace menu.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New MainForm)
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each hosted control's underlying OCX is cast to its interop type and assigned to the
        ' next control, so the combo holds the tree and the tree holds the list. This relies on
        ' the controls having been created by InitializeComponent in the constructor, which runs
        ' before Load.
        AxDorraFenShCombo.ShTree = CType(AxDorraFenShTree.GetOcx(), DorraFenShTree)
        AxDorraFenShTree.ShList = CType(AxDorraFenShList.GetOcx(), DorraFenShList)
    End Sub

    Private Sub AxDorraFenShList_OnPopupHint(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShListEvents_OnPopupHintEvent) Handles AxDorraFenShList.OnPopupHint
        StatusBar1.Text = e.aHint
    End Sub

    Private Sub AxDorraFenShTree_OnPopupHint(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShTreeEvents_OnPopupHintEvent) Handles AxDorraFenShTree.OnPopupHint
        StatusBar1.Text = e.aHint
    End Sub

    ''' <summary>
    ''' Shared by the view-style popup and the whitespace popup. An item is checked only when the
    ''' list's current style matches it, so a style outside these four leaves all four unchecked.
    ''' </summary>
    Private Sub CheckViewStyleMenuItem(ByRef ADetails As System.Windows.Forms.MenuItem, ByVal AList As System.Windows.Forms.MenuItem, ByVal AIcons As System.Windows.Forms.MenuItem, ByVal AThumbnails As System.Windows.Forms.MenuItem)
        ADetails.Checked = (AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsReport)
        AList.Checked = (AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsList)
        AIcons.Checked = (AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsIcon)
        AThumbnails.Checked = (AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsThumbnails)
    End Sub

    Private Sub ViewStylesPopupMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewStylesPopupMenu.Popup
        CheckViewStyleMenuItem(DetailsMenuItem, ListMenuItem, IconsMenuItem, ThumbnailsMenuItem)
    End Sub

    ''' <summary>
    ''' Each view-style handler serves both the popup menu item and its whitespace-menu counterpart.
    ''' </summary>
    Private Sub DetailsMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailsMenuItem.Click, WViewDetailsMenuItem.Click
        AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsReport
    End Sub

    Private Sub ListMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListMenuItem.Click, WViewListMenuItem.Click
        AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsList
    End Sub

    Private Sub IconsMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IconsMenuItem.Click, WViewIconsMenuItem.Click
        AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsIcon
    End Sub

    Private Sub ThumbnailsMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThumbnailsMenuItem.Click, WViewThumbnailsMenuItem.Click
        AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsThumbnails
    End Sub

    ''' <summary>
    ''' Any case other than a focused tree goes to the list, including when neither control has
    ''' focus.
    ''' </summary>
    Private Sub InvokeVerb(ByVal aVerb As String)
        If AxDorraFenShTree.Focused Then
            AxDorraFenShTree.SelectedNode.DoCommand(aVerb)
        Else
            AxDorraFenShList.DoCommandForAllSelected(aVerb)
        End If
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        If e.Button Is GoUpButton Then
            AxDorraFenShList.GoUp(1)
        ElseIf e.Button Is DeleteButton Then
            InvokeVerb("delete")
        ElseIf e.Button Is CutButton Then
            InvokeVerb("cut")
        ElseIf e.Button Is CopyButton Then
            InvokeVerb("copy")
        ElseIf e.Button Is PasteButton Then
            ' Paste always targets the list's current folder, whatever control has focus.
            AxDorraFenShList.DoCommandForFolder("paste")
        ElseIf e.Button Is FavoritesButton Then
            ' Navigates the list by assigning a special-folder identifier instead of a path.
            AxDorraFenShList.Folder.CSIDL = TPTxCSIDL.csidlFavorites
        ElseIf e.Button Is DetailsButton Then
            ' Cycles Icon to List, Report, Thumbnails and back to Icon. Any style outside that
            ' cycle restarts at Icon, so a list in Thumbnails goes to Icon.
            Select Case AxDorraFenShList.ViewStyle
                Case TPTxViewStyle.ptvsIcon : AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsList
                Case TPTxViewStyle.ptvsList : AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsReport
                Case TPTxViewStyle.ptvsReport : AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsThumbnails
                Case Else : AxDorraFenShList.ViewStyle = TPTxViewStyle.ptvsIcon
            End Select
        End If
    End Sub

    Private Sub AxDorraFenShList_OnMouseDown(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShListEvents_OnMouseDownEvent) Handles AxDorraFenShList.OnMouseDown
        ' If right-click on whitespace like in Windows Explorer (not on any item), display context menu...
        If AxDorraFenShList.HitTest(e.ax, e.ay) Is Nothing Or AxDorraFenShList.HitTestInfo(e.ax, e.ay).Nowhere Then
            ' Button 2 is the right button. The list gives list-relative coordinates, so
            ' adding Left and Top places the menu within DorraFenShListContainer.
            If (e.aButton = 2) And (AxDorraFenShList.Selected Is Nothing) Then
                WhitespacePopupMenu.Show(DorraFenShListContainer, New System.Drawing.Point(CType(e.ax, Integer) + AxDorraFenShList.Left, CType(e.ay, Integer) + AxDorraFenShList.Top))
            End If
        End If
    End Sub

    Private Sub WhitespacePopupMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles WhitespacePopupMenu.Popup
        CheckViewStyleMenuItem(WViewDetailsMenuItem, WViewListMenuItem, WViewIconsMenuItem, WViewThumbnailsMenuItem)
        ' When the clipboard holds no data object, the null-conditional call yields Nothing and If
        ' falls back to False. Otherwise Paste is enabled only if file-drop data is present, with
        ' format conversion allowed.
        WPasteMenuItem.Enabled = If(System.Windows.Forms.Clipboard.GetDataObject()?.GetDataPresent(DataFormats.FileDrop, True), False)
    End Sub

    Private Sub WPasteMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WPasteMenuItem.Click
        AxDorraFenShList.DoCommandForFolder("paste")
    End Sub

    Private Sub WPropertiesMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WPropertiesMenuItem.Click
        ' Properties applies to the folder being shown, not to any item, matching a click on
        ' whitespace.
        AxDorraFenShList.DoCommandForFolder("properties")
    End Sub

    Private Sub WNewFolderMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WNewFolderMenuItem.Click
        ' The new folder is created in whichever control has focus. When the tree lacks focus, the
        ' list is used.
        If AxDorraFenShTree.Focused Then
            AxDorraFenShTree.CreateNewFolder(True)
        Else
            AxDorraFenShList.CreateNewFolder(True)
        End If
    End Sub

End Class
