// Stand-in for the browser fork's CefLibraryHandle (fork name quameVik_CefSharp): the folder the
// program runs from.
namespace quameVik_CefSharp
{
	public static class CefLibraryHandle
	{
		public static string ExecutingDirectory
		{
			get
			{
				return System.AppDomain.CurrentDomain.BaseDirectory;
			}
		}
	}
}
