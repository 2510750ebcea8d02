namespace quameVik.Android;

/// <summary>
/// The client's log of what went wrong on a link to the phones: the account's record in the program's log.
/// </summary>
public static class AirLogClient
{
    public static void Log(AirSocket socket, AirLogLevel level, string text)
    {
        AirLog.Log(AirModelKey.Air2PC, level, (socket?.User != null ? socket.User.Account + ": " : "") + text);
    }
}
