using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A table layout panel drawn double-buffered, so its cells do not flicker when resized.
    /// </summary>
    public class tbTableLayoutPanel : TableLayoutPanel
    {
        public tbTableLayoutPanel()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
        }
    }
}
