// Stand-in for BrightIdeasSoftware.OLVListItem: a ListViewItem that carries its model object.
namespace BrightIdeasSoftware
{
	public class OLVListItem : System.Windows.Forms.ListViewItem
	{
		public OLVListItem(object rowObject)
		{
			RowObject = rowObject;
		}

		public object RowObject { get; private set; }
	}
}
