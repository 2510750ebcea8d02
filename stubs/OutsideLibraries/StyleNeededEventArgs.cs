// Stand-in for ScintillaNET.StyleNeededEventArgs.
namespace ScintillaNET
{
	public class StyleNeededEventArgs : System.EventArgs
	{
	}
}
