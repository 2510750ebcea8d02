// Stand-in for the browser fork's WebNavigatingEventArgs (fork name quameVik_CefSharp): the address
// about to be loaded.
namespace quameVik_CefSharp
{
	public class WebNavigatingEventArgs : System.EventArgs
	{
		public WebNavigatingEventArgs(string url)
		{
			Url = url;
		}

		public string Url { get; private set; }
	}
}
