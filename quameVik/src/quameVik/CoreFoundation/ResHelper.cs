using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Pictures: those shipped with the program, and those made at run time in the temp folder.
    /// </summary>
    public static class ResHelper
    {
        /// <summary>
        /// A shipped picture by its key: "Pic.b_floor" is Pic\b_floor.png in the program's folder.
        /// A missing file gives null.
        /// </summary>
        public static Image GetBitmap(string key)
        {
            string file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, key.Replace('.', Path.DirectorySeparatorChar) + ".png");
            return File.Exists(file) ? new Bitmap(file) : null;
        }

        /// <summary>
        /// Bytes that are no picture give null.
        /// </summary>
        public static Image ConvertByte2Picture(byte[] data)
        {
            try
            {
                using (MemoryStream stream = new MemoryStream(data))
                {
                    return new Bitmap(Image.FromStream(stream));
                }
            }
            catch (ArgumentException)
            {
                return null;
            }
        }

        public static string CreateTempResGuidName()
        {
            return Guid.NewGuid().ToString("N");
        }

        /// <summary>
        /// Saves the picture as PNG under the given name in the temp folder and gives its path.
        /// </summary>
        public static string WriteImage2Temp(Image image, string name)
        {
            string path = Path.Combine(Folder.UserTempDataPath, name);
            image.Save(path, ImageFormat.Png);
            return path;
        }
    }
}
