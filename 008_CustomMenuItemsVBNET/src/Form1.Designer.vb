Imports welrelix.scpax

Partial Public Class Form1
    Inherits Form

    Friend WithEvents label3 As Label
    Friend WithEvents label2 As Label
    Friend WithEvents label1 As Label
    Friend WithEvents listBox2 As ListBox
    Friend WithEvents listBox1 As ListBox
    Friend WithEvents AxDorraFenShList1 As AxDorraFenShList
    Private components As System.ComponentModel.IContainer

    '/ <summary>
    '/ Clean up any resources being used.
    '/ </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As New System.Resources.ResourceManager(GetType(Form1))
        Me.label3 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.listBox2 = New System.Windows.Forms.ListBox
        Me.listBox1 = New System.Windows.Forms.ListBox
        Me.AxDorraFenShList1 = New welrelix.scpax.AxDorraFenShList
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label3
        '
        Me.label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label3.Location = New System.Drawing.Point(8, 8)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(616, 40)
        Me.label3.TabIndex = 6
        Me.label3.Text = "This example adds menu items to the context menu of every list item. Select these" & _
            " menu items to copy the list item details into one of the list views. You can se" & _
            "lect multiple items. Also removes standard ""Cut"" and ""Delete"" menu items."
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(8, 312)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(30, 13)
        Me.label2.TabIndex = 10
        Me.label2.Text = "List 1"
        '
        'label1
        '
        Me.label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(8, 432)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(30, 13)
        Me.label1.TabIndex = 9
        Me.label1.Text = "List 2"
        '
        'listBox2
        '
        Me.listBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listBox2.Location = New System.Drawing.Point(8, 448)
        Me.listBox2.Name = "listBox2"
        Me.listBox2.Size = New System.Drawing.Size(616, 69)
        Me.listBox2.TabIndex = 8
        '
        'listBox1
        '
        Me.listBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listBox1.Location = New System.Drawing.Point(8, 328)
        Me.listBox1.Name = "listBox1"
        Me.listBox1.Size = New System.Drawing.Size(616, 95)
        Me.listBox1.TabIndex = 7
        '
        'AxDorraFenShList1
        '
        Me.AxDorraFenShList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxDorraFenShList1.Location = New System.Drawing.Point(8, 56)
        Me.AxDorraFenShList1.Name = "AxDorraFenShList1"
        Me.AxDorraFenShList1.OcxState = CType(resources.GetObject("AxDorraFenShList1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShList1.Size = New System.Drawing.Size(616, 248)
        Me.AxDorraFenShList1.TabIndex = 11
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(632, 525)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShList1, Me.label2, Me.label1, Me.listBox2, Me.listBox1, Me.label3})
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.MinimumSize = New System.Drawing.Size(640, 552)
        Me.Name = "Form1"
        Me.Text = "Shell Control Pack ActiveX - Custom Menu Items Example"
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
