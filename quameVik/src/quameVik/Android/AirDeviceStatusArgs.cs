namespace quameVik.Android;

/// <summary>
/// A device went on or off line (Device.IsLogin).
/// </summary>
public class AirDeviceStatusArgs : AirEventArgs
{
}
