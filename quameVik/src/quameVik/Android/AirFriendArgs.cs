namespace quameVik.Android;

/// <summary>
/// A friend was added, changed or removed (Type tells which).
/// </summary>
public class AirFriendArgs : AirEventArgs
{
    public AirFriend Friend { get; set; }

    public int Type { get; set; }
}
