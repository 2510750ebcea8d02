/*
 * The signature of a handler that receives an upload's reply or its error.
 */
namespace quameVik.CoreFoundation
{
	public delegate void HttpUploadCompletedHandler(object sender, HttpUploadCompletedEventArgs e);
}
