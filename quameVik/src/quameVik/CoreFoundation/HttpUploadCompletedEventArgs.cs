using System;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// The end of an HttpUpload attempt: the server's reply, or the error when there is none.
	/// </summary>
	public class HttpUploadCompletedEventArgs : EventArgs
	{
		public string Result { get; internal set; }

		public Exception Error { get; internal set; }
	}
}
