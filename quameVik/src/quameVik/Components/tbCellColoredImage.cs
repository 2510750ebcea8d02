using System.Drawing;

namespace quameVik.Components
{
    /// <summary>
    /// A picture a tbDataGridViewEx draws at the left of a cell. With State Linear the picture holds
    /// equal square frames side by side, and the frame numbered by the cell's value is drawn.
    /// </summary>
    public class tbCellColoredImage
    {
        public Image Image { get; set; }

        public ImageState State { get; set; }

        /// <summary>The part of Image to draw for the given frame number.</summary>
        public Rectangle GetSourceRectangle(int frame)
        {
            if (this.State != ImageState.Linear || this.Image.Height <= 0) return new Rectangle(Point.Empty, this.Image.Size);
            int count = System.Math.Max(1, this.Image.Width / this.Image.Height);
            int index = System.Math.Max(0, System.Math.Min(count - 1, frame));
            return new Rectangle(index * this.Image.Height, 0, this.Image.Height, this.Image.Height);
        }
    }
}
