using System;
using System.IO;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The running program's edition.
    /// </summary>
    public static partial class AppConfig
    {
        /// <summary>
        /// The program's name: its file name without the extension (e.g. "AirClient").
        /// </summary>
        public static string AppName
        {
            get { return Path.GetFileNameWithoutExtension(AppDomain.CurrentDomain.FriendlyName); }
        }

        /// <summary>
        /// The major version of the Mac OS it runs on; 0 on any other system.
        /// </summary>
        public static int MOSVersion()
        {
            return Environment.OSVersion.Platform == PlatformID.MacOSX ? Environment.OSVersion.Version.Major : 0;
        }

        /// <summary>The time of the last click action, in the form the pages compare it: DateTime.ToBinary() / 1000.</summary>
        public static double LastClickAction { get; set; }

        /// <summary>The least distance, in that same unit, between two click actions.</summary>
        public static double ClickDistence { get; set; }
    }
}
