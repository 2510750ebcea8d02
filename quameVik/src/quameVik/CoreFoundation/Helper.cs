using System;
using System.IO;
using System.Net;

namespace quameVik.CoreFoundation
{
    public static partial class Helper
    {
        /// <summary>
        /// Downloads the image at the URL into the stream (a file, closed afterwards); the callback
        /// gets the file's path, or an empty string when the download failed.
        /// </summary>
        public static void SaveImageFromUrl(string url, FileStream fs, Action<string> callback)
        {
            string path = fs.Name;
            try
            {
                using (WebClient wc = new WebClient())
                {
                    byte[] data = wc.DownloadData(url);
                    fs.Write(data, 0, data.Length);
                }
            }
            catch (Exception ex) when (ex is WebException || ex is IOException || ex is NotSupportedException)
            {
                path = string.Empty;
            }
            finally
            {
                fs.Close();
            }

            callback(path);
        }
    }
}
