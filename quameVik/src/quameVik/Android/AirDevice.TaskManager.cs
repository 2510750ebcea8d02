using System.Linq;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>
    /// The device's transfer tasks, as the download manager holds them.
    /// </summary>
    public AirTaskManager TaskManager { get; } = new AirTaskManager();

    /// <summary>
    /// The address the download manager fetches a file of the phone's storage from.
    /// </summary>
    public string GetFileUrl(string path)
    {
        return AirSocket.ServerUrl + AirSocket.PhonePath("file") + "?path=" + System.Uri.EscapeDataString(path);
    }
}

public class AirTaskManager
{
    /// <summary>
    /// Whether a download of the app is already queued or running.
    /// </summary>
    public bool CheckTaskExist(long appId)
    {
        return MultiThreadDownload.GetInstance().mListItem.Any(args => args.InstallArgs != null && args.InstallArgs.AppId == appId);
    }
}
