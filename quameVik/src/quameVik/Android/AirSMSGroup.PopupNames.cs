namespace quameVik.Android;

/// <summary>
/// The names the pop-ups read a conversation's contact under.
/// </summary>
public partial class AirSMSGroup
{
    public string uuid => GroupId.ToString();

    public string user_name => ContactName;

    public string mobile_number => ContactPhoneNumber;

    public object user_avatar => null;
}
