// Stand-in for BrightIdeasSoftware.BeforeSortingEventArgs: a handler that sets Canceled or Handled
// keeps the list from sorting itself.
namespace BrightIdeasSoftware
{
	public class BeforeSortingEventArgs : System.EventArgs
	{
		public bool Canceled { get; set; }

		public bool Handled { get; set; }
	}
}
