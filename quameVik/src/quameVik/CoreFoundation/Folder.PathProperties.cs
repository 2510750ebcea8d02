using System;
using System.Globalization;
using System.IO;
using System.Reflection;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The folders themselves: the program's own files sit in the install folder, everything it
    /// writes goes under the user's own folders (writable on every system).
    /// </summary>
    public partial class Folder
    {
        private static string airLogDBFile = string.Empty;

        /// <summary>
        /// The name of the program's folders: the running program's assembly name.
        /// </summary>
        private static string AppName
        {
            get
            {
                if (appName.Length == 0)
                {
                    Assembly entry = Assembly.GetEntryAssembly();
                    appName = entry == null ? "quameVik" : entry.GetName().Name;
                }
                return appName;
            }
        }

        public static string AppFolder
        {
            get { return installFolder; }
        }

        public static string ConfigIniFile
        {
            get { return configIniFile; }
        }

        public static string UserProgamData
        {
            get { return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), AppName); }
        }

        public static string ProgramData
        {
            get { return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), AppName); }
        }

        public static string DocumentFolderEx
        {
            get { return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), AppName); }
        }

        public static string UserDataFolder
        {
            get { return userDataFolder; }
        }

        public static string UserTempDataPath
        {
            get { return tempFolder; }
        }

        public static string AirToolPath
        {
            get { return installFolder; }
        }

        /// <summary>
        /// Where the log records are saved; empty (the default) keeps them in memory.
        /// </summary>
        public static string AirLogDBFile
        {
            get { return airLogDBFile; }
            set { airLogDBFile = value ?? string.Empty; }
        }

        public static RunType AppType
        {
            get { return appType; }
        }

        /// <summary>
        /// The language of the texts; empty until one is chosen.
        /// </summary>
        public static string LangName
        {
            get { return langName; }
            set { langName = value ?? string.Empty; }
        }

        /// <summary>
        /// The edition this build is.
        /// </summary>
        private static RunType LocalType()
        {
            return RunType.Welmero;
        }

        private static string GetLocalTag()
        {
            return CultureInfo.CurrentUICulture.Name;
        }

        private static void CheckFolder()
        {
            Directory.CreateDirectory(UserProgamData);
            Directory.CreateDirectory(Path.Combine(UserProgamData, "AirLog"));
            Directory.CreateDirectory(userDataFolder);
            Directory.CreateDirectory(tempFolder);
        }
    }
}
