using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>A row that heads a group of rows: it shows GroupName across the grid.</summary>
    public class tbDataGridViewGroupRow : DataGridViewRow
    {
        public string GroupName { get; set; }

        protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle rowBounds, int rowIndex, DataGridViewElementStates rowState, bool isFirstDisplayedRow, bool isLastVisibleRow)
        {
            DataGridView grid = this.DataGridView;
            using (SolidBrush brush = new SolidBrush(grid.BackgroundColor))
                graphics.FillRectangle(brush, rowBounds);
            Rectangle rect = new Rectangle(rowBounds.Left + 12, rowBounds.Top, rowBounds.Width - 12, rowBounds.Height);
            TextRenderer.DrawText(graphics, this.GroupName, grid.Font, rect, Color.FromArgb(140, 140, 140), TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }
}
