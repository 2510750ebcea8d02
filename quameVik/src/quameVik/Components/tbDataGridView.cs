using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>The program's file grid; the names of the columns that rows are sorted by.</summary>
    public class tbDataGridView : DataGridView
    {
        public const string COL_LONGFILENAME = "colLongFileName";
        public const string COL_FILESIZE = "colFileSize";
        public const string COL_LASTTIME = "colLastTime";
    }
}
