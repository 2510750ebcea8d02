using quameVik.CoreFoundation;

namespace quameVik.Android;

/// <summary>
/// Reports a failure that the caller goes on from: it is written to the log.
/// </summary>
public static class AppDebug
{
    public static void Fail(string format, params object[] args)
    {
        Logger.WriteLine(LogType.Error, string.Format(format, args));
    }
}
