Option Strict On
Option Explicit On 

Public Class Form1

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	<STAThread()> Public Shared Sub Main()
		System.Windows.Forms.Application.Run(New Form1)
	End Sub

	''' <summary>
	''' Steps the frame style by one enum value, wrapping from ptfsVertEdge back to ptfsNone so
	''' repeated clicks cycle through the styles.
	''' </summary>
	Private Sub NextFrame(ByVal aControl As welrelix.scpax.AxDorraFenGroup)
		If aControl.FrameStyle = welrelix.scpax.interop.TPTxFrameStyle.ptfsVertEdge Then
			aControl.FrameStyle = welrelix.scpax.interop.TPTxFrameStyle.ptfsNone
		Else
			' Adds one to the enum's underlying value, then casts it back with CType, which Option
			' Strict requires.
			aControl.FrameStyle = CType(aControl.FrameStyle + 1, welrelix.scpax.interop.TPTxFrameStyle)
		End If
	End Sub

	Private Sub ToggleColor(ByVal aControl As welrelix.scpax.AxDorraFenGroup)
		'toggle backcolor between red and default
		If (aControl.BackColor.ToString = SystemColors.Control.ToString) Then
			aControl.BackColor = Color.Red
		Else
			' Any colour other than the system control colour, including one set elsewhere, resets
			' to the default.
			aControl.BackColor = SystemColors.Control
		End If
	End Sub

	''' <summary>
	''' Both groups use the same helpers, so each group cycles its own frame independently.
	''' </summary>
	Private Sub AxDorraFenGroup1_OnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxDorraFenGroup1.OnClick
		NextFrame(AxDorraFenGroup1)
	End Sub

	Private Sub AxDorraFenGroup2_OnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxDorraFenGroup2.OnClick
		NextFrame(AxDorraFenGroup2)
	End Sub

	Private Sub AxDorraFenGroup1_OnMouseDown(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxGroupEvents_OnMouseDownEvent) Handles AxDorraFenGroup1.OnMouseDown
		' Only button value 2 toggles the colour; other presses do nothing here.
		If (e.aButton = 2) Then
			ToggleColor(AxDorraFenGroup1)
		End If
	End Sub

	Private Sub AxDorraFenGroup2_OnMouseDown(ByVal sender As Object, ByVal e As welrelix.scpax.IPTxGroupEvents_OnMouseDownEvent) Handles AxDorraFenGroup2.OnMouseDown
		If (e.aButton = 2) Then
			ToggleColor(AxDorraFenGroup2)
		End If
	End Sub

End Class
