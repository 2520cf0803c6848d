Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents AxDorraFenShList1 As welrelix.scpax.AxDorraFenShList
    Friend WithEvents WhitespaceContextmenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ViewStyleCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FileFilterEdit As System.Windows.Forms.TextBox
    Friend WithEvents MultiselectCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents GridlinesCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents RowSelectCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents HotTrackCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents PasteToFolderMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents NewFolderMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents FolderPropertiesMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ViewMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents IconsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SmallIconsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ListMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ReportMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ThumbnailsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents CheckBoxesCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PathnameLabel As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.AxDorraFenShList1 = New welrelix.scpax.AxDorraFenShList()
        Me.WhitespaceContextmenu = New System.Windows.Forms.ContextMenu()
        Me.ViewMenuItem = New System.Windows.Forms.MenuItem()
        Me.IconsMenuItem = New System.Windows.Forms.MenuItem()
        Me.SmallIconsMenuItem = New System.Windows.Forms.MenuItem()
        Me.ListMenuItem = New System.Windows.Forms.MenuItem()
        Me.ReportMenuItem = New System.Windows.Forms.MenuItem()
        Me.ThumbnailsMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.PasteToFolderMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.NewFolderMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.FolderPropertiesMenuItem = New System.Windows.Forms.MenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.CheckBoxesCheckbox = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ViewStyleCombo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FileFilterEdit = New System.Windows.Forms.TextBox()
        Me.MultiselectCheckbox = New System.Windows.Forms.CheckBox()
        Me.GridlinesCheckbox = New System.Windows.Forms.CheckBox()
        Me.RowSelectCheckbox = New System.Windows.Forms.CheckBox()
        Me.HotTrackCheckbox = New System.Windows.Forms.CheckBox()
        Me.PathnameLabel = New System.Windows.Forms.Label()
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxDorraFenShList1
        '
        Me.AxDorraFenShList1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.AxDorraFenShList1.Location = New System.Drawing.Point(8, 24)
        Me.AxDorraFenShList1.Name = "AxDorraFenShList1"
        Me.AxDorraFenShList1.OcxState = CType(resources.GetObject("AxDorraFenShList1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShList1.Size = New System.Drawing.Size(648, 424)
        Me.AxDorraFenShList1.TabIndex = 1
        '
        'WhitespaceContextmenu
        '
        Me.WhitespaceContextmenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewMenuItem, Me.MenuItem7, Me.PasteToFolderMenuItem, Me.MenuItem9, Me.NewFolderMenuItem, Me.MenuItem11, Me.FolderPropertiesMenuItem})
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Index = 0
        Me.ViewMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.IconsMenuItem, Me.SmallIconsMenuItem, Me.ListMenuItem, Me.ReportMenuItem, Me.ThumbnailsMenuItem})
        Me.ViewMenuItem.Text = "&View"
        '
        'IconsMenuItem
        '
        Me.IconsMenuItem.Checked = True
        Me.IconsMenuItem.Index = 0
        Me.IconsMenuItem.RadioCheck = True
        Me.IconsMenuItem.Text = "&Icons"
        '
        'SmallIconsMenuItem
        '
        Me.SmallIconsMenuItem.Index = 1
        Me.SmallIconsMenuItem.RadioCheck = True
        Me.SmallIconsMenuItem.Text = "&Small Icons"
        '
        'ListMenuItem
        '
        Me.ListMenuItem.Index = 2
        Me.ListMenuItem.RadioCheck = True
        Me.ListMenuItem.Text = "&List"
        '
        'ReportMenuItem
        '
        Me.ReportMenuItem.Index = 3
        Me.ReportMenuItem.RadioCheck = True
        Me.ReportMenuItem.Text = "&Report"
        '
        'ThumbnailsMenuItem
        '
        Me.ThumbnailsMenuItem.Index = 4
        Me.ThumbnailsMenuItem.RadioCheck = True
        Me.ThumbnailsMenuItem.Text = "&Thumbnails"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'PasteToFolderMenuItem
        '
        Me.PasteToFolderMenuItem.Index = 2
        Me.PasteToFolderMenuItem.Text = "&Paste"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "-"
        '
        'NewFolderMenuItem
        '
        Me.NewFolderMenuItem.Index = 4
        Me.NewFolderMenuItem.Text = "&New Folder"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 5
        Me.MenuItem11.Text = "-"
        '
        'FolderPropertiesMenuItem
        '
        Me.FolderPropertiesMenuItem.Index = 6
        Me.FolderPropertiesMenuItem.Text = "P&roperites..."
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 591)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(664, 22)
        Me.StatusBar1.TabIndex = 4
        Me.StatusBar1.Text = "Context menu hints appear here"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Splitter1, Me.CheckBoxesCheckbox, Me.Label3, Me.Label2, Me.ViewStyleCombo, Me.Label1, Me.FileFilterEdit, Me.MultiselectCheckbox, Me.GridlinesCheckbox, Me.RowSelectCheckbox, Me.HotTrackCheckbox})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 455)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 136)
        Me.Panel1.TabIndex = 5
        '
        'Splitter1
        '
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 132)
        Me.Splitter1.TabIndex = 16
        Me.Splitter1.TabStop = False
        '
        'CheckBoxesCheckbox
        '
        Me.CheckBoxesCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxesCheckbox.Location = New System.Drawing.Point(16, 104)
        Me.CheckBoxesCheckbox.Name = "CheckBoxesCheckbox"
        Me.CheckBoxesCheckbox.TabIndex = 15
        Me.CheckBoxesCheckbox.Text = "&Checkboxes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label3.Location = New System.Drawing.Point(416, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "e.g. *.txt;*.doc   Press Enter to apply"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(136, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "&View Style:"
        '
        'ViewStyleCombo
        '
        Me.ViewStyleCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ViewStyleCombo.Items.AddRange(New Object() {"ptvsIcon", "ptvsSmallIcon", "ptvsList", "ptvsReport", "ptvsThumbnails"})
        Me.ViewStyleCombo.Location = New System.Drawing.Point(200, 48)
        Me.ViewStyleCombo.Name = "ViewStyleCombo"
        Me.ViewStyleCombo.Size = New System.Drawing.Size(208, 21)
        Me.ViewStyleCombo.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(136, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "&File Filter:"
        '
        'FileFilterEdit
        '
        Me.FileFilterEdit.Location = New System.Drawing.Point(200, 16)
        Me.FileFilterEdit.Name = "FileFilterEdit"
        Me.FileFilterEdit.Size = New System.Drawing.Size(208, 20)
        Me.FileFilterEdit.TabIndex = 10
        Me.FileFilterEdit.Text = ""
        '
        'MultiselectCheckbox
        '
        Me.MultiselectCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MultiselectCheckbox.Location = New System.Drawing.Point(16, 80)
        Me.MultiselectCheckbox.Name = "MultiselectCheckbox"
        Me.MultiselectCheckbox.TabIndex = 9
        Me.MultiselectCheckbox.Text = "&Multiselect"
        '
        'GridlinesCheckbox
        '
        Me.GridlinesCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GridlinesCheckbox.Location = New System.Drawing.Point(16, 56)
        Me.GridlinesCheckbox.Name = "GridlinesCheckbox"
        Me.GridlinesCheckbox.TabIndex = 8
        Me.GridlinesCheckbox.Text = "&Gridlines"
        '
        'RowSelectCheckbox
        '
        Me.RowSelectCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RowSelectCheckbox.Location = New System.Drawing.Point(16, 32)
        Me.RowSelectCheckbox.Name = "RowSelectCheckbox"
        Me.RowSelectCheckbox.TabIndex = 7
        Me.RowSelectCheckbox.Text = "&Row Select"
        '
        'HotTrackCheckbox
        '
        Me.HotTrackCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HotTrackCheckbox.Location = New System.Drawing.Point(16, 8)
        Me.HotTrackCheckbox.Name = "HotTrackCheckbox"
        Me.HotTrackCheckbox.TabIndex = 6
        Me.HotTrackCheckbox.Text = "&Hot Track"
        '
        'PathnameLabel
        '
        Me.PathnameLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PathnameLabel.Location = New System.Drawing.Point(8, 8)
        Me.PathnameLabel.Name = "PathnameLabel"
        Me.PathnameLabel.Size = New System.Drawing.Size(640, 16)
        Me.PathnameLabel.TabIndex = 9
        Me.PathnameLabel.Text = "Folder pathname"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 613)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PathnameLabel, Me.Panel1, Me.StatusBar1, Me.AxDorraFenShList1})
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Name = "Form1"
        Me.Tag = ""
        Me.Text = "ShellList VB7 Example"
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
