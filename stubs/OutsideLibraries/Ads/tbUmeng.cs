// Stand-in for the analytics service's ad-click report: it reports nothing.
namespace quameVik.Android
{
	public static class tbUmeng
	{
		public static void ShowAdClicked2(string id, int position, string clickUrl)
		{
		}
	}
}
