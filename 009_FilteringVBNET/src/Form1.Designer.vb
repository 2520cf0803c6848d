Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'This method is required for Windows Form Designer support.
    'Do not change the method contents inside the source code editor. The Forms Designer might
    'not be able to load this method if it was changed manually.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.splitter1 = New System.Windows.Forms.Splitter
        Me.panel1 = New System.Windows.Forms.Panel
        Me.AxDorraFenShTree1 = New welrelix.scpax.AxDorraFenShTree
        Me.AxDorraFenShCombo1 = New welrelix.scpax.AxDorraFenShCombo
        Me.panel2 = New System.Windows.Forms.Panel
        Me.AxDorraFenShList1 = New welrelix.scpax.AxDorraFenShList
        Me.filterADriveCheckbox = New System.Windows.Forms.CheckBox
        Me.filterMyComputerCheckbox = New System.Windows.Forms.CheckBox
        Me.filterNetworkCheckbox = New System.Windows.Forms.CheckBox
        Me.AxDorraFenShUtils1 = New welrelix.scpax.AxDorraFenShUtils
        Me.panel1.SuspendLayout()
        CType(Me.AxDorraFenShTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxDorraFenShCombo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel2.SuspendLayout()
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxDorraFenShUtils1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitter1
        '
        Me.splitter1.Location = New System.Drawing.Point(240, 0)
        Me.splitter1.Name = "splitter1"
        Me.splitter1.Size = New System.Drawing.Size(8, 373)
        Me.splitter1.TabIndex = 8
        Me.splitter1.TabStop = False
        '
        'panel1
        '
        Me.panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShTree1, Me.AxDorraFenShCombo1})
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(240, 373)
        Me.panel1.TabIndex = 6
        '
        'AxDorraFenShTree1
        '
        Me.AxDorraFenShTree1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxDorraFenShTree1.ContainingControl = Me
        Me.AxDorraFenShTree1.Location = New System.Drawing.Point(8, 40)
        Me.AxDorraFenShTree1.Name = "AxDorraFenShTree1"
        Me.AxDorraFenShTree1.OcxState = CType(resources.GetObject("AxDorraFenShTree1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShTree1.Size = New System.Drawing.Size(232, 328)
        Me.AxDorraFenShTree1.TabIndex = 1
        '
        'AxDorraFenShCombo1
        '
        Me.AxDorraFenShCombo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxDorraFenShCombo1.ContainingControl = Me
        Me.AxDorraFenShCombo1.Enabled = True
        Me.AxDorraFenShCombo1.Location = New System.Drawing.Point(8, 8)
        Me.AxDorraFenShCombo1.Name = "AxDorraFenShCombo1"
        Me.AxDorraFenShCombo1.OcxState = CType(resources.GetObject("AxDorraFenShCombo1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShCombo1.Size = New System.Drawing.Size(232, 22)
        Me.AxDorraFenShCombo1.TabIndex = 0
        '
        'panel2
        '
        Me.panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShUtils1, Me.AxDorraFenShList1, Me.filterADriveCheckbox, Me.filterMyComputerCheckbox, Me.filterNetworkCheckbox})
        Me.panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.panel2.Location = New System.Drawing.Point(248, 0)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(320, 373)
        Me.panel2.TabIndex = 9
        '
        'AxDorraFenShList1
        '
        Me.AxDorraFenShList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxDorraFenShList1.ContainingControl = Me
        Me.AxDorraFenShList1.Location = New System.Drawing.Point(0, 40)
        Me.AxDorraFenShList1.Name = "AxDorraFenShList1"
        Me.AxDorraFenShList1.OcxState = CType(resources.GetObject("AxDorraFenShList1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShList1.Size = New System.Drawing.Size(312, 328)
        Me.AxDorraFenShList1.TabIndex = 3
        '
        'filterADriveCheckbox
        '
        Me.filterADriveCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.filterADriveCheckbox.Location = New System.Drawing.Point(240, 8)
        Me.filterADriveCheckbox.Name = "filterADriveCheckbox"
        Me.filterADriveCheckbox.Size = New System.Drawing.Size(80, 24)
        Me.filterADriveCheckbox.TabIndex = 2
        Me.filterADriveCheckbox.Text = "Filter &A:\"
        '
        'filterMyComputerCheckbox
        '
        Me.filterMyComputerCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.filterMyComputerCheckbox.Location = New System.Drawing.Point(112, 8)
        Me.filterMyComputerCheckbox.Name = "filterMyComputerCheckbox"
        Me.filterMyComputerCheckbox.Size = New System.Drawing.Size(128, 24)
        Me.filterMyComputerCheckbox.TabIndex = 1
        Me.filterMyComputerCheckbox.Text = "Filter My &Computer"
        '
        'filterNetworkCheckbox
        '
        Me.filterNetworkCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.filterNetworkCheckbox.Location = New System.Drawing.Point(8, 8)
        Me.filterNetworkCheckbox.Name = "filterNetworkCheckbox"
        Me.filterNetworkCheckbox.TabIndex = 0
        Me.filterNetworkCheckbox.Text = "&Filter Network"
        '
        'AxDorraFenShUtils1
        '
        Me.AxDorraFenShUtils1.ContainingControl = Me
        Me.AxDorraFenShUtils1.Enabled = True
        Me.AxDorraFenShUtils1.Location = New System.Drawing.Point(264, 328)
        Me.AxDorraFenShUtils1.Name = "AxDorraFenShUtils1"
        Me.AxDorraFenShUtils1.OcxState = CType(resources.GetObject("AxDorraFenShUtils1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShUtils1.Size = New System.Drawing.Size(32, 32)
        Me.AxDorraFenShUtils1.TabIndex = 4
        Me.AxDorraFenShUtils1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(568, 373)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panel2, Me.splitter1, Me.panel1})
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(576, 400)
        Me.Name = "Form1"
        Me.Text = "Shell Control Pack ActiveX - Filtering Example"
        Me.panel1.ResumeLayout(False)
        CType(Me.AxDorraFenShTree1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxDorraFenShCombo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2.ResumeLayout(False)
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxDorraFenShUtils1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents panel2 As System.Windows.Forms.Panel
    Friend WithEvents AxDorraFenShList1 As welrelix.scpax.AxDorraFenShList
    Friend WithEvents filterNetworkCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents filterMyComputerCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents AxDorraFenShCombo1 As welrelix.scpax.AxDorraFenShCombo
    Friend WithEvents AxDorraFenShTree1 As welrelix.scpax.AxDorraFenShTree
    Friend WithEvents AxDorraFenShUtils1 As welrelix.scpax.AxDorraFenShUtils
    Friend WithEvents filterADriveCheckbox As System.Windows.Forms.CheckBox

End Class
