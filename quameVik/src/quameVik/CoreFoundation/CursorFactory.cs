using System.Windows.Forms;

namespace quameVik.CoreFoundation
{
    public static class CursorFactory
    {
        /// <summary>
        /// The cursor shown over a splitter that moves left and right.
        /// </summary>
        public static Cursor CreateSplitArrowCursor()
        {
            return Cursors.VSplit;
        }
    }
}
