/*
 * Uses a tbBaseGuiForm subclass that records each overridden hook, to check the order in which the
 * form calls them and that BeforeFormClose can cancel a close.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using quameVik.Components;
using Xunit;

namespace quameVik.Tests
{
    public class tbBaseGuiFormTests
    {
        private class Page : tbBaseGuiForm
        {
            public readonly List<string> Calls = new List<string>();
            public bool KeepOpen = true;
            protected override void InitControls() { Calls.Add("InitControls"); }
            protected override void SetInterface() { Calls.Add("SetInterface"); }
            protected override void BeforeFormShow() { Calls.Add("BeforeFormShow"); }
            /// <summary>
            /// Setting pblnCancelClose to true keeps the form open, and KeepOpen lets the test
            /// switch this between the two closes.
            /// </summary>
            protected override void BeforeFormClose(ref bool pblnCancelClose) { Calls.Add("BeforeFormClose"); pblnCancelClose = KeepOpen; }
        }

        [Fact]
        public void HooksRunInOrderAndCloseHonoursCancel()
        {
            var form = new Page();
            form.Show();
            // Handles the messages queued by Show before Close is called.
            Application.DoEvents();
            form.Close();
            Assert.Equal(new[] { "InitControls", "SetInterface", "BeforeFormShow", "BeforeFormClose" }, form.Calls);
            // The first close was cancelled, so the form is still visible.
            Assert.True(form.Visible);
            form.KeepOpen = false;
            // With cancelling turned off, the second close goes through and disposes the form.
            form.Close();
            Assert.True(form.IsDisposed);
        }
    }
}
