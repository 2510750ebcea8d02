using System.ComponentModel;

namespace quameVik.Components
{
    /// <summary>The cell of a tbDataGridViewEx whose button was clicked or whose tooltip is due; Cancel leaves the tooltip out.</summary>
    public class CellButtonEventArgs : CancelEventArgs
    {
        public CellButtonEventArgs(int columnIndex, int rowIndex)
        {
            this.ColumnIndex = columnIndex;
            this.RowIndex = rowIndex;
        }

        public int ColumnIndex { get; private set; }

        public int RowIndex { get; private set; }
    }
}
