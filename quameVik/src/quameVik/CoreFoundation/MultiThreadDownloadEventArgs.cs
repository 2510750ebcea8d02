/*
 * Progress arguments for the manager's Downloading event. Download makes one per attempt and
 * raises the event with it after each written chunk, then checks the inherited Cancel flag. The
 * figures fit a download that runs on one thread.
 */
using System.Collections.Generic;
using System.IO;

namespace quameVik.CoreFoundation
{
	public class MultiThreadDownloadEventArgs : MultiThreadDownloadCompletedEventArgs
	{
		private long _totalBytes;

		private int _defaultThreadNumber;

		private long _speed;

		private long _leftTime;

		private bool _isSingleThread;

		private List<KeyValuePair<string, string>> _remoteFilePaths;

		private List<MultiThreadDownloadSubThreadInfo> _subThreadInfos;

		/// <summary>
		/// Reads 0 whatever a handler sets, and LeftTime below does the same. IsSingleThread always
		/// reads true, and SubThreadInfos reads null.
		/// </summary>
		public long Speed
		{
			get
			{
				return 0L;
			}
			set
			{
			}
		}

		public long LeftTime
		{
			get
			{
				return 0L;
			}
			set
			{
			}
		}

		public bool IsSingleThread
		{
			get
			{
				return true;
			}
			set
			{
			}
		}

		public System.Collections.ObjectModel.ReadOnlyCollection<MultiThreadDownloadSubThreadInfo> SubThreadInfos
		{
			get
			{
				return null;
			}
		}

		private void ComputeMultiThreadDownloadEventArgs()
		{
		}

		internal void StartMultiThreadDownload(long totalBytes, List<KeyValuePair<string, string>> urls)
		{
		}

		internal void StartMonitorDownloadSpeed()
		{
		}

		internal void StopMonitorDownloadSpeed()
		{
		}

		internal void ComputeDownloadSpeed(FileStream stream)
		{
		}
	}
}
