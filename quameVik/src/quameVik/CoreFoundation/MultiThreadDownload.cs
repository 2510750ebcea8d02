using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Threading;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// Downloads queued items over HTTP, a few at a time, each on its own thread. A paused task
	/// keeps its partial file and resumes from it when it is added again; a failed attempt is
	/// retried up to MaxRetryCount times; a cancelled task is dropped with its partial file.
	/// </summary>
	public class MultiThreadDownload
	{
		private const int BufferSize = 64 * 1024;

		private static MultiThreadDownload mInstance;

		private readonly List<MultiThreadDownloadItem> mItems = new List<MultiThreadDownloadItem>();

		private int mMaxRunning = 1;

		private int mRunning;

		public event EventHandler<DataTransferEventArgs> OnTaskAdd;

		public event EventHandler<MultiThreadDownloadItem> OnTaskStart;

		public event EventHandler<DataTransferEventArgs> OnDownloading;

		public event EventHandler<DataTransferEventArgs> OnDownloaded;

		public event Action<MultiThreadDownloadItem> Adding;

		public event EventHandler<MultiThreadDownloadEventArgs> Downloading;

		public event EventHandler<MultiThreadDownloadCompletedEventArgs> Downloaded;

		/// <summary>
		/// Raised with the cancelled item as sender.
		/// </summary>
		public event EventHandler Cancelling;

		public static MultiThreadDownload GetInstance()
		{
			if (mInstance == null)
			{
				mInstance = new MultiThreadDownload();
			}
			return mInstance;
		}

		internal void SetMaxRunning(int count)
		{
			mMaxRunning = Math.Max(1, count);
		}

		public int MaxRetryCount { get; set; } = 3;

		public TaskSource TaskSource { get; set; }

		/// <summary>
		/// The device whose transfers the list shows.
		/// </summary>
		public object mCurrDevice;

		/// <summary>
		/// The tasks of the items the manager holds, in queue order.
		/// </summary>
		public IEnumerable<DataTransferEventArgs> mListItem
		{
			get
			{
				lock (mItems)
				{
					return mItems.Select(item => item.CombineArgs).ToList();
				}
			}
		}

		/// <summary>
		/// Starts the waiting items as far as the limit of running downloads allows.
		/// </summary>
		public void DoLoad()
		{
			StartNext();
		}

		public void Add(List<MultiThreadDownloadItemInfo> items)
		{
			foreach (MultiThreadDownloadItemInfo item in items)
			{
				Enqueue(item);
			}
			StartNext();
		}

		/// <summary>
		/// Queues the task's item again, or for the first time; a paused item resumes.
		/// </summary>
		public void Add(DataTransferEventArgs args)
		{
			Enqueue(args.Value);
			StartNext();
		}

		/// <summary>
		/// Stops the task's download, deletes its partial file and drops it from the queue.
		/// </summary>
		public void Cancel(DataTransferEventArgs args)
		{
			MultiThreadDownloadItem item = args.Value;
			item.mCancelled = true;
			item.mRequest?.Abort();
			bool waiting;
			lock (mItems)
			{
				waiting = item.InstallState != InstallState.Downloading;
				mItems.Remove(item);
			}
			if (waiting && File.Exists(item.DestinationPath))
			{
				File.Delete(item.DestinationPath);
			}
			Cancelling?.Invoke(item, EventArgs.Empty);
		}

		private void Enqueue(MultiThreadDownloadItem item)
		{
			lock (mItems)
			{
				if (item.InstallState == InstallState.Downloading)
				{
					return;
				}
				item.mCancelled = false;
				item.InstallState = InstallState.Waiting;
				item.Status = TaskState.Waiting;
				if (mItems.Contains(item))
				{
					return;
				}
				item.CombineArgs.Index = mItems.Count;
				mItems.Add(item);
			}
			Adding?.Invoke(item);
			OnTaskAdd?.Invoke(this, item.CombineArgs);
		}

		private void StartNext()
		{
			lock (mItems)
			{
				while (mRunning < mMaxRunning)
				{
					MultiThreadDownloadItem item = mItems.FirstOrDefault(i => i.InstallState == InstallState.Waiting);
					if (item == null)
					{
						return;
					}
					item.InstallState = InstallState.Downloading;
					mRunning++;
					new Thread(() => Run(item)) { IsBackground = true }.Start();
				}
			}
		}

		private void Run(MultiThreadDownloadItem item)
		{
			try
			{
				item.Status = TaskState.Processing;
				OnTaskStart?.Invoke(this, item);
				Exception error = null;
				for (int attempt = 0; attempt <= MaxRetryCount && !item.mCancelled && item.Status != TaskState.Paused; attempt++)
				{
					try
					{
						Download(item);
						error = null;
						break;
					}
					catch (Exception ex) when (ex is WebException || ex is IOException)
					{
						error = ex;
					}
				}
				if (item.mCancelled)
				{
					item.InstallState = InstallState.Paused;
					if (File.Exists(item.DestinationPath))
					{
						File.Delete(item.DestinationPath);
					}
					return;
				}
				if (item.Status == TaskState.Paused)
				{
					item.InstallState = InstallState.Paused;
					return;
				}
				item.CombineArgs.Data = error;
				item.InstallState = error == null ? InstallState.Succeed : InstallState.Failed;
				lock (mItems)
				{
					mItems.Remove(item);
				}
				Downloaded?.Invoke(this, new MultiThreadDownloadCompletedEventArgs { ID = item.Individuality, CombineArgs = item.CombineArgs });
				OnDownloaded?.Invoke(this, item.CombineArgs);
			}
			finally
			{
				lock (mItems)
				{
					mRunning--;
				}
				StartNext();
			}
		}

		/// <summary>
		/// Fetches the rest of the file, from the length of the partial file on. Returns early when
		/// the task is paused or cancelled.
		/// </summary>
		private void Download(MultiThreadDownloadItem item)
		{
			Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(item.DestinationPath)));
			long received = File.Exists(item.DestinationPath) ? new FileInfo(item.DestinationPath).Length : 0L;
			HttpWebRequest request = (HttpWebRequest)WebRequest.Create(item.Url);
			if (received > 0)
			{
				request.AddRange(received);
			}
			item.mRequest = request;
			using (HttpWebResponse response = (HttpWebResponse)request.GetResponse())
			{
				if (response.StatusCode != HttpStatusCode.PartialContent)
				{
					received = 0L;
				}
				item.CombineArgs.TotalSize = response.ContentLength < 0 ? 0L : received + response.ContentLength;
				MultiThreadDownloadEventArgs e = new MultiThreadDownloadEventArgs { ID = item.Individuality, CombineArgs = item.CombineArgs };
				using (Stream input = response.GetResponseStream())
				using (FileStream output = new FileStream(item.DestinationPath, received > 0 ? FileMode.Append : FileMode.Create, FileAccess.Write))
				{
					byte[] buffer = new byte[BufferSize];
					int count;
					while ((count = input.Read(buffer, 0, buffer.Length)) > 0)
					{
						output.Write(buffer, 0, count);
						Downloading?.Invoke(this, e);
						OnDownloading?.Invoke(this, item.CombineArgs);
						item.CombineArgs.RaiseProgress();
						if (e.Cancel)
						{
							item.mCancelled = true;
						}
						if (item.mCancelled || item.Status == TaskState.Paused)
						{
							request.Abort();
							return;
						}
					}
				}
			}
		}
	}
}
