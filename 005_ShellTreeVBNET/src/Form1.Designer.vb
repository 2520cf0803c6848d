<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    Friend WithEvents panel2 As System.Windows.Forms.Panel
    Friend WithEvents statusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents checkboxesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents boldCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents setBaseFolderButton As System.Windows.Forms.Button
    Friend WithEvents selectedPathnameEdit As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents selectedFolderEdit As System.Windows.Forms.TextBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents AxDorraFenShTree1 As welrelix.scpax.AxDorraFenShTree
    Friend WithEvents AxDorraFenShFolderBrowseDlg1 As welrelix.scpax.AxDorraFenShFolderBrowseDlg

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.AxDorraFenShTree1 = New welrelix.scpax.AxDorraFenShTree()
        Me.statusBar1 = New System.Windows.Forms.StatusBar()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.AxDorraFenShFolderBrowseDlg1 = New welrelix.scpax.AxDorraFenShFolderBrowseDlg()
        Me.checkboxesCheckBox = New System.Windows.Forms.CheckBox()
        Me.boldCheckBox = New System.Windows.Forms.CheckBox()
        Me.setBaseFolderButton = New System.Windows.Forms.Button()
        Me.selectedPathnameEdit = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.selectedFolderEdit = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.splitter1 = New System.Windows.Forms.Splitter()
        Me.panel2.SuspendLayout()
        CType(Me.AxDorraFenShTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        CType(Me.AxDorraFenShFolderBrowseDlg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel2
        '
        Me.panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShTree1})
        Me.panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(544, 335)
        Me.panel2.TabIndex = 7
        '
        'AxDorraFenShTree1
        '
        Me.AxDorraFenShTree1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxDorraFenShTree1.ContainingControl = Me
        Me.AxDorraFenShTree1.Location = New System.Drawing.Point(8, 8)
        Me.AxDorraFenShTree1.Name = "AxDorraFenShTree1"
        Me.AxDorraFenShTree1.OcxState = CType(resources.GetObject("AxDorraFenShTree1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShTree1.Size = New System.Drawing.Size(296, 320)
        Me.AxDorraFenShTree1.TabIndex = 0
        '
        'statusBar1
        '
        Me.statusBar1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.statusBar1.Location = New System.Drawing.Point(0, 335)
        Me.statusBar1.Name = "statusBar1"
        Me.statusBar1.Size = New System.Drawing.Size(544, 22)
        Me.statusBar1.TabIndex = 4
        Me.statusBar1.Text = "Right-click folder popup menu hints appear here"
        '
        'panel1
        '
        Me.panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShFolderBrowseDlg1, Me.checkboxesCheckBox, Me.boldCheckBox, Me.setBaseFolderButton, Me.selectedPathnameEdit, Me.label2, Me.selectedFolderEdit, Me.label1})
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.panel1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.panel1.Location = New System.Drawing.Point(312, 0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(232, 335)
        Me.panel1.TabIndex = 8
        '
        'AxDorraFenShFolderBrowseDlg1
        '
        Me.AxDorraFenShFolderBrowseDlg1.ContainingControl = Me
        Me.AxDorraFenShFolderBrowseDlg1.Enabled = True
        Me.AxDorraFenShFolderBrowseDlg1.Location = New System.Drawing.Point(192, 288)
        Me.AxDorraFenShFolderBrowseDlg1.Name = "AxDorraFenShFolderBrowseDlg1"
        Me.AxDorraFenShFolderBrowseDlg1.OcxState = CType(resources.GetObject("AxDorraFenShFolderBrowseDlg1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShFolderBrowseDlg1.Size = New System.Drawing.Size(32, 32)
        Me.AxDorraFenShFolderBrowseDlg1.TabIndex = 7
        '
        'checkboxesCheckBox
        '
        Me.checkboxesCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkboxesCheckBox.Location = New System.Drawing.Point(8, 208)
        Me.checkboxesCheckBox.Name = "checkboxesCheckBox"
        Me.checkboxesCheckBox.Size = New System.Drawing.Size(104, 16)
        Me.checkboxesCheckBox.TabIndex = 6
        Me.checkboxesCheckBox.Text = "&Checkboxes"
        '
        'boldCheckBox
        '
        Me.boldCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.boldCheckBox.Location = New System.Drawing.Point(8, 176)
        Me.boldCheckBox.Name = "boldCheckBox"
        Me.boldCheckBox.Size = New System.Drawing.Size(104, 16)
        Me.boldCheckBox.TabIndex = 5
        Me.boldCheckBox.Text = "&Bold"
        '
        'setBaseFolderButton
        '
        Me.setBaseFolderButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.setBaseFolderButton.Location = New System.Drawing.Point(8, 128)
        Me.setBaseFolderButton.Name = "setBaseFolderButton"
        Me.setBaseFolderButton.Size = New System.Drawing.Size(112, 23)
        Me.setBaseFolderButton.TabIndex = 4
        Me.setBaseFolderButton.Text = "Set Base Folder..."
        '
        'selectedPathnameEdit
        '
        Me.selectedPathnameEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.selectedPathnameEdit.Location = New System.Drawing.Point(8, 88)
        Me.selectedPathnameEdit.Name = "selectedPathnameEdit"
        Me.selectedPathnameEdit.Size = New System.Drawing.Size(216, 20)
        Me.selectedPathnameEdit.TabIndex = 3
        Me.selectedPathnameEdit.Text = ""
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(8, 72)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(101, 13)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Selected Pathname:"
        '
        'selectedFolderEdit
        '
        Me.selectedFolderEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.selectedFolderEdit.Location = New System.Drawing.Point(8, 32)
        Me.selectedFolderEdit.Name = "selectedFolderEdit"
        Me.selectedFolderEdit.Size = New System.Drawing.Size(216, 20)
        Me.selectedFolderEdit.TabIndex = 1
        Me.selectedFolderEdit.Text = ""
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(8, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(82, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Selected Folder:"
        '
        'splitter1
        '
        Me.splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.splitter1.Location = New System.Drawing.Point(307, 0)
        Me.splitter1.Name = "splitter1"
        Me.splitter1.Size = New System.Drawing.Size(5, 335)
        Me.splitter1.TabIndex = 9
        Me.splitter1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.splitter1, Me.panel1, Me.panel2, Me.statusBar1})
        Me.Name = "Form1"
        Me.Text = "Shell Control Pack ActiveX - ShellTree Example"
        Me.panel2.ResumeLayout(False)
        CType(Me.AxDorraFenShTree1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        CType(Me.AxDorraFenShFolderBrowseDlg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
