/*
 * Keeps one private static roaming-folder path, combined from Folder.DocumentFolderEx at type
 * initialization.
 */
using System.IO;
using quameVik.CoreFoundation;
using NLog;

namespace quameVik.Android;

public class AirPersonalSetting
{
    private static string _strRoamingFolder = Path.Combine(Folder.DocumentFolderEx, "");
}
