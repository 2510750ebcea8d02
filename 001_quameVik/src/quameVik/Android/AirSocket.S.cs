using System.Collections.Generic;
using System.Linq;

namespace quameVik.Android;

public partial class AirSocket
{
    /// <summary>
    /// The account's friends, as the server lists them.
    /// </summary>
    public List<AirFriend> LoadFriends()
    {
        return GetAccountData("friends").Select(f => new AirFriend { AccountID = (string)f["id"], NickName = (string)f["nick"], Mail = (string)f["mail"] }).ToList();
    }
}
