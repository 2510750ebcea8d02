// Stand-in for BrightIdeasSoftware.ObjectListView, built on ListView: it finds its columns by name,
// sorts by a clicked column unless a BeforeSorting handler stops it, and reports label edits as
// cell edits. It draws its own header, so HeaderControl is the list itself.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace BrightIdeasSoftware
{
	public class ObjectListView : ListView
	{
		private bool mTransparent;

		/// <summary>
		/// Like the real list, it takes a transparent background: it then shows the colour of the first opaque parent.
		/// </summary>
		public override System.Drawing.Color BackColor
		{
			get { return base.BackColor; }
			set { mTransparent = value.A < 255; if (!mTransparent) base.BackColor = value; else TakeParentColor(); }
		}

		protected override void OnParentChanged(EventArgs e)
		{
			base.OnParentChanged(e);
			TakeParentColor();
		}

		private void TakeParentColor()
		{
			Control c = Parent;
			while (c != null && c.BackColor.A < 255) c = c.Parent;
			if (mTransparent && c != null) base.BackColor = c.BackColor;
		}

		public event EventHandler<BeforeSortingEventArgs> BeforeSorting;

		public event EventHandler<CellEditEventArgs> CellEditStarting;

		public event EventHandler<CellEditEventArgs> CellEditValidating;

		public event EventHandler<CellEditEventArgs> CellEditFinished;

		public event DrawListViewColumnHeaderEventHandler OwnerDrawnHeader;

		public List<OLVColumn> AllColumns
		{
			get
			{
				return Columns.OfType<OLVColumn>().ToList();
			}
		}

		public OLVColumn PrimarySortColumn { get; set; }

		public SortOrder PrimarySortOrder { get; set; }

		public OLVColumn SecondarySortColumn { get; set; }

		public SortOrder SecondarySortOrder { get; set; }

		public bool UseHotItem { get; set; }

		public bool UseFiltering { get; set; }

		public bool AllowDrag { get; set; }

		public string EmptyListMsg { get; set; }

		public Control HeaderControl
		{
			get
			{
				return this;
			}
		}

		public OLVColumn GetColumn(string name)
		{
			return AllColumns.FirstOrDefault(column => column.Name == name || column.Text == name);
		}

		/// <summary>
		/// Sets a property of the list by name, protected ones included.
		/// </summary>
		public void SetProperty(string propertyName, object value)
		{
			GetType().InvokeMember(propertyName, BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.SetProperty, null, this, new object[] { value });
		}

		protected override void OnColumnClick(ColumnClickEventArgs e)
		{
			base.OnColumnClick(e);
			OLVColumn column = Columns[e.Column] as OLVColumn;
			SortOrder order = column == PrimarySortColumn && PrimarySortOrder == SortOrder.Ascending ? SortOrder.Descending : SortOrder.Ascending;
			BeforeSortingEventArgs args = new BeforeSortingEventArgs();
			BeforeSorting?.Invoke(this, args);
			if (args.Canceled || args.Handled)
			{
				return;
			}
			PrimarySortColumn = column;
			PrimarySortOrder = order;
			int index = e.Column;
			int sign = order == SortOrder.Ascending ? 1 : -1;
			ListViewItemSorter = Comparer<ListViewItem>.Create((x, y) => sign * string.Compare(SubText(x, index), SubText(y, index), StringComparison.CurrentCulture));
		}

		private static string SubText(ListViewItem item, int index)
		{
			return index < item.SubItems.Count ? item.SubItems[index].Text : string.Empty;
		}

		protected override void OnBeforeLabelEdit(LabelEditEventArgs e)
		{
			base.OnBeforeLabelEdit(e);
			CellEditStarting?.Invoke(this, new CellEditEventArgs());
		}

		protected override void OnAfterLabelEdit(LabelEditEventArgs e)
		{
			base.OnAfterLabelEdit(e);
			CellEditEventArgs args = new CellEditEventArgs();
			CellEditValidating?.Invoke(this, args);
			CellEditFinished?.Invoke(this, args);
		}

		protected override void OnDrawColumnHeader(DrawListViewColumnHeaderEventArgs e)
		{
			base.OnDrawColumnHeader(e);
			OwnerDrawnHeader?.Invoke(this, e);
		}
	}
}
