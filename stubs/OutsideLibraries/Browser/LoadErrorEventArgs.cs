// Stand-in for CefSharp's LoadErrorEventArgs (fork name quameVik_CefSharp): a page that could not be
// loaded, with Chromium's error code (-6: file not found).
namespace quameVik_CefSharp
{
	public class LoadErrorEventArgs : System.EventArgs
	{
		public LoadErrorEventArgs(string failedUrl, int errorCode, string errorText)
		{
			FailedUrl = failedUrl;
			ErrorCode = errorCode;
			ErrorText = errorText;
		}

		public string FailedUrl { get; private set; }

		public int ErrorCode { get; private set; }

		public string ErrorText { get; private set; }
	}
}
