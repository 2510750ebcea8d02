// Stand-in for the browser fork's WebBrowserProgressStyle (fork name quameVik_CefSharp.WinForms):
// where the progress bar of a page is shown.
namespace quameVik_CefSharp.WinForms
{
	public enum WebBrowserProgressStyle
	{
		TopMost
	}
}
