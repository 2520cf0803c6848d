Partial Class Form1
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

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents AxDorraFenGroup1 As welrelix.scpax.AxDorraFenGroup
	Friend WithEvents AxDorraFenGroup2 As welrelix.scpax.AxDorraFenGroup
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
		Me.AxDorraFenGroup1 = New welrelix.scpax.AxDorraFenGroup
		Me.AxDorraFenGroup2 = New welrelix.scpax.AxDorraFenGroup
		CType(Me.AxDorraFenGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AxDorraFenGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'AxDorraFenGroup1
		'
		Me.AxDorraFenGroup1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right)
		Me.AxDorraFenGroup1.Location = New System.Drawing.Point(24, 8)
		Me.AxDorraFenGroup1.Name = "AxDorraFenGroup1"
		Me.AxDorraFenGroup1.OcxState = CType(resources.GetObject("AxDorraFenGroup1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxDorraFenGroup1.Size = New System.Drawing.Size(272, 160)
		Me.AxDorraFenGroup1.TabIndex = 0
		'
		'AxDorraFenGroup2
		'
		Me.AxDorraFenGroup2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.AxDorraFenGroup2.Location = New System.Drawing.Point(0, 181)
		Me.AxDorraFenGroup2.Name = "AxDorraFenGroup2"
		Me.AxDorraFenGroup2.OcxState = CType(resources.GetObject("AxDorraFenGroup2.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxDorraFenGroup2.Size = New System.Drawing.Size(320, 96)
		Me.AxDorraFenGroup2.TabIndex = 1
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(320, 277)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenGroup2, Me.AxDorraFenGroup1})
		Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.Name = "Form1"
		Me.Text = "DorraFenGroup Example"
		CType(Me.AxDorraFenGroup1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AxDorraFenGroup2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
