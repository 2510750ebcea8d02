namespace quameVik.Android;

/// <summary>
/// The Android side of a device, known by its serial number.
/// </summary>
public class AndroidDevice
{
    public string SerialNumber { get; set; }
}
