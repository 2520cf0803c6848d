using System;
using System.Linq;
using System.Windows.Forms;
using welrelix.scpax;
using welrelix.scpax.interop;
using Xunit;

namespace Scpax.Tests
{
    public class FilteringTests
    {
        [Fact]
        public void F1_TheBoxesKeepNetworkAndMyComputerOutOfComboTreeAndListUntilCleared()
        {
            using (var form = new Filtering_CSharp.Form1())
            {
                form.Show();
                Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1").Folder.CSIDL = TPTxCSIDL.csidlDesktop;
                var combo = (ComboBox)Ui.Field<AxDorraFenShCombo>(form, "axDorraFenShCombo1").GetOcx();
                var tree = (TreeView)Ui.Field<AxDorraFenShTree>(form, "axDorraFenShTree1").GetOcx();
                var list = (ListView)Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1").GetOcx();
                Func<string[][]> shown = () => new[]
                {
                    combo.Items.Cast<object>().Select(i => i.ToString().Trim()).ToArray(),
                    tree.Nodes[0].Nodes.Cast<TreeNode>().Select(n => n.Text).ToArray(),
                    Ui.Names(list)
                };
                Assert.All(shown(), names => Assert.Contains("Network", names));
                Ui.On(Ui.Field<CheckBox>(form, "filterNetworkCheckbox"), "OnClick", EventArgs.Empty);
                Ui.On(Ui.Field<CheckBox>(form, "filterMyComputerCheckbox"), "OnClick", EventArgs.Empty);
                Assert.All(shown(), names => Assert.DoesNotContain("Network", names));
                Assert.All(shown(), names => Assert.DoesNotContain("My Computer", names));
                Assert.All(shown(), names => Assert.Contains("My Documents", names));
                Ui.On(Ui.Field<CheckBox>(form, "filterNetworkCheckbox"), "OnClick", EventArgs.Empty);
                Assert.All(shown(), names => Assert.Contains("Network", names));
                Assert.All(shown(), names => Assert.DoesNotContain("My Computer", names));
                Ui.Field<AxDorraFenShList>(form, "axDorraFenShList1").Folder.CSIDL = TPTxCSIDL.csidlPersonal;
                Ui.On(Ui.Field<CheckBox>(form, "filterNetworkCheckbox"), "OnClick", EventArgs.Empty);
                Assert.True(tree.Nodes[0].Nodes.Cast<TreeNode>().Single(n => n.Text == "My Documents").IsSelected);
            }
        }
    }
}
