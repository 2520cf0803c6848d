Partial Public Class Form1
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents addChildFirstButton As System.Windows.Forms.Button
    Friend WithEvents addChildButton As System.Windows.Forms.Button
    Friend WithEvents insertButton As System.Windows.Forms.Button
    Friend WithEvents addFirstButton As System.Windows.Forms.Button
    Friend WithEvents addButton As System.Windows.Forms.Button
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents AxDorraFenShTree1 As welrelix.scpax.AxDorraFenShTree
    Friend WithEvents AxDorraFenShUtils1 As welrelix.scpax.AxDorraFenShUtils
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.addChildFirstButton = New System.Windows.Forms.Button()
        Me.addChildButton = New System.Windows.Forms.Button()
        Me.insertButton = New System.Windows.Forms.Button()
        Me.addFirstButton = New System.Windows.Forms.Button()
        Me.addButton = New System.Windows.Forms.Button()
        Me.label1 = New System.Windows.Forms.Label()
        Me.AxDorraFenShTree1 = New welrelix.scpax.AxDorraFenShTree()
        Me.AxDorraFenShUtils1 = New welrelix.scpax.AxDorraFenShUtils()
        CType(Me.AxDorraFenShTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxDorraFenShUtils1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'addChildFirstButton
        '
        Me.addChildFirstButton.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right))
        Me.addChildFirstButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.addChildFirstButton.Location = New System.Drawing.Point(304, 152)
        Me.addChildFirstButton.Name = "addChildFirstButton"
        Me.addChildFirstButton.Size = New System.Drawing.Size(96, 24)
        Me.addChildFirstButton.TabIndex = 12
        Me.addChildFirstButton.Text = "AddChildFirst"
        '
        'addChildButton
        '
        Me.addChildButton.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right))
        Me.addChildButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.addChildButton.Location = New System.Drawing.Point(304, 120)
        Me.addChildButton.Name = "addChildButton"
        Me.addChildButton.Size = New System.Drawing.Size(96, 24)
        Me.addChildButton.TabIndex = 11
        Me.addChildButton.Text = "AddChild"
        '
        'insertButton
        '
        Me.insertButton.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right))
        Me.insertButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.insertButton.Location = New System.Drawing.Point(304, 88)
        Me.insertButton.Name = "insertButton"
        Me.insertButton.Size = New System.Drawing.Size(96, 24)
        Me.insertButton.TabIndex = 10
        Me.insertButton.Text = "Insert"
        '
        'addFirstButton
        '
        Me.addFirstButton.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right))
        Me.addFirstButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.addFirstButton.Location = New System.Drawing.Point(304, 56)
        Me.addFirstButton.Name = "addFirstButton"
        Me.addFirstButton.Size = New System.Drawing.Size(96, 24)
        Me.addFirstButton.TabIndex = 9
        Me.addFirstButton.Text = "AddFirst"
        '
        'addButton
        '
        Me.addButton.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right))
        Me.addButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.addButton.Location = New System.Drawing.Point(304, 24)
        Me.addButton.Name = "addButton"
        Me.addButton.Size = New System.Drawing.Size(96, 24)
        Me.addButton.TabIndex = 8
        Me.addButton.Text = "Add"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 8)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(400, 16)
        Me.label1.TabIndex = 7
        Me.label1.Text = "This example shows the use of the DorraFenShTree.AddCustomNode method."
        '
        'AxDorraFenShTree1
        '
        Me.AxDorraFenShTree1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.AxDorraFenShTree1.Location = New System.Drawing.Point(8, 24)
        Me.AxDorraFenShTree1.Name = "AxDorraFenShTree1"
        Me.AxDorraFenShTree1.OcxState = CType(resources.GetObject("AxDorraFenShTree1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShTree1.Size = New System.Drawing.Size(288, 368)
        Me.AxDorraFenShTree1.TabIndex = 13
        '
        'AxDorraFenShUtils1
        '
        Me.AxDorraFenShUtils1.Enabled = True
        Me.AxDorraFenShUtils1.Location = New System.Drawing.Point(368, 360)
        Me.AxDorraFenShUtils1.Name = "AxDorraFenShUtils1"
        Me.AxDorraFenShUtils1.OcxState = CType(resources.GetObject("AxDorraFenShUtils1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShUtils1.Size = New System.Drawing.Size(32, 32)
        Me.AxDorraFenShUtils1.TabIndex = 14
        Me.AxDorraFenShUtils1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 397)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShUtils1, Me.AxDorraFenShTree1, Me.addChildFirstButton, Me.addChildButton, Me.insertButton, Me.addFirstButton, Me.addButton, Me.label1})
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(416, 424)
        Me.Name = "Form1"
        Me.Text = "Shell Control Pack ActiveX - AddCustomNode example"
        CType(Me.AxDorraFenShTree1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxDorraFenShUtils1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
