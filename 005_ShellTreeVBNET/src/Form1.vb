' Mirrors a shell tree control's state into the form and lets the user push settings back. Popup
' hints go to the status bar, and each selection change fills the folder name, path and bold
' fields. The base folder is chosen through a folder browse dialog that starts at the current base
' folder.
Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub AxDorraFenShTree1_OnPopupHint(ByVal sender As System.Object, ByVal e As welrelix.scpax.IPTxShTreeEvents_OnPopupHintEvent) Handles AxDorraFenShTree1.OnPopupHint
        statusBar1.Text = e.aHint
    End Sub

    Private Sub setBaseFolderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles setBaseFolderButton.Click
        AxDorraFenShFolderBrowseDlg1.SelectedFolder = AxDorraFenShTree1.BaseFolder
        ' Show is called through the dialog's underlying OCX interface, and the base folder
        ' changes only when it returns True, so cancelling keeps it.
        If (CType(AxDorraFenShFolderBrowseDlg1.GetOcx(), welrelix.scpax.interop.IPTxShFolderBrowseDlg).Show()) Then
            AxDorraFenShTree1.BaseFolder = AxDorraFenShFolderBrowseDlg1.SelectedFolder
        End If
    End Sub

    Private Sub AxDorraFenShTree1_OnAfterSelChange(ByVal sender As System.Object, ByVal e As welrelix.scpax.IPTxShTreeEvents_OnAfterSelChangeEvent) Handles AxDorraFenShTree1.OnAfterSelChange
        selectedFolderEdit.Text = e.aSelectedNode.DisplayName
        selectedPathnameEdit.Text = e.aSelectedNode.PathName
        If selectedPathnameEdit.Text = "" Then
            selectedPathnameEdit.Text = "<none>"
        End If
        boldCheckBox.Checked = e.aSelectedNode.Bold
    End Sub

    ''' <summary>
    ''' Handling Click rather than CheckedChanged keeps the programmatic Checked assignment on
    ''' selection change from writing back to the node.
    ''' </summary>
    Private Sub boldCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boldCheckBox.Click
        AxDorraFenShTree1.SelectedNode.Bold = boldCheckBox.Checked
    End Sub

    Private Sub checkboxesCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkboxesCheckBox.CheckedChanged
        AxDorraFenShTree1.Checkboxes = checkboxesCheckBox.Checked
    End Sub

End Class
