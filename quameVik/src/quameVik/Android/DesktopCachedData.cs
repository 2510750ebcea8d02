namespace quameVik.Android;

/// <summary>
/// What the desktop keeps for the whole session: the signed-in account's socket.
/// </summary>
public class DesktopCachedData
{
    public static DesktopCachedData Instance { get; } = new DesktopCachedData();

    public AirSocket AirSocket { get; set; }
}
