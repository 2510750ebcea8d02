// Stand-in for CefSharp's LoadingStateChangedEventArgs (fork name quameVik_CefSharp).
namespace quameVik_CefSharp
{
	public class LoadingStateChangedEventArgs : System.EventArgs
	{
		public LoadingStateChangedEventArgs(bool isLoading)
		{
			IsLoading = isLoading;
		}

		public bool IsLoading { get; private set; }
	}
}
