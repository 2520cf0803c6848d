' Hosts a shell-folder list control on a form and wires its settings and events to ordinary
' Windows Forms controls. Checkboxes, the filter text box and the ViewStyle combo each write one
' property straight onto the list. View menu clicks only move the combo, whose
' SelectedIndexChanged handler sets ViewStyle, and the View menu reads ViewStyle back to check the
' matching item. Right-clicking empty space opens a context menu whose items run folder commands.
' Folder changes and popup hints from the list flow back into the path label and status bar.
Imports welrelix.scpax.interop
Partial Public Class Form1

    ''' <summary>
    ''' Application.Run blocks on the message loop until the form closes; the STA apartment is what
    ''' ActiveX controls such as this list require.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The filter is applied both on Enter and on losing focus, so pressing Enter and then tabbing
    ''' away assigns the same text twice.
    ''' </summary>
    Private Sub ApplyFilter()
        AxDorraFenShList1.FileFilter = FileFilterEdit.Text
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 raises SelectedIndexChanged when the index was previously -1,
    ''' which pushes the icon view style onto the list instead of reading its current style.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the ViewStyle combo selection to match that of our ShellList
        ViewStyleCombo.SelectedIndex = 0
        ' Set the pathname label to match that of our ShellList
        PathnameLabel.Text = AxDorraFenShList1.Folder.PathName
    End Sub

    Private Sub FileFilterEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FileFilterEdit.KeyDown
        If e.KeyCode = Keys.Enter Then ApplyFilter()
    End Sub

    Private Sub FileFilterEdit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileFilterEdit.Leave
        ApplyFilter()
    End Sub

    Private Sub ViewStyleCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewStyleCombo.SelectedIndexChanged
        ' Combo indices 0 to 4 map to these five styles in this order, and ViewMenuItems_Click
        ' uses the same mapping; any other index, including -1, leaves ViewStyle unchanged.
        Select Case ViewStyleCombo.SelectedIndex
            Case 0 : AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsIcon
            Case 1 : AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsSmallIcon
            Case 2 : AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsList
            Case 3 : AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsReport
            Case 4 : AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsThumbnails
        End Select
    End Sub

    Private Sub HotTrackCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HotTrackCheckbox.CheckedChanged
        AxDorraFenShList1.HotTrack = HotTrackCheckbox.Checked
    End Sub

    Private Sub MultiselectCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MultiselectCheckbox.CheckedChanged
        AxDorraFenShList1.MultiSelect = MultiselectCheckbox.Checked
    End Sub

    Private Sub GridlinesCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridlinesCheckbox.CheckedChanged
        AxDorraFenShList1.GridLines = GridlinesCheckbox.Checked
    End Sub

    Private Sub RowSelectCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RowSelectCheckbox.CheckedChanged
        AxDorraFenShList1.RowSelect = RowSelectCheckbox.Checked
    End Sub

    Private Sub AxDorraFenShList1_OnMouseUp(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShListEvents_OnMouseUpEvent) Handles AxDorraFenShList1.OnMouseUp
        Dim showContextMenu As Boolean
        ' Or does not short-circuit, so HitTestInfo is evaluated even when HitTest returns
        ' Nothing; the result is true when the point hits no item or the info reports Nowhere.
        showContextMenu = (AxDorraFenShList1.HitTest(e.ax, e.ay) Is Nothing Or AxDorraFenShList1.HitTestInfo(e.ax, e.ay).Nowhere)

        ' The menu opens only when aButton equals 2, the point is empty and no item is selected.
        If e.aButton = 2 And showContextMenu And AxDorraFenShList1.Selected Is Nothing Then
            ' The event gives coordinates relative to the list, so adding its Left and Top
            ' converts them to form coordinates; a click at (10, 20) on a list at Left 100, Top 50
            ' shows the menu at (110, 70).
            WhitespaceContextmenu.Show(Me, New Point(CInt(e.ax) + AxDorraFenShList1.Left, CInt(e.ay) + AxDorraFenShList1.Top))
        End If
    End Sub

    Private Sub AxDorraFenShList1_OnPopupHint(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxShListEvents_OnPopupHintEvent) Handles AxDorraFenShList1.OnPopupHint
        ' Show the selected menu item's hint in the status bar.
        StatusBar1.Text = e.aHint
    End Sub

    Private Sub PasteToFolderMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteToFolderMenuItem.Click
        ' To Paste a clipboard file into the current folder, you need to call DoCommandForFolder
        ' and give the "paste" verb.
        AxDorraFenShList1.DoCommandForFolder("paste")
    End Sub

    Private Sub FolderPropertiesMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderPropertiesMenuItem.Click
        ' To get the shell's folder properties dialog, you simply use the DoCommandForFolder method
        ' with the "properties" verb.
        AxDorraFenShList1.DoCommandForFolder("properties")
    End Sub

    Private Sub NewFolderMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewFolderMenuItem.Click
        ' We can use the optional start edit parameter of the CreateNewFolder function to start
        ' editing the text of the created Item.
        AxDorraFenShList1.CreateNewFolder(True)
    End Sub

    ''' <summary>
    ''' Because the checks are recomputed from ViewStyle each time the View menu is selected, they
    ''' stay correct even when the style was changed through the combo.
    ''' </summary>
    Private Sub ViewMenuItem_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewMenuItem.Select
        ' Update the checkstate of the "View" items
        IconsMenuItem.Checked = AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsIcon
        ' A style outside these five leaves every item unchecked.
        SmallIconsMenuItem.Checked = AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsSmallIcon
        ListMenuItem.Checked = AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsList
        ReportMenuItem.Checked = AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsReport
        ThumbnailsMenuItem.Checked = AxDorraFenShList1.ViewStyle = TPTxViewStyle.ptvsThumbnails
    End Sub

    ''' <summary>
    ''' Only the combo index is set here; the combo's SelectedIndexChanged handler then updates the
    ''' list. Choosing the style already shown raises no change event, so nothing is reapplied.
    ''' </summary>
    Private Sub ViewMenuItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IconsMenuItem.Click, SmallIconsMenuItem.Click, ListMenuItem.Click, ReportMenuItem.Click, ThumbnailsMenuItem.Click
        CType(sender, MenuItem).Checked = True

        If sender.Equals(IconsMenuItem) Then
            ViewStyleCombo.SelectedIndex = 0
        ElseIf sender.Equals(SmallIconsMenuItem) Then
            ViewStyleCombo.SelectedIndex = 1
        ElseIf sender.Equals(ListMenuItem) Then
            ViewStyleCombo.SelectedIndex = 2
        ElseIf sender.Equals(ReportMenuItem) Then
            ViewStyleCombo.SelectedIndex = 3
        ElseIf sender.Equals(ThumbnailsMenuItem) Then
            ViewStyleCombo.SelectedIndex = 4
        End If
    End Sub

    Private Sub CheckBoxesCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxesCheckbox.CheckedChanged
        AxDorraFenShList1.Checkboxes = CheckBoxesCheckbox.Checked
    End Sub

    ''' <summary>
    ''' Together with Form1_Load, this keeps the label in step with Folder.PathName after each
    ''' navigation.
    ''' </summary>
    Private Sub AxDorraFenShList1_OnFolderChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxDorraFenShList1.OnFolderChanged
        ' Display the pathname in the label
        PathnameLabel.Text = AxDorraFenShList1.Folder.PathName
    End Sub

End Class
