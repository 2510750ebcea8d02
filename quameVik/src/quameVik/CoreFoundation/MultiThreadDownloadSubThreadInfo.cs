namespace quameVik.CoreFoundation
{
	/// <summary>
	/// One part of a file that a download fetches on its own thread; MultiThreadDownloadEventArgs
	/// lists them. The manager downloads each file on one thread, so it makes none.
	/// </summary>
	public class MultiThreadDownloadSubThreadInfo
	{
	}
}
