using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using welrelix.scpax;
using Xunit;

namespace Scpax.Tests
{
    public class OpenSaveDlgTests
    {
        [Fact]
        public void ShowOpenGivesBackTheChosenFileAndRaisesFormShowAndFormClose()
        {
            // In the test home: Mono's file dialog in a busy /tmp can hold off the timer that answers it.
            string file = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "o1.txt");
            File.WriteAllText(file, "");
            using (var form = new Form())
            using (var dialog = new AxDorraFenShOpenSaveDlg())
            {
                form.Controls.Add(dialog);
                form.Show();
                var events = new List<string>();
                dialog.OnFormShow += (s, e) => events.Add("show");
                dialog.OnFormClose += (s, e) => events.Add("close");
                dialog.Title = "Open O1";
                dialog.InitialDir = Path.GetDirectoryName(file);
                Ui.Answer("Open O1", d => { d.ActiveControl.Text = Path.GetFileName(file); ((Button)d.AcceptButton).PerformClick(); });
                Assert.True(dialog.ShowOpen());
                Assert.Equal(file, dialog.FileName);
                Assert.Equal(new[] { "show", "close" }, events);
            }
            File.Delete(file);
        }

        [Fact]
        public void CancelReturnsFalse()
        {
            using (var form = new Form())
            using (var dialog = new AxDorraFenShOpenSaveDlg())
            {
                form.Controls.Add(dialog);
                form.Show();
                dialog.Title = "Open O1";
                Ui.Answer("Open O1", d => ((Button)d.CancelButton).PerformClick());
                Assert.False(dialog.ShowOpen());
            }
        }
    }
}
