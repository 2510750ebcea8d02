using System;

namespace quameVik.CoreFoundation
{
    public static class Common
    {
        /// <summary>
        /// True when the program runs in Visual Studio's hosting process (name.vshost.exe).
        /// </summary>
        public static bool IsVshostMode()
        {
            return AppDomain.CurrentDomain.FriendlyName.EndsWith(".vshost.exe", StringComparison.OrdinalIgnoreCase);
        }
    }
}
