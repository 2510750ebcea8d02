using System.IO;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A download item with the local file it belongs to and the task's GUID.
	/// </summary>
	public class MultiThreadDownloadItemInfo : MultiThreadDownloadItem
	{
		public MultiThreadDownloadItemInfo()
		{
		}

		public MultiThreadDownloadItemInfo(string url, string destinationPath) : base(url, destinationPath)
		{
		}

		public FileInfo File { get; set; }

		public string TaskGuid
		{
			get
			{
				return Individuality;
			}
		}
	}
}
