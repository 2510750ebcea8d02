using System.Drawing;

namespace quameVik.Components
{
    /// <summary>
    /// Draws a window's frame from a set of brushes: the background, the outer border and the
    /// inner border line.
    /// </summary>
    public static class tbGDI
    {
        public static void DrawRectangle(Graphics g, Rectangle rect, tbSplitStructure split, tbPaintBrushes brushes)
        {
            using (SolidBrush bg = new SolidBrush(brushes.BGBrush.BrushColor))
            using (Pen border = new Pen(brushes.BorderBrush.BrushColor))
            using (Pen border2 = new Pen(brushes.BorderBrush2.BrushColor))
            {
                g.FillRectangle(bg, rect);
                g.DrawRectangle(border, rect.X, rect.Y, rect.Width - 1, rect.Height - 1);
                g.DrawRectangle(border2, rect.X + 1, rect.Y + 1, rect.Width - 3, rect.Height - 3);
            }
        }
    }

    public static class tbWinGDI
    {
        /// <summary>
        /// A shadow of `size` lines inside the rectangle's edge, its alpha falling from `alpha`
        /// by `step` a line.
        /// </summary>
        public static void DrawBorderShadow(Graphics g, Rectangle rect, Color color, int size, int step, int alpha)
        {
            for (int i = 0; i < size; i++)
            {
                using (Pen pen = new Pen(Color.FromArgb(System.Math.Max(0, alpha - i * step), color)))
                {
                    g.DrawRectangle(pen, rect.X + i, rect.Y + i, rect.Width - 1 - 2 * i, rect.Height - 1 - 2 * i);
                }
            }
        }
    }

    /// <summary>The brushes a window's frame is drawn with.</summary>
    public class tbPaintBrushes
    {
        public tbBrush BGBrush { get; } = new tbBrush();

        public tbBrush BorderBrush { get; } = new tbBrush();

        public tbBrush BorderBrush2 { get; } = new tbBrush();
    }

    public class tbBrush
    {
        public Color BrushColor { get; set; } = Color.Transparent;

        public void Reset()
        {
            BrushColor = Color.Transparent;
        }
    }
}
