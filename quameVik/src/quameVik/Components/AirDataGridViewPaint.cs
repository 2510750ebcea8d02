using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// Painting of the grid rows (AirDataGridViewGroupRow): the row's background image and its text.
    /// </summary>
    public static class AirDataGridViewPaint
    {
        /// <summary>
        /// Fills the row with its background image; the grid's first row takes its own image when it has one.
        /// </summary>
        public static void DrawBackgroundSplit(Graphics g, Rectangle bounds, Image image, Image firstImage, bool isFirst)
        {
            Image back = isFirst && firstImage != null ? firstImage : image;
            if (back != null)
                g.DrawImage(back, bounds);
        }

        public static void DrawString(Graphics g, Rectangle bounds, string text, Font font, Color color, TextFormatFlags TextFlag = TextFormatFlags.Default)
        {
            TextRenderer.DrawText(g, text, font ?? Control.DefaultFont, bounds, color, TextFlag);
        }
    }
}
