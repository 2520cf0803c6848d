Imports welrelix.scpax
Imports welrelix.scpax.interop

Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private closedIconIndex As Integer
    Private openIconIndex As Integer

    ''' <summary>
    ''' ActiveX controls need a single-threaded apartment, so the STAThread attribute must stay on
    ''' this entry point.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub 'Main

    ''' <summary>
    ''' Both icon indexes are read once, before any button can be clicked, and every handler reuses
    ''' them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This gets the index of the image in the system imagelist that represents a icon for .txt files
        closedIconIndex = AxDorraFenShUtils1.GetImageIndexForExtension(".txt", False)
        'This gets the index of the image that represents a "open" icon for .txt files
        openIconIndex = AxDorraFenShUtils1.GetImageIndexForExtension(".txt", True)
    End Sub

    Private Sub addButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addButton.Click
        ' Each handler places the new node relative to the currently selected node, and only the
        ' attach mode and text differ between the five. Bold is set on the node the call returns.
        AxDorraFenShTree1.AddCustomNode(AxDorraFenShTree1.SelectedNode, "Add", closedIconIndex, openIconIndex, _
                            TPTxNodeAttachMode.ptnaAdd).Bold = True
    End Sub

    Private Sub addFirstButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addFirstButton.Click
        AxDorraFenShTree1.AddCustomNode(AxDorraFenShTree1.SelectedNode, "AddFirst", closedIconIndex, _
                openIconIndex, TPTxNodeAttachMode.ptnaAddFirst).Bold = True
    End Sub

    Private Sub insertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insertButton.Click
        AxDorraFenShTree1.AddCustomNode(AxDorraFenShTree1.SelectedNode, "Insert", closedIconIndex, _
            openIconIndex, TPTxNodeAttachMode.ptnaInsert).Bold = True
    End Sub

    Private Sub addChildButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addChildButton.Click
        AxDorraFenShTree1.AddCustomNode(AxDorraFenShTree1.SelectedNode, "AddChild", closedIconIndex, _
            openIconIndex, TPTxNodeAttachMode.ptnaAddChild).Bold = True
    End Sub

    Private Sub addChildFirstButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addChildFirstButton.Click
        AxDorraFenShTree1.AddCustomNode(AxDorraFenShTree1.SelectedNode, "AddChildFirst", closedIconIndex, _
            openIconIndex, TPTxNodeAttachMode.ptnaAddChildFirst).Bold = True
    End Sub

End Class
