using System;
using System.Drawing;
using System.Windows.Forms;
using quameVik.Android;

namespace quameVik.Components
{
    /// <summary>
    /// A row of the friends and devices list: Value1 is the name, Value2Text "model|id|platform".
    /// </summary>
    public class tbDataGridViewContactRow : DataGridViewRow
    {
        public tbDataGridViewContactRow(AirFriend friend)
        {
            this.PhoneFriend = friend;
            this.Value1 = friend.NickName;
            this.Value2Text = string.Join("|", friend.Model, friend.AccountID, friend.Platform);
        }

        public tbDataGridViewContactRow(AirDevice dev)
        {
            this.Device = dev;
            this.Value1 = dev.NickName ?? dev.Name;
            this.Value2Text = string.Join("|", dev.Model, dev.DeviceID, dev.IsAndroid ? "Android" : "");
        }

        /// <summary>
        /// A click on the × at the right end of a friend's row.
        /// </summary>
        public event EventHandler DeleteEvent;

        public AirFriend PhoneFriend { get; private set; }

        public AirDevice Device { get; private set; }

        public string Value1 { get; set; }

        public string Value2Text { get; set; }

        public Color BackColor
        {
            get { return this.DefaultCellStyle.BackColor; }
            set { this.DefaultCellStyle.BackColor = value; }
        }

        protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle rowBounds, int rowIndex, DataGridViewElementStates rowState, bool isFirstDisplayedRow, bool isLastVisibleRow)
        {
            DataGridView grid = this.DataGridView;
            bool selected = (rowState & DataGridViewElementStates.Selected) != 0;
            using (SolidBrush brush = new SolidBrush(selected ? grid.DefaultCellStyle.SelectionBackColor : this.InheritedStyle.BackColor))
                graphics.FillRectangle(brush, rowBounds);
            Rectangle rect = new Rectangle(rowBounds.Left + 12, rowBounds.Top, rowBounds.Width - 12, rowBounds.Height / 2);
            TextRenderer.DrawText(graphics, this.Value1, grid.Font, rect, selected ? grid.DefaultCellStyle.SelectionForeColor : grid.ForeColor, TextFormatFlags.Bottom | TextFormatFlags.EndEllipsis);
            rect.Offset(0, rect.Height);
            TextRenderer.DrawText(graphics, this.Value2Text.Split('|')[0], grid.Font, rect, Color.FromArgb(140, 140, 140), TextFormatFlags.Top | TextFormatFlags.EndEllipsis);
            if (this.PhoneFriend != null)
                TextRenderer.DrawText(graphics, "×", grid.Font, new Rectangle(rowBounds.Right - 30, rowBounds.Top, 30, rowBounds.Height), Color.Gray, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }

        protected override void OnDataGridViewChanged()
        {
            base.OnDataGridViewChanged();
            if (this.DataGridView != null) this.DataGridView.MouseClick += DataGridView_MouseClick;
        }

        private void DataGridView_MouseClick(object sender, MouseEventArgs e)
        {
            DataGridView grid = (DataGridView)sender;
            if (grid != this.DataGridView)
                grid.MouseClick -= DataGridView_MouseClick;
            else if (this.PhoneFriend != null && grid.HitTest(e.X, e.Y).RowIndex == this.Index && e.X >= grid.ClientSize.Width - 30)
                DeleteEvent?.Invoke(this, EventArgs.Empty);
        }
    }
}
