using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>A button a tbDataGridViewEx draws in the cells whose value it was set for; its Text, colours and Size say how it looks.</summary>
    public class tbCellColorButton : Button
    {
        /// <summary>The small cross that cancels a transfer.</summary>
        public static tbCellColorButton CancelTransferButton
        {
            get { return new tbCellColorButton { Text = "×", Size = new Size(18, 18), ForeColor = Color.FromArgb(120, 120, 120), BackColor = Color.Transparent }; }
        }
    }
}
