using System;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// Tells of a download item: ID is its Individuality and CombineArgs its task. A handler of the
	/// manager's Downloading event sets Cancel to stop the download.
	/// </summary>
	public class MultiThreadDownloadCompletedEventArgs : EventArgs
	{
		public string ID { get; internal set; }

		public DataTransferEventArgs CombineArgs { get; internal set; }

		public bool Cancel { get; set; }
	}
}
