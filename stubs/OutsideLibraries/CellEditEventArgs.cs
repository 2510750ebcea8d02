// Stand-in for BrightIdeasSoftware.CellEditEventArgs: the label edit of an item of an ObjectListView.
namespace BrightIdeasSoftware
{
	public class CellEditEventArgs : System.EventArgs
	{
	}
}
