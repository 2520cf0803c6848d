Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents AxDorraFenShList1 As welrelix.scpax.AxDorraFenShList
    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub 'Dispose


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.label1 = New System.Windows.Forms.Label
        Me.AxDorraFenShList1 = New welrelix.scpax.AxDorraFenShList
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.label1.Location = New System.Drawing.Point(432, 8)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(152, 80)
        Me.label1.TabIndex = 2
        Me.label1.Text = "This example adds a custom ""Go Up"" item to the list. Double-click this item to na" & _
            "vigate up to the parent folder."
        '
        'AxDorraFenShList1
        '
        Me.AxDorraFenShList1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.AxDorraFenShList1.Location = New System.Drawing.Point(8, 8)
        Me.AxDorraFenShList1.Name = "AxDorraFenShList1"
        Me.AxDorraFenShList1.OcxState = CType(resources.GetObject("AxDorraFenShList1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDorraFenShList1.Size = New System.Drawing.Size(416, 408)
        Me.AxDorraFenShList1.TabIndex = 3
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 423)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShList1, Me.label1})
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Name = "Form1"
        Me.Text = "Shell Control Pack ActiveX - CustomItems Example"
        CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
