namespace quameVik.Android;

public enum AirLinkDeviceType
{
    Normal,
    VideoBackup
}
