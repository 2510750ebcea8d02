namespace quameVik.Android;

public partial class AccountManager
{
    /// <summary>The signed-in account's details, read again; null when none is signed in.</summary>
    public AccountManageResult ManageSocialsSummary()
    {
        return GetAccountInfo(FindLoginAccount(), null, null);
    }
}
