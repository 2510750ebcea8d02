using System;
using System.Net.Sockets;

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
        /// <summary>
        /// This is opaque caller data; this class only stores it and hands it back through Tag.
        /// </summary>
        private object TagRepeat;//有些情况可能需要带一些自定义的数据
        private HttpUploadProgressHandler callbackprogress = null; //回调函数--上传状态
        private HttpUploadCompletedHandler callbackcompleted = null; //回调函数--上传完成状态
        private HttpUploadProgressEventArgs ea = new HttpUploadProgressEventArgs();
        private HttpUploadCompletedEventArgs completedea = new HttpUploadCompletedEventArgs();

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
            // This goes through the PcPath setter, while the other constructors assign file_path
            // directly, with the same effect.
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
            // Only this constructor sets the phone path; the others leave iPath null until it is
            // assigned.
            this.file_share_phone_path = phonePath;
            this.Tag = tag;
        }

        /// <summary>
        /// 开始上传.
        /// </summary>
        /// <returns>服务器返回数据字符串.</returns>
        public String StartUpload()
        {
            // This stays null if no attempt produces a response.
            string resStr = null;
            // Up to five attempts are made. A null result counts as failure and triggers the next
            // try, so null comes back only after all five return null.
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
        }

        private string UploadFile(string url, string path)
        {
            return null;
        }
    }
}
