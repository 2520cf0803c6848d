' Hosts a shell list control that opens in the Personal folder and, before filling any folder
' other than the desktop, adds a custom "Go Up" item. The item carries the tag "tagGoUp", and the
' open and drag handlers find it by that tag. Opening it moves the list up a level, and the drag
' handlers keep it from being dragged or used as a drop target.
Imports System

Public Class Form1
    Inherits System.Windows.Forms.Form

    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub 'New

#Region " Auxiliary routines "

    ''' <summary>
    ''' Checks if the desktop folder is currently showing (so we won't add our
    ''' custom item to the list).
    ''' </summary>
    Private Function AxDorraFenShList1_IsShowingDesktopFolder() As Boolean
        Return AxDorraFenShList1.Folder.IdList = 0
    End Function 'AxDorraFenShList1_IsShowingDesktopFolder

#End Region

#Region " Events "

    Private Sub AxDorraFenShList1_OnBeforeFill(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles AxDorraFenShList1.OnBeforeFill
        ' Adds the item only while the list is still empty, so a fill that runs with items already
        ' present does not add a second Go Up entry.
        If Not AxDorraFenShList1_IsShowingDesktopFolder() And _
            AxDorraFenShList1.Items.Count = 0 Then
            ' The other handlers compare against this tag, so a change here must be matched in
            ' each of them.
            AxDorraFenShList1.AddCustomItem("Go Up", -1).Tag = "tagGoUp"
        End If
    End Sub 'AxDorraFenShList1_OnBeforeFill

    Private Sub AxDorraFenShList1_OnBeforeOpen(ByVal sender As Object, _
        ByVal e As welrelix.scpax.IPTxShListEvents_OnBeforeOpenEvent) Handles AxDorraFenShList1.OnBeforeOpen
        ' AndAlso skips reading Tag when nothing is selected.
        If Not AxDorraFenShList1.Selected Is Nothing AndAlso _
            AxDorraFenShList1.Selected.Tag = "tagGoUp" Then
            AxDorraFenShList1.GoUp(1)
        End If
    End Sub 'AxDorraFenShList1_OnBeforeOpen

    Private Sub AxDorraFenShList1_OnOleDragOver(ByVal sender As Object, _
        ByVal e As welrelix.scpax.IPTxShListEvents_OnOleDragOverEvent) Handles AxDorraFenShList1.OnOleDragOver
        ' HitTest returns Nothing when the pointer is over empty space, which the check below
        ' allows for.
        Dim item As welrelix.scpax.interop.IPTxShListItem = AxDorraFenShList1.HitTest(e.ax, e.ay)
        If Not item Is Nothing AndAlso item.Tag = "tagGoUp" Then
            ' An effect of zero refuses the drop onto the Go Up item.
            e.aEffect = 0
        End If
    End Sub 'AxDorraFenShList1_OnOleDragOver

    Private Sub AxDorraFenShList1_OnOleStartDrag(ByVal sender As Object, _
        ByVal e As welrelix.scpax.IPTxShListEvents_OnOleStartDragEvent) Handles AxDorraFenShList1.OnOleStartDrag
        ' Clearing the allowed effects stops the Go Up item from being dragged at all.
        If AxDorraFenShList1.Selected.Tag = "tagGoUp" Then e.aAllowedEffects = 0
    End Sub 'AxDorraFenShList1_OnOleStartDrag

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the starting folder, which in turn leads to the first fill.
        AxDorraFenShList1.Folder.CSIDL = welrelix.scpax.interop.TPTxCSIDL.csidlPersonal
    End Sub 'Form1_Load

#End Region

End Class
