namespace quameVik.Android;

/// <summary>
/// Whether a device is on line (signed in) or off line.
/// </summary>
public enum AirDeviceStatus
{
    Online,
    Offline
}
