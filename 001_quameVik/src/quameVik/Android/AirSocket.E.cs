using System.Linq;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

public partial class AirSocket
{
    /// <summary>
    /// The account's friend with this id, as the server lists the account's friends; null when it lists none.
    /// A friend still asking (verifying) carries the id of the notice of its request.
    /// </summary>
    public AirFriend DoLoadFriendById(string id)
    {
        JToken f = GetAccountData("friends").FirstOrDefault(j => (string)j["id"] == id);
        return f == null ? null : new AirFriend { AccountID = id, NickName = (string)f["nick"], Mail = (string)f["mail"], AirServerNotifyID = (string)f["notice"] };
    }

    /// <summary>
    /// Sends the account's answer to a server notice, such as a friend request.
    /// </summary>
    public void AnswerFriendData(string id, string operation)
    {
        Post("/account/answer", new { account = User.Account, password = User.Password, id, operation });
    }
}
