// Stand-in for the browser fork's WebNavigatedEventArgs (fork name quameVik_CefSharp): the address
// that was loaded.
namespace quameVik_CefSharp
{
	public class WebNavigatedEventArgs : System.EventArgs
	{
		public WebNavigatedEventArgs(string url)
		{
			Url = url;
		}

		public string Url { get; private set; }
	}
}
