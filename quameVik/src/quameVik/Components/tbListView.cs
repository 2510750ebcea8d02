using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>The program's list view, drawn double-buffered so it does not flicker while it fills.</summary>
    public class tbListView : ListView
    {
        public tbListView()
        {
            this.DoubleBuffered = true;
        }
    }
}
