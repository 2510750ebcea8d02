/*
 * Sets up the shared static path state of Folder when the class is first used. It picks the
 * install directory by trying the AppDomain base directory, then the startup path, then the
 * process current directory. It then records the run type and local tag, copies a file to
 * ConfigIniFile if that target is absent, and sets the user-data, temp and config paths.
 * CheckFolder is called last.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Windows.Forms;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// 目录及路径定义
    /// </summary>
    public partial class Folder
    {
        private static string installFolder = string.Empty;                    //软件安装目录
        private static string appName = string.Empty;
        private static string langName = string.Empty;
        private static string appFolder = string.Empty;
        private static string appFile = string.Empty;
        private static string plugins = string.Empty;
        private static string emoticon = string.Empty;
        private static string deb = string.Empty;
        private static RunType appType = RunType.Welmero;
        private static string localTag = string.Empty;
        private static bool safeMode = true;
        private static bool dev = true;
        private static string userDataFolder = string.Empty;
        private static string tempFolder = string.Empty;
        private static string configIniFile = Application.StartupPath + "";
        private static string currentFolder = "";
        private static List<string> pxlPackageFolder = new List<string>();

        static Folder()
        {
            #region 【 判断路径 】

            // Any exception in this block is swallowed, so the path setup below still runs with
            // whatever values were reached.
            try
            {
                // TrimEnd then append gives exactly one trailing backslash, so both "C:\app" and
                // "C:\app\\" become "C:\app\".
                installFolder = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(@"\".ToCharArray()) + @"\";

                if (!Directory.Exists(installFolder))
                {
                    installFolder = System.Windows.Forms.Application.StartupPath.TrimEnd(@"\".ToCharArray()) + @"\";
                    if (!Directory.Exists(installFolder))
                    {
                        installFolder = System.Environment.CurrentDirectory.TrimEnd(@"\".ToCharArray()) + @"\";
                    }
                }

                appType = LocalType();
                localTag = GetLocalTag();

                string tempPath = Application.StartupPath + "";

                if (File.Exists(tempPath) && !File.Exists(ConfigIniFile))
                {
                    File.Copy(tempPath, ConfigIniFile);   //这种情况下表示配置文件不存在，需要给他生成
                }
            }
            catch (Exception)
            {
            }

            #endregion

            // These lines run outside the try, so an exception here is not caught.
            userDataFolder = Path.Combine(UserProgamData, "");
            tempFolder = Path.Combine(Path.GetTempPath(), "");
            configIniFile = Path.Combine(AppFolder, @"config.ini");//本地配置文件
            // CheckFolder runs only after every path field above has been assigned.
            CheckFolder();
        }
    }
}
