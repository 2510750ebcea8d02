namespace quameVik.Android;

/// <summary>
/// What changed about a friend (AirFriendArgs.Type).
/// </summary>
public enum AirFriendsChangeType
{
    State
}
