using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A layer over its parent that shows, while files are dragged over the window, that they can
    /// be dropped there: ShowDrag brings it up over the other controls, ClearDrag takes it away.
    /// </summary>
    public class tbSplash : Control
    {
        public tbSplash()
        {
            this.Dock = DockStyle.Fill;
            this.Visible = false;
            this.BackColor = Color.FromArgb(235, 244, 255);
            this.SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
        }

        public void ShowDrag()
        {
            this.Visible = true;
            this.BringToFront();
        }

        public void ClearDrag()
        {
            this.Visible = false;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Rectangle rect = new Rectangle(6, 6, this.Width - 13, this.Height - 13);
            using (Pen pen = new Pen(Color.FromArgb(37, 129, 196), 2) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dash })
                e.Graphics.DrawRectangle(pen, rect);
            TextRenderer.DrawText(e.Graphics, this.Text, this.Font, rect, Color.FromArgb(37, 129, 196), TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
        }
    }
}
