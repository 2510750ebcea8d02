using System.Collections.Generic;
using System.IO;

namespace quameVik.CoreFoundation
{
	public static class MultiThreadDownloadHelper
	{
		/// <summary>
		/// A new manager that runs at most count downloads at a time.
		/// </summary>
		public static T DefaultManager<T>(int count) where T : MultiThreadDownload, new()
		{
			T manager = new T();
			manager.SetMaxRunning(count);
			return manager;
		}

		/// <summary>
		/// One item for each file path: its address is baseUrl followed by the escaped path, and it
		/// goes into folder under its own name.
		/// </summary>
		public static List<MultiThreadDownloadItemInfo> ConvertToList(IEnumerable<string> paths, string baseUrl, string folder)
		{
			List<MultiThreadDownloadItemInfo> items = new List<MultiThreadDownloadItemInfo>();
			foreach (string path in paths)
			{
				items.Add(new MultiThreadDownloadItemInfo(baseUrl + System.Uri.EscapeDataString(path), Path.Combine(folder, Path.GetFileName(path))));
			}
			return items;
		}
	}
}
