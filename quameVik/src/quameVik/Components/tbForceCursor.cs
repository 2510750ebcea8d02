using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>The mouse cursor, read where a control's own events don't tell it.</summary>
    public static class tbForceCursor
    {
        /// <summary>The cursor's position on the screen.</summary>
        public static Point MousePosition
        {
            get { return Cursor.Position; }
        }
    }
}
