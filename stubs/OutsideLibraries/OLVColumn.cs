// Stand-in for BrightIdeasSoftware.OLVColumn: a ColumnHeader.
namespace BrightIdeasSoftware
{
	public class OLVColumn : System.Windows.Forms.ColumnHeader
	{
		public string GetName()
		{
			return Text;
		}
	}
}
