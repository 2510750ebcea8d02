using System;
using System.IO;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The running program's edition.
    /// </summary>
    public static class AppConfig
    {
        /// <summary>
        /// The program's name: its file name without the extension (e.g. "AirClient").
        /// </summary>
        public static string AppName
        {
            get { return Path.GetFileNameWithoutExtension(AppDomain.CurrentDomain.FriendlyName); }
        }
    }
}
