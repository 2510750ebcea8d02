using System.Text;

namespace quameVik.Android;

/// <summary>
/// Event names, and a request the PC raises to the phones (e.g. the clipboard).
/// </summary>
public class AirEvent
{
    public const string CallState = "CallState";
    public const string MissedCall = "MissedCall";
    public const string DialState = "dial";
    public const EventType AUTO_CONNECT_FAILED = EventType.AutoConnectFailed;
    public const EventType UPDATE_DEVICES_SUCCESS = EventType.UpdateDevicesSuccess;
    public const string EVENT_PACKAGE_PHONECLIPBOARD = "clipboard";

    /// <summary>
    /// The socket whose phones a raised request reaches (the signed-in account's).
    /// </summary>
    public static AirSocket Socket => DesktopCachedData.Instance.AirSocket;

    public string Name { get; private set; }

    public byte[] Content { get; private set; }

    public static AirEvent createRequest(string name, byte[] content)
    {
        return new AirEvent { Name = name, Content = content };
    }

    /// <summary>
    /// Sends the request to every phone of the account that is on line.
    /// </summary>
    public void Raise()
    {
        string text = Encoding.UTF8.GetString(Content);
        Socket?.DeviceController.HandleAllDevices(d =>
        {
            if (d.IsLogin)
            {
                d.AirSocket.Request(Name, new { text });
            }
        });
    }
}
