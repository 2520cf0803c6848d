Imports welrelix.scpax
Imports welrelix.scpax.interop

Public Class PanelTests
    <Fact>
    Public Sub LeftClickStepsTheFrameStyleAndWrapsFromTheLastToTheFirst()
        Using form As New Panel_VB.NET.Form1()
            form.Show()
            Dim panel = Field(Of AxDorraFenGroup)(form, "_AxDorraFenGroup1")
            ' Starting from VertLine, three left clicks go to VertEdge, then None, then Group,
            ' which shows the wrap from None, the last style, to Group, the first.
            panel.FrameStyle = TPTxFrameStyle.ptfsVertLine
            Click(panel.GetOcx(), MouseButtons.Left)
            Assert.Equal(TPTxFrameStyle.ptfsVertEdge, panel.FrameStyle)
            Click(panel.GetOcx(), MouseButtons.Left)
            Assert.Equal(TPTxFrameStyle.ptfsNone, panel.FrameStyle)
            Click(panel.GetOcx(), MouseButtons.Left)
            Assert.Equal(TPTxFrameStyle.ptfsGroup, panel.FrameStyle)
        End Using
    End Sub

    <Fact>
    Public Sub RightClickTogglesTheColourBetweenRedAndTheDefaultWithoutSteppingTheFrame()
        Using form As New Panel_VB.NET.Form1()
            form.Show()
            Dim panel = Field(Of AxDorraFenGroup)(form, "_AxDorraFenGroup2")
            ' Kept to show that right clicks change only the colour, never the frame style.
            Dim style = panel.FrameStyle
            Click(panel.GetOcx(), MouseButtons.Right)
            Assert.Equal(Color.Red, panel.BackColor)
            Click(panel.GetOcx(), MouseButtons.Right)
            ' The second right click restores SystemColors.Control, the default back colour.
            Assert.Equal(SystemColors.Control, panel.BackColor)
            Assert.Equal(style, panel.FrameStyle)
        End Using
    End Sub
End Class
