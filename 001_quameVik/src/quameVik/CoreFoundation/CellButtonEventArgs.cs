using System;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A click on, or a tooltip for, the button drawn in a grid cell; Cancel suppresses the tooltip.
	/// </summary>
	public class CellButtonEventArgs : EventArgs
	{
		public CellButtonEventArgs(int columnIndex, int rowIndex)
		{
			ColumnIndex = columnIndex;
			RowIndex = rowIndex;
		}

		public int ColumnIndex { get; private set; }

		public int RowIndex { get; private set; }

		public bool Cancel { get; set; }
	}
}
