namespace quameVik.Android;

/// <summary>
/// The count of a device's unread messages changed.
/// </summary>
public class AirUnreadMsgArgs : AirEventArgs
{
    public int Count { get; set; }
}
