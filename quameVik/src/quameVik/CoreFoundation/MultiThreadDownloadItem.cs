using System.Net;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A file to download from Url into DestinationPath. CombineArgs is the task the transfer lists
	/// show for it; Individuality is the key the manager's events give as ID.
	/// </summary>
	public class MultiThreadDownloadItem
	{
		internal volatile bool mCancelled;

		internal HttpWebRequest mRequest;

		public MultiThreadDownloadItem()
		{
			Individuality = System.Guid.NewGuid().ToString("N");
			CombineArgs = new DataTransferEventArgs();
			CombineArgs.Value = this;
			InstallState = InstallState.Initialized;
		}

		public MultiThreadDownloadItem(string url, string destinationPath) : this()
		{
			Url = url;
			DestinationPath = destinationPath;
		}

		public string Individuality { get; private set; }

		public string Url
		{
			get
			{
				return CombineArgs.Source;
			}
			set
			{
				CombineArgs.Source = value;
			}
		}

		public string DestinationPath
		{
			get
			{
				return CombineArgs.Destination;
			}
			set
			{
				CombineArgs.Destination = value;
			}
		}

		public DataTransferEventArgs CombineArgs { get; private set; }

		public TaskState Status
		{
			get
			{
				return CombineArgs.Status;
			}
			set
			{
				CombineArgs.Status = value;
			}
		}

		public InstallState InstallState { get; set; }

		public object Tag { get; set; }
	}
}
