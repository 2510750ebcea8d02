using System.Drawing;
using System.IO;
using System.Net;

namespace quameVik.Components
{
    /// <summary>Loads the pictures that the controls show from the web.</summary>
    public static class tbImageLoadHelper
    {
        /// <summary>The picture at an http(s) address; Nothing when it can't be had.</summary>
        public static Image LoadImageFromHttpUrl(string url)
        {
            try
            {
                using (var client = new WebClient())
                {
                    return Image.FromStream(new MemoryStream(client.DownloadData(url)));
                }
            }
            catch (System.Exception)
            {
                return null;
            }
        }
    }
}
