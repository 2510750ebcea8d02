using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Reflection;
using System.Resources;

namespace quameVik.CoreFoundation
{
    /// <summary>The program's own images as files, for pages that show them by path.</summary>
    public static class ResPonsitory
    {
        /// <summary>
        /// Writes the program's image resource <paramref name="name"/> once to the temp folder and
        /// gives its path; Nothing when the program has no such image.
        /// </summary>
        public static string GetResourceImage(string name)
        {
            string path = Path.Combine(Folder.UserTempDataPath, name + ".png");
            if (!File.Exists(path))
            {
                Image img = new ResourceManager("AirClient.Resources", Assembly.Load("AirClient")).GetObject(name) as Image;
                if (img == null) return null;
                Directory.CreateDirectory(Folder.UserTempDataPath);
                img.Save(path, ImageFormat.Png);
            }
            return path;
        }
    }
}
