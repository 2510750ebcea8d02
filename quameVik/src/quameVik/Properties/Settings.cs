using System;

namespace quameVik.Properties
{
    /// <summary>
    /// The library's settings.
    /// </summary>
    public static class Settings
    {
        /// <summary>
        /// The program's own folder (its pictures sit under it), without a trailing separator.
        /// </summary>
        public static string LocalDirectory
        {
            get { return AppDomain.CurrentDomain.BaseDirectory.TrimEnd('\\', '/'); }
        }
    }
}
