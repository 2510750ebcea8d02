namespace quameVik.Android;

/// <summary>
/// The account's cloud transfer setting (AirSetting.UserCloudSetting); its content comes from the
/// settings data that is not here.
/// </summary>
public class AirCloudTranferSetting
{
}
