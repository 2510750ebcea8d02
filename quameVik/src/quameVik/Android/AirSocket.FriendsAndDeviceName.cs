using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

public partial class AirSocket
{
    /// <summary>
    /// The account's friends, as the server lists them; none when it answers with an error.
    /// A friend still asking (verifying) carries the id of the notice of its request; a friend's
    /// DummyDevice is its main phone, where the files sent to it go.
    /// </summary>
    public List<AirFriend> LoadFriends()
    {
        return GetAccountData("friends").OfType<JObject>().Select(f =>
        {
            AirFriend friend = new AirFriend { AccountID = (string)f["id"], NickName = (string)f["nick"], Mail = (string)f["mail"], AirServerNotifyID = (string)f["notice"] };
            friend.DummyDevice.SerialNumber = (string)f["phone"];
            friend.DummyDevice.AirSocket = new AirSocket(this, friend.DummyDevice);
            return friend;
        }).ToList();
    }

    /// <summary>
    /// Asks the server to make the account with this mail a friend.
    /// </summary>
    public void AddFriend(string mail)
    {
        Post("/account/addfriend", new { account = User.Account, password = User.Password, mail });
    }

    public void RemoveFriend(AirFriend friend)
    {
        Post("/account/removefriend", new { account = User.Account, password = User.Password, id = friend.AccountID });
    }

    /// <summary>
    /// Gives this socket's phone a new name; the lists of the phones hear of it as a change of the device.
    /// </summary>
    public void SetDeviceName(string name)
    {
        Request("rename", new { name });
        Device.Name = Device.NickName = name;
        Owner.DeviceStatusChanges?.Invoke(this, new AirDeviceStatusArgs { Device = Device });
    }
}
