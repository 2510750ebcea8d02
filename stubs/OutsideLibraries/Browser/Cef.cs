// Stand-in for the browser library's Cef class (CefSharp under the fork name quameVik_CefSharp).
// There is no browser engine to start: Initialize only records that it was called.
namespace quameVik_CefSharp
{
	public static class Cef
	{
		public static bool IsInitialized { get; private set; }

		public static bool Initialize(CefSettings settings)
		{
			IsInitialized = true;
			return true;
		}

		public static void EnableHighDPISupport()
		{
		}
	}
}
