using System;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// How much of the file an HttpUpload has sent.
	/// </summary>
	public class HttpUploadProgressEventArgs : EventArgs
	{
		public long BytesSent { get; internal set; }

		public long TotalBytes { get; internal set; }
	}
}
