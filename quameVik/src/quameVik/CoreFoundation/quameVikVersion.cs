/*
 * Info reads the version of the assembly holding quameVikVersion from that assembly's name on each
 * call.
 */
using System;

namespace quameVikCore
{
    public static class quameVikVersion
    {
        /// <summary>
        /// The library's version.
        /// </summary>
        public static Version Info
        {
            get { return typeof(quameVikVersion).Assembly.GetName().Version; }
        }
    }
}
