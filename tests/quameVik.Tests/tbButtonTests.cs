/*
 * Checks how tbButton picks a frame from a horizontal image strip for each mouse state. A test
 * subclass exposes mouse enter and mouse down, and Paint renders the button to a bitmap and reads
 * its centre pixel to see which frame is drawn.
 */
using System.Drawing;
using System.Windows.Forms;
using quameVik.Components;
using Xunit;

namespace quameVik.Tests
{
    public class tbButtonTests
    {
        private class MouseButton : tbButton
        {
            public void Enter() => OnMouseEnter(System.EventArgs.Empty);
            public void Down() => OnMouseDown(new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0));
        }

        private static Color Paint(tbButton b)
        {
            using (var bmp = new Bitmap(b.Width, b.Height))
            {
                b.DrawToBitmap(bmp, new Rectangle(0, 0, b.Width, b.Height));
                return bmp.GetPixel(b.Width / 2, b.Height / 2);
            }
        }

        [Fact]
        public void LinearStripShowsTheFrameOfTheMouseState()
        {
            // Two 20 by 10 frames side by side, red then lime, each the size of the button.
            var strip = new Bitmap(40, 10);
            using (var g = Graphics.FromImage(strip))
            {
                g.FillRectangle(Brushes.Red, 0, 0, 20, 10);
                g.FillRectangle(Brushes.Lime, 20, 0, 20, 10);
            }
            // With ItemCount 2 and a 40-pixel strip each frame is 20 wide, so the normal frame
            // starts at x 0 and the hover frame at x 20.
            var b = new MouseButton { Size = new Size(20, 10), Image = strip, ImageState = ImageState.Linear, ItemCount = 2 };
            // Compared with ToArgb because Color equality also compares names, so the named Red
            // would not equal the unnamed colour GetPixel returns.
            Assert.Equal(Color.Red.ToArgb(), Paint(b).ToArgb());
            b.Enter();
            Assert.Equal(Color.Lime.ToArgb(), Paint(b).ToArgb());
            b.Down(); // a two-frame strip has no pressed frame: pressed keeps the last one
            Assert.Equal(Color.Lime.ToArgb(), Paint(b).ToArgb());
            b.Enabled = false; // nor a disabled one: disabled shows the normal frame
            Assert.Equal(Color.Red.ToArgb(), Paint(b).ToArgb());
        }
    }
}
