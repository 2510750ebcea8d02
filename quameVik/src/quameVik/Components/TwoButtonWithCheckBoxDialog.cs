using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A dialog with a title, OK and Cancel, and a check box under the title (none when its text
    /// is empty). Checked gives the check box's state once the dialog is closed.
    /// </summary>
    public class TwoButtonWithCheckBoxDialog : tbBaseGuiForm
    {
        public readonly Label lblTitle = new Label();
        public readonly Button btnOK = new Button { DialogResult = DialogResult.OK, AutoSize = true, MinimumSize = new Size(90, 30) };
        public readonly Button btnCancel = new Button { DialogResult = DialogResult.Cancel, AutoSize = true, MinimumSize = new Size(90, 30) };
        private readonly CheckBox mChkOption = new CheckBox { AutoSize = true };

        /// <param name="blnChecked">The check box's first state.</param>
        /// <param name="intIcon">The icon kind; this dialog shows none.</param>
        /// <param name="checkText">The check box's text.</param>
        public TwoButtonWithCheckBoxDialog(bool blnChecked, int intIcon, object checkText)
        {
            this.ClientSize = new Size(320, 140);
            this.BackColor = Color.White;
            this.BorderStyle = tbBorderStyle.FixedSingle;
            this.ShowInTaskbar = false;
            this.Shadow = true;
            lblTitle.SetBounds(20, 20, 280, 40);
            mChkOption.Location = new Point(20, 64);
            mChkOption.Text = System.Convert.ToString(checkText);
            mChkOption.Checked = blnChecked;
            mChkOption.Visible = mChkOption.Text.Trim().Length > 0;
            FlowLayoutPanel pnlButtons = new FlowLayoutPanel { FlowDirection = FlowDirection.RightToLeft, Dock = DockStyle.Bottom, Height = 40 };
            pnlButtons.Controls.AddRange(new Control[] { btnCancel, btnOK });
            this.AcceptButton = btnOK;
            this.CancelButton = btnCancel;
            this.Controls.AddRange(new Control[] { lblTitle, mChkOption, pnlButtons });
        }

        public Form shadowForm
        {
            get { return this.ShadowForm; }
        }

        public bool Checked
        {
            get { return mChkOption.Checked; }
        }
    }
}
