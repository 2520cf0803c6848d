using System.Drawing;
using System.Windows.Forms;
using welrelix.scpax;
using welrelix.scpax.interop;
using Xunit;

namespace Scpax.Tests
{
    public class PanelTests
    {
        [Fact]
        public void LeftClickStepsTheFrameStyleAndWrapsFromTheLastToTheFirst()
        {
            using (var form = new Panel_CSharp.Form1())
            {
                form.Show();
                var panel = Ui.Field<AxDorraFenGroup>(form, "axDorraFenGroup1");
                panel.FrameStyle = TPTxFrameStyle.ptfsVertLine;
                Ui.Click(panel.GetOcx(), MouseButtons.Left);
                Assert.Equal(TPTxFrameStyle.ptfsVertEdge, panel.FrameStyle);
                Ui.Click(panel.GetOcx(), MouseButtons.Left);
                Assert.Equal(TPTxFrameStyle.ptfsNone, panel.FrameStyle);
                Ui.Click(panel.GetOcx(), MouseButtons.Left);
                Assert.Equal(TPTxFrameStyle.ptfsGroup, panel.FrameStyle);
            }
        }

        [Fact]
        public void RightClickTogglesTheColourBetweenRedAndTheDefaultWithoutSteppingTheFrame()
        {
            using (var form = new Panel_CSharp.Form1())
            {
                form.Show();
                var panel = Ui.Field<AxDorraFenGroup>(form, "axDorraFenGroup2");
                TPTxFrameStyle style = panel.FrameStyle;
                Ui.Click(panel.GetOcx(), MouseButtons.Right);
                Assert.Equal(Color.Red, panel.BackColor);
                Assert.Equal(Color.Red, ((Control)panel.GetOcx()).BackColor);
                Ui.Click(panel.GetOcx(), MouseButtons.Right);
                Assert.Equal(SystemColors.Control, panel.BackColor);
                Assert.Equal(style, panel.FrameStyle);
            }
        }
    }
}
