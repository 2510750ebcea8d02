using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A dialog with an icon, a title, a message and one or two buttons: the first closes it with
    /// OK, the second with Cancel. It keeps a shadow behind it.
    /// </summary>
    public class tbCommonDialog : tbBaseGuiForm
    {
        private readonly Label mLblTitle = new Label();
        private readonly Label mLblMessage = new Label();
        private readonly FlowLayoutPanel mPnlButtons = new FlowLayoutPanel();

        public tbCommonDialog(tbSplashBoxIconKind kind, string title, string message, string okText)
            : this(kind, title, message, okText, null, Color.FromArgb(37, 129, 196))
        {
        }

        public tbCommonDialog(tbSplashBoxIconKind kind, string title, string message, string okText, string cancelText, Color buttonColor)
        {
            this.ClientSize = new Size(400, 170);
            this.BackColor = Color.White;
            this.BorderStyle = tbBorderStyle.FixedSingle;
            this.ShowInTaskbar = false;
            this.Shadow = true;

            PictureBox picIcon = new PictureBox { Location = new Point(20, 20), Size = new Size(32, 32), SizeMode = PictureBoxSizeMode.Zoom };
            if (kind == tbSplashBoxIconKind.Warning) picIcon.Image = SystemIcons.Warning.ToBitmap();
            mLblTitle.SetBounds(64, 20, 316, 40);
            mLblTitle.Font = new Font(this.Font.FontFamily, 11f, FontStyle.Bold);
            mLblTitle.Text = title;
            mLblMessage.SetBounds(64, 62, 316, 60);
            mLblMessage.Text = message;
            mPnlButtons.SetBounds(20, 124, 360, 36);
            mPnlButtons.FlowDirection = FlowDirection.RightToLeft;
            if (cancelText != null) mPnlButtons.Controls.Add(NewButton(cancelText, DialogResult.Cancel, Color.White, Color.FromArgb(75, 75, 75)));
            Button btnOK = NewButton(okText, DialogResult.OK, buttonColor, Color.White);
            mPnlButtons.Controls.Add(btnOK);
            this.AcceptButton = btnOK;
            this.Controls.AddRange(new Control[] { picIcon, mLblTitle, mLblMessage, mPnlButtons });
        }

        private static Button NewButton(string text, DialogResult result, Color backColor, Color foreColor)
        {
            Button btn = new Button { Text = text, DialogResult = result, AutoSize = true, MinimumSize = new Size(90, 30), FlatStyle = FlatStyle.Flat, BackColor = Color.FromArgb(255, backColor), ForeColor = foreColor };
            btn.FlatAppearance.BorderColor = Color.FromArgb(200, 200, 200);
            return btn;
        }

        public Form shadowForm
        {
            get { return this.ShadowForm; }
        }

        /// <summary>Shows the given link in place of the title or message label whose text is strText.</summary>
        public void AddControlLink(string strText, LinkLabel link)
        {
            Label target = mLblTitle.Text == strText ? mLblTitle : mLblMessage;
            link.Text = strText;
            link.Font = target.Font;
            link.Bounds = target.Bounds;
            target.Visible = false;
            this.Controls.Add(link);
        }
    }
}
