/*
 * Uploads one local file to a URL as a multipart/form-data POST, streaming it in 64 KB chunks and
 * reporting through optional progress and completion callbacks. StartUpload calls UploadFile up to
 * five times and stops at the first attempt that returns a non-null reply. Each attempt reuses the
 * same two event-args objects, resetting their values before use. CancelUpload sets a flag that is
 * checked at the start of each attempt and aborts the request in progress, so the retry loop then
 * ends with null.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// 上传文件的代理类
    /// </summary>
    public class HttpUpload
    {
        private string post_url; //上传目的端地址
        private string file_path; //本地上传文件的路径
        private string file_share_phone_path; //共享文主中文件的路径，或者手机方的文件路径
        private object TagRepeat;//有些情况可能需要带一些自定义的数据
        private HttpUploadProgressHandler callbackprogress = null; //回调函数--上传状态
        private HttpUploadCompletedHandler callbackcompleted = null; //回调函数--上传完成状态
        /// <summary>
        /// Shared by every attempt and passed to every progress callback; its byte counts are reset
        /// at the start of each attempt, so a callback that keeps this reference sees them change.
        /// </summary>
        private HttpUploadProgressEventArgs ea = new HttpUploadProgressEventArgs();
        /// <summary>
        /// Also shared; each attempt overwrites Result and Error before the completion callback
        /// runs, so the callback sees that attempt's outcome.
        /// </summary>
        private HttpUploadCompletedEventArgs completedea = new HttpUploadCompletedEventArgs();
        /// <summary>
        /// Kept in a field so CancelUpload can abort whichever request is current; each attempt
        /// replaces it.
        /// </summary>
        private HttpWebRequest request;
        /// <summary>
        /// Volatile because CancelUpload can be called from a thread other than the one running the
        /// upload.
        /// </summary>
        private volatile bool cancelled;

        /// <summary>
        /// 获取或设置上传文件路径
        /// </summary>
        public string PcPath
        {
            get { return file_path; }
            set { file_path = value; }
        }

        /// <summary>
        /// 获取或设置phone路径
        /// </summary>
        public string iPath
        {
            get { return file_share_phone_path; }
            set { file_share_phone_path = value; }
        }

        public object Tag
        {
            get { return TagRepeat; }
            set { TagRepeat = value; }
        }

        /// <summary>
        /// 构造函数.
        /// </summary>
        /// <param name="pcPath">文件路径.</param>
        /// <param name="postUrl">上传目的端URL.</param>
        public HttpUpload(string pcPath, string postUrl)
        {
            this.PcPath = pcPath;
            this.post_url = postUrl;
        }

        /// <summary>
        /// 构造函数.
        /// </summary>
        /// <param name="pcPath">文件路径.</param>
        /// <param name="postUrl">上传目的端URL.</param>
        /// <param name="callBackProgress">进度回调函数.</param>
        /// <param name="callBackCompleted">完成回调函数.</param>
        public HttpUpload(String pcPath, String postUrl,
                HttpUploadProgressHandler callBackProgress,
                HttpUploadCompletedHandler callBackCompleted)
        {
            this.file_path = pcPath;
            this.post_url = postUrl;
            this.callbackprogress = callBackProgress;
            this.callbackcompleted = callBackCompleted;
        }

        /// <summary>
        /// 构造函数
        /// </summary>
        /// <param name="pcPath">上传文件pc路径</param>
        /// <param name="postUrl">UploadWebHandler.ashx的Url地址</param>
        /// <param name="callBackProgress">上传进度的回调事件</param>
        /// <param name="callBackCompleted">上传完成时的回调事件</param>
        /// <param name="phonePath">上传文件的手机路径 eg:document/1111.jpg</param>
        public HttpUpload(String pcPath, String postUrl,
                HttpUploadProgressHandler callBackProgress,
                HttpUploadCompletedHandler callBackCompleted,
                String phonePath, object tag)
        {
            this.file_path = pcPath;
            this.post_url = postUrl;
            this.callbackprogress = callBackProgress;
            this.callbackcompleted = callBackCompleted;
            // A non-null phone path is sent as an extra "path" form field ahead of the file part.
            this.file_share_phone_path = phonePath;
            this.Tag = tag;
        }

        /// <summary>
        /// 开始上传.
        /// </summary>
        /// <returns>服务器返回数据字符串.</returns>
        public String StartUpload()
        {
            string resStr = null;
            // A null result means failure or cancellation and causes another try; any reply text,
            // even an empty string, ends the loop.
            for (int i = 0; i < 5; i++)
            {
                resStr = UploadFile(this.post_url, this.file_path);
                if (null != resStr)
                    break;
            } //for.
            return resStr;
        }

        /// <summary>
        /// 取消上传.
        /// </summary>
        public void CancelUpload()
        {
            cancelled = true;
            // Abort makes a blocked write or GetResponse throw a WebException, which UploadFile
            // catches; the flag then makes the remaining retries return null at once.
            request?.Abort();
        }

        /// <summary>
        /// Posts the file as the one part of a multipart form, with the phone path as a field when
        /// there is one. Returns the reply, or null when the attempt failed or was cancelled.
        /// </summary>
        private string UploadFile(string url, string path)
        {
            // Returns before any request is built and without invoking the completion callback.
            if (cancelled)
                return null;
            // A fresh boundary per attempt; the "N" format gives 32 hex digits, so the boundary is
            // 36 characters long.
            string boundary = "----" + Guid.NewGuid().ToString("N");
            StringBuilder head = new StringBuilder();
            if (file_share_phone_path != null)
                head.AppendFormat("--{0}\r\nContent-Disposition: form-data; name=\"path\"\r\n\r\n{1}\r\n", boundary, file_share_phone_path);
            // Only the file name, not its directory, goes into the filename attribute.
            head.AppendFormat("--{0}\r\nContent-Disposition: form-data; name=\"file\"; filename=\"{1}\"\r\nContent-Type: application/octet-stream\r\n\r\n", boundary, Path.GetFileName(path));
            byte[] headBytes = Encoding.UTF8.GetBytes(head.ToString());
            byte[] tailBytes = Encoding.UTF8.GetBytes("\r\n--" + boundary + "--\r\n");
            try
            {
                using (FileStream file = File.OpenRead(path))
                {
                    request = (HttpWebRequest)WebRequest.Create(url);
                    request.Method = "POST";
                    request.ContentType = "multipart/form-data; boundary=" + boundary;
                    // Must equal the bytes actually written, taken from the UTF-8 arrays rather
                    // than string lengths: a 200-byte header, a 1000-byte file and the 44-byte
                    // trailer (4 + 36 + 4) give 1244.
                    request.ContentLength = headBytes.Length + file.Length + tailBytes.Length;
                    // With buffering off the body goes to the network as it is written instead of
                    // being held in memory, which is why ContentLength has to be set first.
                    request.AllowWriteStreamBuffering = false;
                    // Counts only file bytes, not the multipart framing, so BytesSent equals
                    // TotalBytes once the whole file is written.
                    ea.TotalBytes = file.Length;
                    ea.BytesSent = 0;
                    using (Stream body = request.GetRequestStream())
                    {
                        body.Write(headBytes, 0, headBytes.Length);
                        byte[] buffer = new byte[64 * 1024];
                        int count;
                        while ((count = file.Read(buffer, 0, buffer.Length)) > 0)
                        {
                            body.Write(buffer, 0, count);
                            ea.BytesSent += count;
                            // Called once per chunk after it is written; a 150 KB file gives
                            // chunks of 64, 64 and 22 KB and so three calls.
                            callbackprogress?.Invoke(this, ea);
                        }
                        body.Write(tailBytes, 0, tailBytes.Length);
                    }
                    using (WebResponse response = request.GetResponse())
                    using (StreamReader reader = new StreamReader(response.GetResponseStream()))
                        completedea.Result = reader.ReadToEnd();
                    completedea.Error = null;
                }
            }
            catch (Exception ex) when (ex is WebException || ex is IOException)
            {
                completedea.Result = null;
                completedea.Error = ex;
            }
            // Runs once per attempt that got past the cancel check, failed ones included, so over
            // the retries it can fire up to five times.
            callbackcompleted?.Invoke(this, completedea);
            return completedea.Result;
        }
    }
}
