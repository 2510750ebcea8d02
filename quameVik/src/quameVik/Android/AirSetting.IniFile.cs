using System;
using System.Collections.Generic;
using System.IO;

namespace quameVik.Android;

/// <summary>
/// The addresses of the servers and outside programs, read from the client's settings file
/// (AirSetting.ini beside the program: key=value lines).
/// </summary>
public partial class AirSetting
{
    private static Dictionary<string, string> mFileValues;

    /// <summary>
    /// The account, push and phone server (e.g. http://127.0.0.1:8730).
    /// </summary>
    public static string ServerUrl
    {
        get => mServerUrl ?? GetFileValue("ServerUrl");
        set => mServerUrl = value;
    }

    private static string mServerUrl;

    /// <summary>
    /// The adb program that lists the phones on USB (a path in the file is taken from the program's folder).
    /// </summary>
    public static string AdbPath
    {
        get => mAdbPath ?? (GetFileValue("AdbPath") is string path ? Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, path)) : "adb");
        set => mAdbPath = value;
    }

    private static string mAdbPath;

    private static string GetFileValue(string key)
    {
        if (mFileValues == null)
        {
            Dictionary<string, string> values = new Dictionary<string, string>();
            string file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AirSetting.ini");
            if (File.Exists(file))
            {
                foreach (string line in File.ReadAllLines(file))
                {
                    int i = line.IndexOf('=');
                    if (i > 0)
                    {
                        values[line.Substring(0, i).Trim()] = line.Substring(i + 1).Trim();
                    }
                }
            }

            mFileValues = values;
        }

        return mFileValues.TryGetValue(key, out string value) ? value : null;
    }
}
