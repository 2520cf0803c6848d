Partial Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.ViewStylesPopupMenu = New System.Windows.Forms.ContextMenu
        Me.IconsMenuItem = New System.Windows.Forms.MenuItem
        Me.ListMenuItem = New System.Windows.Forms.MenuItem
        Me.DetailsMenuItem = New System.Windows.Forms.MenuItem
        Me.ThumbnailsMenuItem = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.AxDorraFenShCombo = New welrelix.scpax.AxDorraFenShCombo
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.GoUpButton = New System.Windows.Forms.ToolBarButton
        Me.Separator1 = New System.Windows.Forms.ToolBarButton
        Me.CutButton = New System.Windows.Forms.ToolBarButton
        Me.CopyButton = New System.Windows.Forms.ToolBarButton
        Me.PasteButton = New System.Windows.Forms.ToolBarButton
        Me.Separator3 = New System.Windows.Forms.ToolBarButton
        Me.DeleteButton = New System.Windows.Forms.ToolBarButton
        Me.Separator2 = New System.Windows.Forms.ToolBarButton
        Me.FavoritesButton = New System.Windows.Forms.ToolBarButton
        Me.DetailsButton = New System.Windows.Forms.ToolBarButton
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DorraFenShListContainer = New System.Windows.Forms.Panel
        Me.AxDorraFenShList = New welrelix.scpax.AxDorraFenShList
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.AxDorraFenShTree = New welrelix.scpax.AxDorraFenShTree
        Me.WhitespacePopupMenu = New System.Windows.Forms.ContextMenu
        Me.WViewStyleMenuItem = New System.Windows.Forms.MenuItem
        Me.WViewIconsMenuItem = New System.Windows.Forms.MenuItem
        Me.WViewListMenuItem = New System.Windows.Forms.MenuItem
        Me.WViewDetailsMenuItem = New System.Windows.Forms.MenuItem
        Me.WViewThumbnailsMenuItem = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.WPasteMenuItem = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.WNewFolderMenuItem = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.WPropertiesMenuItem = New System.Windows.Forms.MenuItem
        Me.Panel1.SuspendLayout()
        CType(Me.AxDorraFenShCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.DorraFenShListContainer.SuspendLayout()
        CType(Me.AxDorraFenShList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxDorraFenShTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ViewStylesPopupMenu
        '
        Me.ViewStylesPopupMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.IconsMenuItem, Me.ListMenuItem, Me.DetailsMenuItem, Me.ThumbnailsMenuItem})
        '
        'IconsMenuItem
        '
        Me.IconsMenuItem.Index = 0
        Me.IconsMenuItem.RadioCheck = True
        Me.IconsMenuItem.Text = "&Icons"
        '
        'ListMenuItem
        '
        Me.ListMenuItem.Index = 1
        Me.ListMenuItem.RadioCheck = True
        Me.ListMenuItem.Text = "&List"
        '
        'DetailsMenuItem
        '
        Me.DetailsMenuItem.Index = 2
        Me.DetailsMenuItem.RadioCheck = True
        Me.DetailsMenuItem.Text = "&Details"
        '
        'ThumbnailsMenuItem
        '
        Me.ThumbnailsMenuItem.Index = 3
        Me.ThumbnailsMenuItem.RadioCheck = True
        Me.ThumbnailsMenuItem.Text = "&Thumbnails"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShCombo, Me.ToolBar1})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 40)
        Me.Panel1.TabIndex = 5
        '
        'AxDorraFenShCombo
        '
        Me.AxDorraFenShCombo.ContainingControl = Me
        Me.AxDorraFenShCombo.Enabled = True
        Me.AxDorraFenShCombo.Location = New System.Drawing.Point(0, 8)
        Me.AxDorraFenShCombo.Name = "AxDorraFenShCombo"
        Me.AxDorraFenShCombo.OcxState = CType(resources.GetObject("AxDorraFenShCombo.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShCombo.Size = New System.Drawing.Size(216, 22)
        Me.AxDorraFenShCombo.TabIndex = 7
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.GoUpButton, Me.Separator1, Me.CutButton, Me.CopyButton, Me.PasteButton, Me.Separator3, Me.DeleteButton, Me.Separator2, Me.FavoritesButton, Me.DetailsButton})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(24, 24)
        Me.ToolBar1.Divider = False
        Me.ToolBar1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(224, 5)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(280, 31)
        Me.ToolBar1.TabIndex = 6
        Me.ToolBar1.Tag = ""
        '
        'GoUpButton
        '
        Me.GoUpButton.ImageIndex = 0
        Me.GoUpButton.ToolTipText = "Go Up"
        '
        'Separator1
        '
        Me.Separator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'CutButton
        '
        Me.CutButton.ImageIndex = 3
        Me.CutButton.ToolTipText = "Cut"
        '
        'CopyButton
        '
        Me.CopyButton.ImageIndex = 4
        Me.CopyButton.ToolTipText = "Copy"
        '
        'PasteButton
        '
        Me.PasteButton.ImageIndex = 5
        Me.PasteButton.ToolTipText = "Paste"
        '
        'Separator3
        '
        Me.Separator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'DeleteButton
        '
        Me.DeleteButton.ImageIndex = 1
        Me.DeleteButton.ToolTipText = "Delete"
        '
        'Separator2
        '
        Me.Separator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'FavoritesButton
        '
        Me.FavoritesButton.ImageIndex = 6
        Me.FavoritesButton.ToolTipText = "Favorites"
        '
        'DetailsButton
        '
        Me.DetailsButton.DropDownMenu = Me.ViewStylesPopupMenu
        Me.DetailsButton.ImageIndex = 2
        Me.DetailsButton.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.DetailsButton.ToolTipText = "Details"
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.StatusBar1.Location = New System.Drawing.Point(0, 343)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(512, 22)
        Me.StatusBar1.TabIndex = 6
        Me.StatusBar1.Text = "Right-click an icon and see menu hints here"
        '
        'Panel2
        '
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.DorraFenShListContainer, Me.Splitter1, Me.AxDorraFenShTree})
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Panel2.Location = New System.Drawing.Point(0, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(512, 303)
        Me.Panel2.TabIndex = 8
        '
        'DorraFenShListContainer
        '
        Me.DorraFenShListContainer.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShList})
        Me.DorraFenShListContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DorraFenShListContainer.Location = New System.Drawing.Point(208, 0)
        Me.DorraFenShListContainer.Name = "DorraFenShListContainer"
        Me.DorraFenShListContainer.Size = New System.Drawing.Size(304, 303)
        Me.DorraFenShListContainer.TabIndex = 9
        '
        'AxDorraFenShList
        '
        Me.AxDorraFenShList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.AxDorraFenShList.ContainingControl = Me
        Me.AxDorraFenShList.Name = "AxDorraFenShList"
        Me.AxDorraFenShList.OcxState = CType(resources.GetObject("AxDorraFenShList.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShList.Size = New System.Drawing.Size(304, 303)
        Me.AxDorraFenShList.TabIndex = 12
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 303)
        Me.Splitter1.TabIndex = 8
        Me.Splitter1.TabStop = False
        '
        'AxDorraFenShTree
        '
        Me.AxDorraFenShTree.ContainingControl = Me
        Me.AxDorraFenShTree.Dock = System.Windows.Forms.DockStyle.Left
        Me.AxDorraFenShTree.Name = "AxDorraFenShTree"
        Me.AxDorraFenShTree.OcxState = CType(resources.GetObject("AxDorraFenShTree.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShTree.Size = New System.Drawing.Size(200, 303)
        Me.AxDorraFenShTree.TabIndex = 0
        '
        'WhitespacePopupMenu
        '
        Me.WhitespacePopupMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.WViewStyleMenuItem, Me.MenuItem3, Me.WPasteMenuItem, Me.MenuItem5, Me.MenuItem1, Me.MenuItem6, Me.WPropertiesMenuItem})
        '
        'WViewStyleMenuItem
        '
        Me.WViewStyleMenuItem.Index = 0
        Me.WViewStyleMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.WViewIconsMenuItem, Me.WViewListMenuItem, Me.WViewDetailsMenuItem, Me.WViewThumbnailsMenuItem})
        Me.WViewStyleMenuItem.Text = "&View"
        '
        'WViewIconsMenuItem
        '
        Me.WViewIconsMenuItem.Index = 0
        Me.WViewIconsMenuItem.RadioCheck = True
        Me.WViewIconsMenuItem.Text = "&Icons"
        '
        'WViewListMenuItem
        '
        Me.WViewListMenuItem.Index = 1
        Me.WViewListMenuItem.RadioCheck = True
        Me.WViewListMenuItem.Text = "&List"
        '
        'WViewDetailsMenuItem
        '
        Me.WViewDetailsMenuItem.Index = 2
        Me.WViewDetailsMenuItem.RadioCheck = True
        Me.WViewDetailsMenuItem.Text = "&Details"
        '
        'WViewThumbnailsMenuItem
        '
        Me.WViewThumbnailsMenuItem.Index = 3
        Me.WViewThumbnailsMenuItem.RadioCheck = True
        Me.WViewThumbnailsMenuItem.Text = "&Thumbnails"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'WPasteMenuItem
        '
        Me.WPasteMenuItem.Index = 2
        Me.WPasteMenuItem.Text = "&Paste"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.WNewFolderMenuItem})
        Me.MenuItem1.Text = "&New"
        '
        'WNewFolderMenuItem
        '
        Me.WNewFolderMenuItem.Index = 0
        Me.WNewFolderMenuItem.Text = "&Folder"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "-"
        '
        'WPropertiesMenuItem
        '
        Me.WPropertiesMenuItem.Index = 6
        Me.WPropertiesMenuItem.Text = "P&roperties"
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 365)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel2, Me.StatusBar1, Me.Panel1})
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(520, 392)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shell Control Pack ActiveX VB.NET Example"
        Me.Panel1.ResumeLayout(False)
        CType(Me.AxDorraFenShCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.DorraFenShListContainer.ResumeLayout(False)
        CType(Me.AxDorraFenShList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxDorraFenShTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents ViewStylesPopupMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents IconsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ListMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents DetailsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ThumbnailsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents GoUpButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents DetailsButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents AxDorraFenShCombo As welrelix.scpax.AxDorraFenShCombo
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents AxDorraFenShTree As welrelix.scpax.AxDorraFenShTree
    Friend WithEvents AxDorraFenShList As welrelix.scpax.AxDorraFenShList
    Friend WithEvents WhitespacePopupMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Separator3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents WViewIconsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WViewListMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WViewDetailsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WViewThumbnailsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WViewStyleMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WPasteMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WNewFolderMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WPropertiesMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents DorraFenShListContainer As System.Windows.Forms.Panel
    Friend WithEvents Separator1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents CutButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents CopyButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents PasteButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents FavoritesButton As System.Windows.Forms.ToolBarButton

End Class
