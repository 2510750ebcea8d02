using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

public partial class AirSocket
{
    /// <summary>
    /// The account's friends, as the server lists them; none when it answers with an error.
    /// A friend still asking (verifying) carries the id of the notice of its request.
    /// </summary>
    public List<AirFriend> LoadFriends()
    {
        return GetAccountData("friends").OfType<JObject>().Select(f => new AirFriend { AccountID = (string)f["id"], NickName = (string)f["nick"], Mail = (string)f["mail"], AirServerNotifyID = (string)f["notice"] }).ToList();
    }
}
