// Stand-in for BrightIdeasSoftware.EmptySearchResultOverlay (the text drawn over a list that a
// search left empty); the code only holds one.
namespace BrightIdeasSoftware
{
	public class EmptySearchResultOverlay
	{
	}
}
