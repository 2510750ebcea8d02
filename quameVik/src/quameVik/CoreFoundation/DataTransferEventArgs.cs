using System;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// One transfer task as the transfer lists hold it: its source and destination, its state, its
	/// place in the queue and its download item. Setting Status raises OnStatusChanged; the manager
	/// raises OnProgress as bytes arrive and reads Status to pause.
	/// </summary>
	public class DataTransferEventArgs : EventArgs
	{
		private TaskState mStatus;

		public event EventHandler<DataTransferEventArgs> OnProgress;

		public event EventHandler<DataTransferEventArgs> OnStatusChanged;

		public DataTransferEventArgs()
		{
			InstallArgs = new InstallArgs();
		}

		/// <summary>
		/// The result of the operation that made the task; it is kept in Data.
		/// </summary>
		public DataTransferEventArgs(object result) : this()
		{
			Data = result;
		}

		public string Source { get; set; }

		public string Destination { get; set; }

		/// <summary>
		/// The result or the error of the last attempt.
		/// </summary>
		public object Data { get; set; }

		public int Index { get; set; }

		public InstallArgs InstallArgs { get; set; }

		public MultiThreadDownloadItem Value { get; set; }

		public bool IsLoadFromDB { get; set; }

		public DateTime LastProcessTime { get; set; }

		/// <summary>
		/// The whole file's length in bytes, once the transfer knows it; 0 before.
		/// </summary>
		public long TotalSize { get; internal set; }

		public TaskState Status
		{
			get
			{
				return mStatus;
			}
			set
			{
				if (mStatus == value)
				{
					return;
				}
				mStatus = value;
				OnStatusChanged?.Invoke(this, this);
			}
		}

		internal void RaiseProgress()
		{
			OnProgress?.Invoke(this, this);
		}
	}
}
