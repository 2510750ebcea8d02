using System;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// A package file and when it was last changed.
    /// </summary>
    public class PackageInfo
    {
        public DateTime Modify { get; set; }
    }
}
