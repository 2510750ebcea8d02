using System.Linq;

namespace quameVik.Android;

public partial class AirSocket
{
    /// <summary>
    /// The account's friend with this id, as the server lists the account's friends; null when it lists none.
    /// A friend still asking (verifying) carries the id of the notice of its request.
    /// </summary>
    public AirFriend DoLoadFriendById(string id)
    {
        return LoadFriends().FirstOrDefault(f => f.AccountID == id);
    }

    /// <summary>
    /// Sends the account's answer to a server notice, such as a friend request.
    /// </summary>
    public void AnswerFriendData(string id, string operation)
    {
        Post("/account/answer", new { account = User.Account, password = User.Password, id, operation });
    }

    /// <summary>
    /// Sets the state of a server notice, such as read.
    /// </summary>
    public void SetNoticeState(string id, string state)
    {
        Post("/account/state", new { account = User.Account, password = User.Password, id, state });
    }
}
