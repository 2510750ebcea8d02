namespace quameVik.Android;

/// <summary>
/// The signed-in account as the call page reads it: its name and its details from the sign-in.
/// </summary>
public partial class AccountManager
{
    private readonly AirSocket mSocket;

    public AccountManager(AirSocket socket)
    {
        mSocket = socket;
    }

    public string FindLoginAccount()
    {
        return mSocket?.User?.Account;
    }

    /// <summary>The details of the signed-in account; null for another account or none.</summary>
    public AccountManageResult GetAccountInfo(string account, string password, object state)
    {
        AirUser user = mSocket?.User;
        if (user == null || user.Account != account)
        {
            return null;
        }
        return new AccountManageResult { ID = user.ID };
    }
}

public class AccountManageResult
{
    public string ID { get; set; }
    public int ActType { get; set; }
    public string CountryCode { get; set; }
    public string CountryArea { get; set; }
}

public enum AuthStatus
{
    AuthFailed,
    AuthSuccess
}

public class AuthResult
{
    public AuthStatus MyAirStatus { get; set; }
    public int SupportType { get; set; }
}

public static class SimpleHelper
{
    public static bool IsValidAccount(string account)
    {
        return !string.IsNullOrEmpty(account) && account.Contains("@");
    }

    public static bool IsValidPwd(string password)
    {
        return !string.IsNullOrEmpty(password);
    }
}
