using quameVik.Android;

namespace quameVik.Core;

/// <summary>
/// Account helpers of the client.
/// </summary>
public static class AirHelp
{
    /// <summary>
    /// Forgets the saved sign-in token, so the next start asks for the account again.
    /// </summary>
    public static void ClearToken()
    {
        AirSetting.AutoToken = null;
        AirSetting.CacheAutoToken = null;
    }
}
