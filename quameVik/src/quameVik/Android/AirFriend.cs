/*
 * Holds one friend account's identity, display names, verification flags and device details, with
 * Id and Name as read-write aliases over AccountID and NickName. A static constructor builds one
 * shared AddFriendDummyFriend whose own DummyDevice is marked as a dummy, add-friend, friend-type
 * device that cannot send files.
 */
using System.Drawing;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public class AirFriend
{
    public string AccountID;

    public string Mail;

    public string NickName;

    public string OriginNickName;

    public string Error;

    /// <summary>
    /// A plain wrapper over _isVerifying with no extra logic.
    /// </summary>
    public bool IsVerifying
    {
        get => _isVerifying;
        set => _isVerifying = value;
    }

    public bool IsValid;

    private bool _isVerifying;

    public string AirServerNotifyID;

    public string Operation;

    public bool IsFromPop;

    public bool IsAddFriend;

    public AirAccountType AccountType;

    /// <summary>
    /// The friend's phone model and platform, as a friend row shows them.
    /// </summary>
    public string Model;

    public string Platform;

    /// <summary>
    /// Reads and writes AccountID, so a change through either name shows in both.
    /// </summary>
    public string Id
    {
        get => AccountID;
        set => AccountID = value;
    }

    /// <summary>
    /// Reads and writes NickName in the same way.
    /// </summary>
    public string Name
    {
        get => NickName;
        set => NickName = value;
    }

    /// <summary>
    /// Created once by the static constructor and shared by every caller.
    /// </summary>
    public static AirFriend AddFriendDummyFriend;

    public Image Avatar { get; }

    public string AvatarFile { get; }

    /// <summary>
    /// Each AirFriend gets its own AirDevice from this initializer.
    /// </summary>
    public AirDevice DummyDevice = new AirDevice();

    static AirFriend()
    {
        AddFriendDummyFriend = new AirFriend();
        AddFriendDummyFriend.IsAddFriend = true;
        // AccountID, DeviceID and device Name are all set by the same FormatWith call with the
        // same argument, so they always match.
        AddFriendDummyFriend.AccountID = "".FormatWith(new object[1] { 328862 });
        AddFriendDummyFriend.DummyDevice.DeviceID = "".FormatWith(new object[1] { 328862 });
        // Stores the setting's text form as it is when the static constructor runs; later changes
        // to the setting are not carried over.
        AddFriendDummyFriend.DummyDevice.AppVersion = AirSetting.EnableEditBlackListonDevice.ToString();
        AddFriendDummyFriend.DummyDevice.IsDummyDevice = true;
        AddFriendDummyFriend.DummyDevice.Name = "".FormatWith(new object[1] { 328862 });
        AddFriendDummyFriend.DummyDevice.deviceFrom = AirTransferFrom.Friend;
        AddFriendDummyFriend.DummyDevice.CanSendFiles = false;
        AddFriendDummyFriend.DummyDevice.DeviceType = AirDeviceType.Friend;
        AddFriendDummyFriend.DummyDevice.NickName = string.Empty;
        AddFriendDummyFriend.DummyDevice.ManualGroup = 0;
        AddFriendDummyFriend.DummyDevice.IsAddFriend = true;
    }

    public void Convert(JsonObject jsFriend)
    {
    }
}
