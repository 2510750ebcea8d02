/*
 * The signature of a handler that is told how many bytes an upload has sent.
 */
namespace quameVik.CoreFoundation
{
	public delegate void HttpUploadProgressHandler(object sender, HttpUploadProgressEventArgs e);
}
