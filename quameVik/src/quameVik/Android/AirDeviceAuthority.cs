namespace quameVik.Android;

/// <summary>
/// The account's level on a device: a free account is Normal.
/// </summary>
public enum AirDeviceAuthority
{
    Normal = 0,
    VIP = 1
}
