using System.Drawing;

namespace quameVik.Components
{
    /// <summary>
    /// Drawing on one row of a grid: images are placed relative to the row's top left, lines and
    /// fills in the grid's coordinates; what lies outside the clip is not drawn.
    /// </summary>
    public class tbGraphics
    {
        private readonly Rectangle mClipBounds;

        public tbGraphics(Graphics graphics, Rectangle rowBounds, Rectangle clipBounds)
        {
            Graphics = graphics;
            RowBounds = rowBounds;
            mClipBounds = clipBounds;
        }

        public Graphics Graphics { get; }

        public Rectangle RowBounds { get; }

        public void DrawImage(Image img, int x, int y, int width, int height)
        {
            var dest = new Rectangle(RowBounds.X + x, RowBounds.Y + y, width, height);
            if (img != null && dest.IntersectsWith(mClipBounds)) Graphics.DrawImage(img, dest);
        }

        public void DrawLine(Pen pen, Point from, Point to)
        {
            Graphics.DrawLine(pen, from, to);
        }

        public void FillRectangle(Color color, Rectangle rect)
        {
            using (var brush = new SolidBrush(color)) Graphics.FillRectangle(brush, Rectangle.Intersect(rect, mClipBounds));
        }
    }
}
