Partial Class Form1
	Inherits System.Windows.Forms.Form

	Private components As System.ComponentModel.IContainer

	Protected Overloads Overrides Sub Dispose(disposing As Boolean)
		If disposing AndAlso (components IsNot Nothing) Then
			components.Dispose
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents button1 As System.Windows.Forms.Button

	Friend WithEvents label1 As System.Windows.Forms.Label

	Friend WithEvents AxDorraFenShList1 As welrelix.scpax.AxDorraFenShList

	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
		Me.button1 = New System.Windows.Forms.Button
		Me.label1 = New System.Windows.Forms.Label
		Me.AxDorraFenShList1 = New welrelix.scpax.AxDorraFenShList
		CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'button1
		'
		Me.button1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
		Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.button1.Location = New System.Drawing.Point(296, 6)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(224, 23)
		Me.button1.TabIndex = 4
		Me.button1.Text = "Create File and Edit Name"
		'
		'label1
		'
		Me.label1.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
		Me.label1.Location = New System.Drawing.Point(296, 206)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(224, 96)
		Me.label1.TabIndex = 3
		Me.label1.Text = "This example shows how to force a DorraFenShList control to show a recently added file" &
			", and edit that file's caption." & vbLf & vbLf & "An efficient algorithm is used which avoids sca" &
			"nning the Items collection."
		'
		'AxDorraFenShList1
		'
		Me.AxDorraFenShList1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right)
		Me.AxDorraFenShList1.Location = New System.Drawing.Point(8, 8)
		Me.AxDorraFenShList1.Name = "AxDorraFenShList1"
		Me.AxDorraFenShList1.OcxState = CType(resources.GetObject("AxDorraFenShList1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxDorraFenShList1.Size = New System.Drawing.Size(280, 296)
		Me.AxDorraFenShList1.TabIndex = 5
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(528, 309)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxDorraFenShList1, Me.button1, Me.label1})
		Me.Font = New System.Drawing.Font("Tahoma", 8!)
		Me.Name = "Form1"
		Me.Text = "Shell Control Pack ActiveX - NewFileEdit Example"
		CType(Me.AxDorraFenShList1, System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
	End Sub
End Class
